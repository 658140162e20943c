' Stand-in for the Windows shell's Shell.Application, working on the file system: a folder's items,
' and the taskbar as the folder of pinned shortcuts where Windows keeps them.
<ProgId("Shell.Application")>
Public Class ShellApplication
    Public Function [NameSpace](folder As Object) As ShellFolder
        Return New ShellFolder(CStr(folder))
    End Function
End Class

Public Class ShellFolder
    Public ReadOnly Property Self As ShellFolderItem

    Public Sub New(folder As String)
        Self = New ShellFolderItem(folder)
    End Sub

    Public Function Items() As List(Of ShellFolderItem)
        Return Directory.GetFileSystemEntries(Self.Path).Select(Function(entry) New ShellFolderItem(entry)).ToList()
    End Function
End Class

Public Class ShellFolderItem
    Public ReadOnly Property Path As String

    Public Sub New(itemPath As String)
        Path = itemPath
    End Sub

    ' The desktop shows a shortcut's name without ".lnk".
    Public ReadOnly Property Name As String
        Get
            If IO.Path.GetExtension(Path).ToLowerInvariant() = ".lnk" Then Return IO.Path.GetFileNameWithoutExtension(Path)
            Return IO.Path.GetFileName(Path)
        End Get
    End Property

    ''' <summary>
    ''' The real Shell lists every context-menu verb of an item, but this stub gives at most one,
    ''' the unpin verb, and only when a file of the same name sits in the pinned-taskbar folder.
    ''' </summary>
    Public Function Verbs() As List(Of ShellVerb)
        Dim taskbar = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData),
                                      "Microsoft", "Internet Explorer", "Quick Launch", "User Pinned", "TaskBar")
        Dim pinned = IO.Path.Combine(taskbar, IO.Path.GetFileName(Path))
        Dim found As New List(Of ShellVerb)
        If File.Exists(pinned) Then found.Add(New ShellVerb("Unpin from Tas&kbar", Sub() File.Delete(pinned)))
        Return found
    End Function
End Class

Public Class ShellVerb
    Private ReadOnly action As Action
    Public ReadOnly Property Name As String

    Public Sub New(verbName As String, verbAction As Action)
        Name = verbName
        action = verbAction
    End Sub

    Public Sub DoIt()
        action()
    End Sub
End Class
