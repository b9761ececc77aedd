Imports LabBook
Namespace Global.TripleVideoRecord
''' <summary>
''' TypeIdentifier ties this enum to the server's type by scope GUID and name. Its four values must
''' keep the server's numbering, because only the integer crosses the COM boundary.
''' </summary>
<System.Runtime.InteropServices.Guid("07F7016F-B586-4F27-A652-FBD0976B7FBA")> _
<System.Runtime.InteropServices.TypeIdentifier("DEA950EE-0A3C-4F43-8C46-C1D92330F53D", "TripleVideoRecord.ExecStateEnum")> _
Public Enum ExecStateEnum
  eBad = 0
  eIdle = 1
  eRunTopLevel = 2
  eRunning = 3
End Enum
''' <summary>
''' Calls are made through IDispatch by DispId. The interface can therefore list only the members
''' used, in any order, but each DispId must match the server's.
''' </summary>
<System.Runtime.InteropServices.ComImport> _
<System.Runtime.InteropServices.Guid("C2B3D38D-AA62-4A88-80E4-D6B804025664")> _
<System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)> _
<System.Runtime.InteropServices.TypeIdentifier> _
Public Interface VirtualInstrument
  ''' <summary>
  ''' The server returns a plain integer. A number with no named member in ExecStateEnum still
  ''' converts and keeps its raw value.
  ''' </summary>
  <System.Runtime.InteropServices.DispId(557)> ReadOnly Property ExecState() As ExecStateEnum
  ''' <summary>
  ''' The control is looked up by its name, passed as a BSTR. The result comes back as a VARIANT
  ''' unpacked to Object, so callers must convert it to the control's actual type.
  ''' </summary>
  <System.Runtime.InteropServices.PreserveSig> <System.Runtime.InteropServices.DispId(1013)> Function GetControlValue(<System.Runtime.InteropServices.[In]> <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> ByVal controlName As String) As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> Object
  ''' <summary>
  ''' value is packed into a VARIANT whose type follows the runtime type of the object that is
  ''' passed.
  ''' </summary>
  <System.Runtime.InteropServices.PreserveSig> <System.Runtime.InteropServices.DispId(1014)> Sub SetControlValue(<System.Runtime.InteropServices.[In]> <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> ByVal controlName As String, <System.Runtime.InteropServices.[In]> <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByVal value As Object)
End Interface
<System.Runtime.InteropServices.ComImport> _
<System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)> _
<System.Reflection.DefaultMember("AppName")> _
<System.Runtime.InteropServices.Guid("7AB3F115-394E-4509-B077-06BA96A414CF")> _
<System.Runtime.InteropServices.TypeIdentifier> _
Public Interface _Application
  ''' <summary>
  ''' AppName uses DispId 0, so it is the COM default value of the object.
  ''' </summary>
  <System.Runtime.InteropServices.DispId(0)> ReadOnly Property AppName() As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> String
End Interface


End Namespace
