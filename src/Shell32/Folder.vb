Option Explicit On
Option Strict On

Imports LabBook
' This file is required as there is no type IDs given for the Shell32 embedded type
' references.
Namespace Global.Shell32
	
	<System.Runtime.InteropServices.ComImport> _
	<System.Runtime.InteropServices.Guid("BBCBDE60-C3FF-11CE-8350-444553540000")> _
	<System.Reflection.DefaultMember("Title")> _
	<System.Runtime.InteropServices.TypeIdentifier> _
	Public Interface Folder
		' Summary:
		'   Returns the folder's title.
		<System.Runtime.InteropServices.DispId(0)> _
		ReadOnly Property Title As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> String
		
		' Summary:
		'   Gets the Items collection that contains all the files or subfolders in the folder.
		<System.Runtime.InteropServices.DispId(1610743812)> _
		Function Items() As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)> FolderItems
		
		' Summary:
		'     Copies the item to the folder.
		<System.Runtime.InteropServices.DispId(1610743816)> _
		Sub CopyHere(<System.Runtime.InteropServices.[In]> <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> vItem As Object, <System.Runtime.InteropServices.[In]> <System.Runtime.InteropServices.[Optional]> <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> vOptions As Object)
		
	End Interface
End Namespace
