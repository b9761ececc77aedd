Public Class MruList
    Private m_ApplicationName As String
    Private m_FileMenu As System.Windows.Forms.ToolStripMenuItem
    Private m_NumEntries As Integer

    ' The PrivateMostRecentFiles. The most recently used file is
    ' first in this list.
    Private m_FileNames As New Collection

    ' The menu items associated with the files.
    ' They are in the same order as in m_FileNames.
    Private m_MenuItems As New Collection

    ' Initialize.
    Public Sub New(ByVal application_name As String,
        ByVal file_menu As System.Windows.Forms.ToolStripMenuItem, ByVal num_entries As Integer)
        m_ApplicationName = application_name
        m_FileMenu = file_menu
        m_NumEntries = num_entries

        ' Loading and then saving rewrites the registry section in compact form. Blank and
        ' repeated values are skipped, and the rest are renumbered from FileName1.
        LoadMruList()
        SaveMruList()
        DisplayMruList()
    End Sub

    ' Load the PrivateMostRecentFiles from the registry.
    Private Sub LoadMruList()
        ' Add the values most recently used first.
        Dim file_name As String

        ' Collection indexes start at 1. The keys are the file names, so the Contains test stops a
        ' repeated registry value from raising a duplicate-key error.
        For i As Integer = 1 To m_NumEntries
            file_name = GetSetting(m_ApplicationName,
                "MruList", "FileName" & i, "")
            If (file_name.Length > 0) And
                Not m_FileNames.Contains(file_name) Then
                m_FileNames.Add(file_name, file_name)
            End If
        Next i
    End Sub

    ' Save the list of PrivateMostRecentFiles to the registry.
    Private Sub SaveMruList()
        ' Delete the current values.
        If GetSetting(m_ApplicationName,
            "MruList", "FileName1", "").Length > 0 Then DeleteSetting(m_ApplicationName, "MruList")

        ' Save the new values.
        For i As Integer = 1 To m_FileNames.Count
            ' The section is deleted first so that keys left over from a longer earlier list do
            ' not survive. DeleteSetting raises an error when the section is missing, which is why
            ' FileName1 is tested first.
            SaveSetting(m_ApplicationName,
                "MruList", "FileName" & i, m_FileNames.Item(i).ToString)
        Next i
    End Sub

    ' One of the PrivateMostRecentFiles menu items has been clicked.
    Private Sub MruItem_Click(ByVal sender As System.Object,
        ByVal e As System.EventArgs)
        ' Find which item was selected.
        Dim menu_item As System.Windows.Forms.ToolStripMenuItem = sender

        For i As Integer = 1 To m_FileNames.Count
            ' m_MenuItems is rebuilt in the same order as m_FileNames, so the position of the
            ' clicked item gives the file to open.
            If m_MenuItems.Item(i) Is menu_item Then

                ' The notebook is opened only if the user agrees to leave the current one.
                If RecordingSession.ConfirmLeaveCurrentLabBook() Then RecordingSession.Open_GivenNotebook(m_FileNames.Item(i).ToString)
                Exit For
            End If
        Next i
    End Sub

    ' Display the menu items in the PrivateMostRecentFiles list.
    Private Sub DisplayMruList()
        ' Delete any existing menu items associated with the files.
        For Each item As ToolStripMenuItem In m_MenuItems
            ' The old entries are removed first so that a rebuild never leaves two copies in the
            ' menu.
            m_FileMenu.DropDownItems.Remove(item)
        Next item
        m_MenuItems = New Collection

        ' Add the new menu items.
        If m_FileNames.Count > 0 Then
            Dim MruMenuItem As New ToolStripMenuItem

            For i As Integer = 1 To m_FileNames.Count
                ' The "&" before the number makes 1, 2, ... the access keys of the entries.
                MruMenuItem = New ToolStripMenuItem _
                  ("&" & i & " ..." & FileTitle(m_FileNames.Item(i).ToString), Nothing, AddressOf MruItem_Click)
                m_MenuItems.Add(MruMenuItem)
                m_FileMenu.DropDownItems.Add(MruMenuItem)
            Next i
        End If
    End Sub

    ' Add a new file to the top of the PrivateMostRecentFiles list.
    Public Sub Add(ByVal file_name As String)
        ' See if this file is already in the PrivateMostRecentFiles list.
        Dim idx As Integer = FileNameIndex(file_name)

        ' Remove the file if it is already in the list.
        If idx > 0 Then m_FileNames.Remove(idx)

        ' Add the file to the top of the list.
        If m_FileNames.Count > 0 Then
            ' The third argument is Before. Each item equals its own key, so passing the first
            ' item inserts the new one ahead of it. Only one entry is added per call, so removing
            ' position NumEntries + 1 keeps the list at NumEntries at most.
            m_FileNames.Add(file_name, file_name,
                m_FileNames.Item(1))
        Else
            m_FileNames.Add(file_name, file_name)
        End If

        ' If the list has too many entries, remove the last one.
        If m_FileNames.Count > m_NumEntries Then _
            m_FileNames.Remove(m_NumEntries + 1)

        ' Display the results.
        DisplayMruList()
        SaveMruList()
    End Sub

    ' Return the file name's index in the PrivateMostRecentFiles list.
    ' Return 0 if the file name is not present.
    Private Function FileNameIndex(ByVal file_name As String) As Integer
        For i As Integer = 1 To m_FileNames.Count
            ' The match ignores case, as the collection's keys do.
            If m_FileNames.Item(i).ToString.ToLower = file_name.ToLower Then Return i
        Next i

        Return 0
    End Function

    ' Remove this file from the list.
    Public Sub Remove(ByVal file_name As String)
        Dim idx As Integer = FileNameIndex(file_name)
        If idx > 0 Then
            m_FileNames.Remove(idx)

            ' Display the current list.
            DisplayMruList()
            SaveMruList()
        End If
    End Sub
    Public Function FileTitle(ByVal file_name As String) As String
        Return (DataMngmnt.StripFileName(file_name, 3))
    End Function
End Class

Public Class TmplList
    Private t_ApplicationName As String
    Private t_FileMenu As System.Windows.Forms.ToolStripMenuItem
    Private t_NumEntries As Integer
    Private t_FileNames As New Collection
    Private t_MenuItems As New Collection
    Public Lastmnu As New System.Windows.Forms.ToolStripMenuItem

    ' Initialize.
    Public Sub New(ByVal application_name As String,
                    ByVal file_menu As System.Windows.Forms.ToolStripMenuItem, ByVal num_entries As Integer)
        t_ApplicationName = application_name
        t_FileMenu = file_menu
        t_NumEntries = num_entries

        ' As in MruList, the registry is rewritten in compact form on load.
        LoadTmplList()
        SaveTmplList()
        DisplayTmplList()
    End Sub

    ' Load the Template list from the registry.
    Private Sub LoadTmplList()
        ' Add the values most recently used first.
        Dim t_file_name As String
        Dim idx As Integer

        For idx = 1 To t_NumEntries
            t_file_name = GetSetting(t_ApplicationName,
                "TmplList", "FileName" & idx, "")
            If (t_file_name.Length > 0) And
                Not t_FileNames.Contains(t_file_name) Then
                t_FileNames.Add(t_file_name, t_file_name)
            End If
        Next idx
    End Sub

    ' Save the template list to the registry.
    Private Sub SaveTmplList()
        ' Delete the current values.
        If GetSetting(t_ApplicationName,
            "TmplList", "FileName1", "").Length > 0 Then DeleteSetting(t_ApplicationName, "TmplList")

        ' Save the new values.
        For i As Integer = 1 To t_FileNames.Count
            ' The entries are stored through DataMngmnt.GetFileLocation, not as they are held in
            ' the list.
            SaveSetting(t_ApplicationName,
                "TmplList", "FileName" & i, DataMngmnt.GetFileLocation(t_FileNames.Item(i).ToString, False))
        Next i
    End Sub

    'A template from the menu has been clicked
    Private Sub TmplItem_Click(ByVal sender As System.Object,
        ByVal e As System.EventArgs)
        ' Find which menu item was selected.
        Dim t_menu_item As System.Windows.Forms.ToolStripMenuItem = sender
        Dim i As Integer

        For i = 1 To t_FileNames.Count
            If t_MenuItems.Item(i) Is t_menu_item Then
                If RecordingSession.ReadTemplate(t_FileNames.Item(i).ToString) Then
                    ' Lastmnu starts as an item that is not in the menu, so the first uncheck
                    ' changes nothing on screen.
                    Lastmnu.Checked = False
                    t_menu_item.Checked = True
                    Lastmnu = t_menu_item
                    ' A successful read only moves the check mark; the list order stays the same.
                    SaveTmplList()
                Else  'problem reading template from path, remove
                    ' A template that cannot be read is dropped from both the menu and the
                    ' registry.
                    Remove(t_FileNames.Item(i).ToString)
                End If
                Exit For
            End If
        Next i
    End Sub


    ' Display the menu items in the Template list.
    Public Sub DisplayTmplList(Optional ByVal Checkedidx As Integer = 0)
        ' Delete any existing menu items associated with the files.
        For Each item As ToolStripMenuItem In t_MenuItems
            t_FileMenu.DropDownItems.Remove(item)
        Next item
        t_MenuItems = New Collection

        ' Add the new menu items.
        If t_FileNames.Count > 0 Then
            Dim t_MruMenuItem As New System.Windows.Forms.ToolStripMenuItem

            For i As Integer = 1 To t_FileNames.Count
                t_MruMenuItem = New ToolStripMenuItem _
               ("&" & i & " ..." & FileTitle(t_FileNames.Item(i).ToString), Nothing, AddressOf TmplItem_Click)
                t_MenuItems.Add(t_MruMenuItem)
                t_FileMenu.DropDownItems.Add(t_MruMenuItem)
                ' A Checkedidx of 0 leaves every item unchecked. Add passes 1 to check the entry
                ' it has just put on top.
                If Checkedidx = i Then 'optionally set checked state to make the most recently chosen one checked
                    Lastmnu.Checked = False
                    t_MruMenuItem.Checked = True
                    Lastmnu = t_MruMenuItem
                End If
            Next i
        End If
    End Sub

    ' Add a new file to the top of the Template list.
    Public Sub Add(ByVal file_name As String)
        ' See if this file is already in the Template list.
        Dim idx As Integer = FileNameIndex(file_name)

        ' Remove the file if it is already in the list.
        If idx > 0 Then t_FileNames.Remove(idx)

        ' Add the file to the top of the list.
        If t_FileNames.Count > 0 Then
            t_FileNames.Add(file_name, file_name,
                t_FileNames.Item(1))
        Else
            t_FileNames.Add(file_name, file_name)
        End If

        ' If the list has too many entries, remove the last one.
        If t_FileNames.Count > t_NumEntries Then _
            t_FileNames.Remove(t_NumEntries + 1)

        ' Display the results.
        DisplayTmplList(1)
        SaveTmplList()
    End Sub

    ' Return the file name's index in the Template list.
    ' Return 0 if the file name is not present.
    Private Function FileNameIndex(ByVal file_name As String) As Integer
        For i As Integer = 1 To t_FileNames.Count
            If t_FileNames.Item(i).ToString.ToLower = file_name.ToLower Then Return i ' ignores case, as the keys do
        Next i

        Return 0
    End Function

    ' Remove this file from the list.
    Public Sub Remove(ByVal file_name As String)
        Dim idx As Integer = FileNameIndex(file_name)
        If idx > 0 Then
            t_FileNames.Remove(idx)

            ' Display the current list.
            DisplayTmplList()
            SaveTmplList()
        End If
    End Sub

    Private Function FileTitle(ByVal file_name As String) As String
        ' An empty string also compares equal to Nothing here, so both return "".
        If file_name = Nothing Then
            Return ""
        End If

        ' This keeps the last three path parts, for example "C:\a\b\c\d.tpl" gives "b\c\d.tpl".
        ' Each Substring(0, i - 1) also drops the character just before the separator. With fewer
        ' separators the whole name is returned.
        Dim i As Integer = file_name.Replace("/", "\").LastIndexOf("\") ' "/" is the separator of a path chosen in a dialog under Mono
        If i > 0 Then
            Dim j As Integer = file_name.Substring(0, i - 1).Replace("/", "\").LastIndexOf("\")
            If j > 0 Then
                Dim k As Integer = file_name.Substring(0, j - 1).Replace("/", "\").LastIndexOf("\")
                If Not (k < 0) Then
                    Return file_name.Substring(k + 1)
                End If
            End If
        End If
        Return file_name
    End Function

End Class

Public Class AnnList
    Private t_ApplicationName As String
    Private t_NumEntries As Integer
    Private t_FileNames As New Collection
    Private t_FileDates As New Collection

    ' Initialize.
    Public Sub New(ByVal application_name As String, ByVal num_entries As Integer)
        t_ApplicationName = application_name
        t_NumEntries = num_entries

        LoadAnnList()
        SaveAnnList()
    End Sub

    ' Load the Annotation list from the registry.
    Private Sub LoadAnnList()
        ' Add the values most recently used first.
        Dim t_file_name, t_file_date As String
        Dim idx As Integer

        For idx = 1 To t_NumEntries
            t_file_name = GetSetting(t_ApplicationName,
                "AnnList", "FileName" & idx, "")
            t_file_date = GetSetting(t_ApplicationName,
                "AnnList", "FileDate" & idx, "")
            If (t_file_name.Length > 0) And
                Not t_FileNames.Contains(t_file_name) Then
                ' t_FileNames and t_FileDates are parallel. Every add, remove and trim must touch
                ' both at the same index.
                t_FileNames.Add(t_file_name, t_file_name)
                t_FileDates.Add(t_file_date, t_file_date)
            End If
        Next idx
    End Sub

    ' Save the annotation list to the registry.
    Private Sub SaveAnnList()
        ' Delete the current values.
        If GetSetting(t_ApplicationName,
            "AnnList", "FileName1", "").Length > 0 Then DeleteSetting(t_ApplicationName, "AnnList")

        ' Save the new values.
        For i As Integer = 1 To t_FileNames.Count
            SaveSetting(t_ApplicationName,
                "AnnList", "FileName" & i, DataMngmnt.GetFileLocation(t_FileNames.Item(i).ToString, False))
            ' The round-trip format keeps the fractions of a second, so a loaded date still equals
            ' the file's last-write time. Loaded dates stay as that text until GetDate converts
            ' them on return.
            SaveSetting(t_ApplicationName,
                "AnnList", "FileDate" & i, Format(CDate(t_FileDates.Item(i)), "o"))
        Next i
    End Sub

    ' Add a new file to the top of the Annotation list.
    Public Sub Add(ByVal file_name As String, ByVal file_date As Date)
        ' Remove the file if it is already in the list.
        Dim idx As Integer = FileNameIndex(file_name)
        If idx > 0 Then
            t_FileNames.Remove(idx)
            t_FileDates.Remove(idx)
        End If

        ' Add the file to the top of the list.
        If t_FileNames.Count > 0 Then
            t_FileNames.Add(file_name, file_name,
                t_FileNames.Item(1))
            t_FileDates.Add(file_date, CStr(file_date), 1)
        Else
            t_FileNames.Add(file_name, file_name)
            t_FileDates.Add(file_date, CStr(file_date))
        End If

        ' If the list has too many entries, remove the last one.
        If t_FileNames.Count > t_NumEntries Then
            t_FileNames.Remove(t_NumEntries + 1)
            t_FileDates.Remove(t_NumEntries + 1)
        End If

        ' Save the results.
        SaveAnnList()
    End Sub

    ' Return the file name's index in the Annotation list.
    ' Return 0 if the file name is not present.
    Public Function FileNameIndex(ByVal file_name As String) As Integer
        For idx As Integer = 1 To t_FileNames.Count
            ' The match ignores case, so a path that differs only in case replaces the old entry.
            If t_FileNames.Item(idx).ToString.ToLower = file_name.ToLower Then Return idx
        Next idx

        Return 0
    End Function

    Public Function GetDate(fidx As Integer) As Date
        If fidx <= t_NumEntries Then
            Return t_FileDates(fidx)
        Else
            Return CDate("")
        End If
    End Function

    ' Remove this file from the list.
    Public Sub Remove(ByVal file_name As String)
        Dim idx As Integer = FileNameIndex(file_name)
        If idx > 0 Then
            t_FileNames.Remove(idx)
            t_FileDates.Remove(idx)
            SaveAnnList()
        End If
    End Sub

End Class
