' Shows two kinds of machine information in a form: the static properties of Windows Forms
' SystemInformation, read by reflection, and the WMI properties of Win32_OperatingSystem and
' Win32_ComputerSystem. On load, both property name lists are filled, and each WMI PropertyData is
' cached in SysVals under the same prefixed text that SysProps displays. Choosing an entry in
' either list appends a line with its current value to Props and scrolls that box to its end.
Imports System.Management
Imports System.Reflection

Public Class LBProperties

    Dim objOS As ManagementObjectSearcher
    Dim objCS As ManagementObjectSearcher
    ''' <summary>
    ''' Keys match SysProps item text, for example "OS_Caption". Collection.Add raises an error on a
    ''' repeated key, so each query must yield one instance.
    ''' </summary>
    Public SysVals As Collection


    Private Sub LBProperties_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim pinfo As PropertyInfo()
        Dim myType = GetType(System.Windows.Forms.SystemInformation)
        Dim i As Integer

        ' Only public properties are returned, so the list shows exactly what the selection
        ' handler can later find by name.
        pInfo = myType.GetProperties
        For i = 0 To pInfo.Length - 1
            CompProps.Items.Add(pInfo(i).Name)
        Next i

        SysVals = New Collection

        objOS = New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
        objCS = New ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem")

        ' The WMI query runs when Get is enumerated. The values cached here are not refreshed
        ' later.
        For Each objMgmt As ManagementBaseObject In objOS.Get
            For Each Prop As PropertyData In objMgmt.Properties
                SysProps.Items.Add("OS_" & Prop.Name)
                SysVals.Add(Item:=Prop, Key:="OS_" & Prop.Name)
            Next
        Next

        For Each objMgmt As ManagementBaseObject In objCS.Get
            For Each Prop As PropertyData In objMgmt.Properties
                SysProps.Items.Add("CS_" & Prop.Name)
                SysVals.Add(Item:=Prop, Key:="CS_" & Prop.Name)
            Next
        Next

    End Sub

    Private Sub CompProps_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CompProps.SelectedIndexChanged
        Dim pInfo As PropertyInfo()
        Dim power As PropertyInfo()
        Dim compPI As PropertyInfo = Nothing
        Dim myType As System.Type
        Dim mystring As String
        Dim pValueObj As Object
        Dim i, j As Integer

        ' Clearing the selection also raises this event, with index -1.
        If CompProps.SelectedIndex = -1 Then Return

        mystring = CompProps.Text

        'Power status needs special treatment
        If mystring = "PowerStatus" Then

            ' PowerStatus returns an object rather than a simple value, so each of its properties
            ' is printed on its own line.
            Props.Text &= vbCrLf & "The value of the PowerStatus property is:"
            myType = GetType(PowerStatus)
            power = myType.GetProperties
            For j = 0 To power.Length - 1
                pValueObj = power(j).GetValue(SystemInformation.PowerStatus, Nothing)
                Props.Text &= vbCrLf & "    PowerStatus." & power(j).Name & " is: " & pValueObj.ToString
            Next j

        Else
            'Otherwise, do this
            myType = GetType(System.Windows.Forms.SystemInformation)
            pInfo = myType.GetProperties

            For i = 0 To pInfo.Length - 1
                ' A match always exists, because the list was filled from this same GetProperties
                ' call.
                If pInfo(i).Name = mystring Then
                    compPI = pInfo(i)
                    Exit For
                End If
            Next i


            ' SystemInformation properties are Shared, so no instance is passed.
            pValueObj = compPI.GetValue(Nothing, Nothing)
            Props.Text &= vbCrLf & "The value of the " & mystring & " property is:  " & pValueObj.ToString

        End If

        ' Placing the caret at the end keeps the newest line visible.
        Props.Select(Props.Text.Length, 0)
        Props.ScrollToCaret()

    End Sub


    Private Sub SysProps_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles SysProps.SelectedIndexChanged
        Dim retval As String

        If SysProps.SelectedIndex = -1 Then Return

        Dim theKey As String = SysProps.Text

        ' SysVals holds Object, so these members are late-bound. WMI properties may be null.
        If SysVals(theKey).value Is Nothing Then
            retval = " Unassigned"
        ElseIf SysVals(theKey).Type = CimType.DateTime Then
            ' CIM datetime strings are converted to DateTime so the date and time can be shown
            ' readably.
            retval = _
              ManagementDateTimeConverter.ToDateTime( _
                SysVals(theKey).Value.ToString).ToLongDateString _
              & "  --  " & _
              ManagementDateTimeConverter.ToDateTime( _
                SysVals(theKey).Value.ToString).ToLongTimeString
        Else
            retval = SysVals(theKey).value.ToString
        End If

        Props.Text &= _
            vbCrLf & String.Concat( _
         "The value of the ", theKey, " property is:" _
         , "  ", retval)

        Props.Select(Props.Text.Length, 0)
        Props.ScrollToCaret()

    End Sub

End Class
