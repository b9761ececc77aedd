Imports LabBook
Namespace Global.Tracker
''' <summary>
''' Type equivalence matches this enum by the scope GUID and the name in TypeIdentifier, so each
''' numeric value must equal the server's. A number outside 0 to 3 still converts, with no named
''' member.
''' </summary>
<System.Runtime.InteropServices.Guid("74BFFFDA-2134-44A9-9444-4CFDA5835EE4")> _
<System.Runtime.InteropServices.TypeIdentifier("B676C470-7B67-4F6B-B364-27C47D273C12", "Tracker.ExecStateEnum")> _
Public Enum ExecStateEnum
  eBad = 0
  eIdle = 1
  eRunTopLevel = 2
  eRunning = 3
End Enum
<System.Runtime.InteropServices.ComImport> _
<System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)> _
<System.Reflection.DefaultMember("AppName")> _
<System.Runtime.InteropServices.Guid("48B8DEB7-5EE6-413E-B081-E1F0B43313BA")> _
<System.Runtime.InteropServices.TypeIdentifier> _
Public Interface _Application
  ''' <summary>
  ''' DispId 0 makes AppName the object's default value for COM, and DefaultMember does the same for
  ''' VB late binding.
  ''' </summary>
  <System.Runtime.InteropServices.DispId(0)> ReadOnly Property AppName() As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> String
End Interface


End Namespace
