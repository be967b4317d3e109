' COM shortcut interface, bound by its GUID, that reads the shortcut's full name, sets TargetPath,
' then calls Save to persist it.
Imports System.Runtime.InteropServices
Namespace IWshRuntimeLibrary
<ComImport(), System.Reflection.DefaultMember("FullName"), Guid("F935DC23-1CF0-11D0-ADB9-00C04FD58A0B"), TypeIdentifier()> _
Public Interface IWshShortcut
	
	<DispId(0)> ReadOnly Property FullName() As <MarshalAs(UnmanagedType.BStr)> String
	
	''' <summary>
	''' Placeholder keeping later members at their vtable slots.
	''' </summary>
	Sub _VtblGap1_9()
	
	<DispId(1005)> Property TargetPath() As <MarshalAs(UnmanagedType.BStr)> String
	
	Sub _VtblGap2_5()
	
	<DispId(2001)> Sub Save()
	
End Interface
End Namespace
