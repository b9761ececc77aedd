' Plain stand-in for Windows Management Instrumentation (System.Management): Mono's assembly throws
' NotImplementedException for every query. LBProperties lists the properties of Win32_OperatingSystem
' and Win32_ComputerSystem; they are read here from this machine through the framework.
Namespace Global.System.Management

    Public Enum CimType
        [String] = 8
        UInt32 = 19
        UInt64 = 21
        DateTime = 101
    End Enum

    Public Class PropertyData
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As Object
        Public ReadOnly Property Type As CimType

        Friend Sub New(ByVal name As String, ByVal value As Object, ByVal type As CimType)
            Me.Name = name
            Me.Value = value
            Me.Type = type
        End Sub
    End Class

    Public Class ManagementBaseObject
        Public ReadOnly Property Properties As New List(Of PropertyData)
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly className As String

        ''' <summary>A query of the form SELECT * FROM class.</summary>
        Public Sub New(ByVal queryString As String)
            className = queryString.Substring(queryString.ToUpperInvariant().LastIndexOf(" FROM ") + 6).Trim()
        End Sub

        Public Function [Get]() As List(Of ManagementBaseObject)
            Dim found As New ManagementBaseObject()
            Dim add = Sub(name As String, value As Object, type As CimType) found.Properties.Add(New PropertyData(name, value, type))
            Dim info As New Microsoft.VisualBasic.Devices.ComputerInfo()
            Select Case className.ToLowerInvariant()
                Case "win32_operatingsystem"
                    add("Caption", info.OSFullName, CimType.String)
                    add("Version", Environment.OSVersion.Version.ToString(), CimType.String)
                    add("CSName", Environment.MachineName, CimType.String)
                    add("LastBootUpTime", ManagementDateTimeConverter.ToDmtfDateTime(Now.AddMilliseconds(-Environment.TickCount)), CimType.DateTime)
                    add("LocalDateTime", ManagementDateTimeConverter.ToDmtfDateTime(Now), CimType.DateTime)
                    add("TotalVisibleMemorySize", info.TotalPhysicalMemory \ 1024UL, CimType.UInt64)
                    add("FreePhysicalMemory", info.AvailablePhysicalMemory \ 1024UL, CimType.UInt64)
                    add("WindowsDirectory", Nothing, CimType.String)
                Case "win32_computersystem"
                    add("Name", Environment.MachineName, CimType.String)
                    add("UserName", Environment.UserName, CimType.String)
                    add("NumberOfProcessors", CUInt(Environment.ProcessorCount), CimType.UInt32)
                    add("TotalPhysicalMemory", info.TotalPhysicalMemory, CimType.UInt64)
                Case Else
                    Return New List(Of ManagementBaseObject)
            End Select
            Return New List(Of ManagementBaseObject) From {found}
        End Function
    End Class

    ''' <summary>WMI dates are DMTF strings: yyyymmddHHMMSS.ffffff+UUU (offset in minutes).</summary>
    Public NotInheritable Class ManagementDateTimeConverter
        Public Shared Function ToDateTime(ByVal dmtfDate As String) As DateTime
            Return DateTime.ParseExact(dmtfDate.Substring(0, 21), "yyyyMMddHHmmss.ffffff", Globalization.CultureInfo.InvariantCulture)
        End Function

        Friend Shared Function ToDmtfDateTime(ByVal value As DateTime) As String
            Dim offset As Integer = CInt(TimeZoneInfo.Local.GetUtcOffset(value).TotalMinutes)
            Return value.ToString("yyyyMMddHHmmss.ffffff", Globalization.CultureInfo.InvariantCulture) & If(offset < 0, "-", "+") & Math.Abs(offset).ToString("000")
        End Function
    End Class

End Namespace
