Imports System.Runtime.InteropServices

Namespace FolderIconPro

    ''' <summary>
    ''' The shell32 call that tells Explorer to reload its icon cache after a folder icon changed.
    ''' </summary>
    Friend NotInheritable Class NativeMethods

        Public Enum ShellChangeNotifyEventId As Integer
            SHCNE_ASSOCCHANGED = &H8000000
        End Enum

        Public Enum ShellChangeNotifyFlags As UInteger
            SHCNF_IDLIST = 0
        End Enum

        <DllImport("shell32.dll")>
        Public Shared Sub SHChangeNotify(ByVal wEventId As ShellChangeNotifyEventId, ByVal uFlags As ShellChangeNotifyFlags, ByVal dwItem1 As IntPtr, ByVal dwItem2 As IntPtr)
        End Sub

    End Class

End Namespace
