Imports LabBook
Namespace Global.TrackerSound
''' <summary>
''' The runtime pairs this enum with others by the TypeIdentifier scope and name, so the values 0 to
''' 3 must match the server. An unlisted number is kept as is.
''' </summary>
<System.Runtime.InteropServices.Guid("E9AFA170-48B4-462E-8DF0-7FD60AA910B1")> _
<System.Runtime.InteropServices.TypeIdentifier("265C0D4D-6001-42FE-9D5F-3E57273D4649", "TrackerSound.ExecStateEnum")> _
Public Enum ExecStateEnum
  eBad = 0
  eIdle = 1
  eRunTopLevel = 2
  eRunning = 3
End Enum
<System.Runtime.InteropServices.ComImport> _
<System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)> _
<System.Reflection.DefaultMember("AppName")> _
<System.Runtime.InteropServices.Guid("BDF59916-EF5C-4FD7-9D90-CE76140FD4B2")> _
<System.Runtime.InteropServices.TypeIdentifier> _
Public Interface _Application
  ''' <summary>
  ''' Dispatch ID 0 is the COM default member, and DefaultMember exposes AppName as the default for
  ''' late-bound access.
  ''' </summary>
  <System.Runtime.InteropServices.DispId(0)> ReadOnly Property AppName() As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> String
End Interface


End Namespace
