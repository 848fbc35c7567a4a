' Stand-in for the Windows scripting runtime's Scripting.FileSystemObject, which frmMain makes with
' CreateObject("Scripting.FileSystemObject") to check the backup folder (member called: FolderExists).
Namespace Scripting
    <System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")> _
    Public Class FileSystemObject
        Public Function FolderExists(ByVal FolderSpec As String) As Boolean
            Return IO.Directory.Exists(FolderSpec)
        End Function
    End Class
End Namespace
