' Stand-in for the Windows shell's Scripting.FileSystemObject: answers from the file system.
<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject
    Public Function FileExists(filePath As Object) As Boolean
        Return File.Exists(CStr(filePath))
    End Function
End Class
