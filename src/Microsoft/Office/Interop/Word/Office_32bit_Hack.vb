Option Explicit On
Option Strict On

Imports LabBook
Namespace Global.Microsoft.Office.Interop.Word
	
	''' <summary>
	''' Binds to the COM interface with this GUID, and TypeIdentifier lets the runtime treat this
	''' declaration as the same type as any other one with the same identity. Only the members
	''' declared here can be called through it.
	''' </summary>
	<System.Runtime.InteropServices.ComImport> _
	<System.Runtime.InteropServices.Guid("00020970-0000-0000-C000-000000000046")> _
	<System.Reflection.DefaultMember("Name")> _
	<System.Runtime.InteropServices.TypeIdentifier> _
	Public Interface _Application
		
		''' <summary>
		''' DispId 0 is the COM default member, which matches the DefaultMember attribute used by VB
		''' late binding.
		''' </summary>
		<System.Runtime.InteropServices.DispId(0)> _
		ReadOnly Property Name As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> String
		
		<System.Runtime.InteropServices.DispId(6)> _
		ReadOnly Property Documents As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)> Documents
		
		''' <summary>
		''' The returned Windows collection is marshalled as a COM interface pointer and wrapped in
		''' a runtime callable wrapper.
		''' </summary>
		<System.Runtime.InteropServices.DispId(2)> _
		ReadOnly Property Windows As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)> Windows
		
		<System.Runtime.InteropServices.DispId(23)> _
		Property Visible As Boolean
		
		''' <summary>
		''' Each optional argument is passed by reference as a VARIANT. When a VB caller omits one,
		''' Missing.Value is sent so that the server uses its own default.
		''' </summary>
		<System.Runtime.InteropServices.DispId(1105)> _
		Sub Quit(<System.Runtime.InteropServices.[In]> <System.Runtime.InteropServices.[Optional]> <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef SaveChanges As Object, <System.Runtime.InteropServices.[In]> <System.Runtime.InteropServices.[Optional]> <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef OriginalFormat As Object, <System.Runtime.InteropServices.[In]> <System.Runtime.InteropServices.[Optional]> <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef RouteDocument As Object)
		
	End Interface
	
	<System.Runtime.InteropServices.ComImport> _
	<System.Runtime.InteropServices.Guid("00020961-0000-0000-C000-000000000046")> _
	<System.Runtime.InteropServices.TypeIdentifier> _
	Public Interface Windows
		Inherits System.Collections.IEnumerable
		
		''' <summary>
		''' Because the interface inherits IEnumerable, For Each can walk it through the COM
		''' enumerator. Index is passed as a VARIANT of whatever type the caller supplies.
		''' </summary>
		<System.Runtime.InteropServices.DispId(0)> _
		Default ReadOnly Property Item(<System.Runtime.InteropServices.[In]> <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByVal Index As Object) As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)> Microsoft.Office.Interop.Word.Window
		
	End Interface
	
End Namespace
