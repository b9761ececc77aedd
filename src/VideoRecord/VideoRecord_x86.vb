Imports LabBook
Namespace Global.VideoRecord
''' <summary>
''' The enum is matched to the server's type through the TypeIdentifier scope and name. The
''' numbering 0 to 3 must stay as the server defines it, because only the integer is transferred.
''' </summary>
<System.Runtime.InteropServices.Guid("5752A2FB-C990-42B1-9112-5BEA573973EA")> _
<System.Runtime.InteropServices.TypeIdentifier("B35EBE6A-A57C-4D26-8BD1-358AD398DD56", "VideoRecord.ExecStateEnum")> _
Public Enum ExecStateEnum
  eBad = 0
  eIdle = 1
  eRunTopLevel = 2
  eRunning = 3
End Enum
''' <summary>
''' Because this is a pure IDispatch interface, each member is invoked by its DispId rather than by
''' its position. Members the server has but that are not listed here stay unreachable through this
''' type.
''' </summary>
<System.Runtime.InteropServices.ComImport> _
<System.Runtime.InteropServices.Guid("8E17A8A3-C2A4-43ED-AD24-2A497BA1782C")> _
<System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)> _
<System.Runtime.InteropServices.TypeIdentifier> _
Public Interface VirtualInstrument
  ''' <summary>
  ''' The value arrives as an integer. If it has no named member in ExecStateEnum it is still kept,
  ''' unnamed.
  ''' </summary>
  <System.Runtime.InteropServices.DispId(557)> ReadOnly Property ExecState() As ExecStateEnum
  ''' <summary>
  ''' The control name is sent as a BSTR. The reply is a VARIANT converted to Object, and its
  ''' concrete type depends on the control being read.
  ''' </summary>
  <System.Runtime.InteropServices.PreserveSig> <System.Runtime.InteropServices.DispId(1013)> Function GetControlValue(<System.Runtime.InteropServices.[In]> <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> ByVal controlName As String) As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> Object
  ''' <summary>
  ''' The VARIANT sent for value takes its type from the runtime type of the argument.
  ''' </summary>
  <System.Runtime.InteropServices.PreserveSig> <System.Runtime.InteropServices.DispId(1014)> Sub SetControlValue(<System.Runtime.InteropServices.[In]> <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> ByVal controlName As String, <System.Runtime.InteropServices.[In]> <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByVal value As Object)
End Interface
<System.Runtime.InteropServices.ComImport> _
<System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)> _
<System.Reflection.DefaultMember("AppName")> _
<System.Runtime.InteropServices.Guid("3395DE82-8066-40B5-B7D8-7668D52DD852")> _
<System.Runtime.InteropServices.TypeIdentifier> _
Public Interface _Application
  ''' <summary>
  ''' DispId 0 and DefaultMember both make AppName the object's default property.
  ''' </summary>
  <System.Runtime.InteropServices.DispId(0)> ReadOnly Property AppName() As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> String
End Interface


End Namespace
