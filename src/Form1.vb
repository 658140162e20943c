Public Class Form1

    Public direct = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Zaltalia Instant"
    Public shrtcut = My.Computer.FileSystem.SpecialDirectories.Desktop & "\Zaltalia Instant"
    Private ShellApp
    Private FSO
    Private Desktop

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
     ProgressBar1.visible = false
    End Sub

    ''' <summary>
    ''' Deletes the documents folder and the desktop file, tries to unpin from the taskbar, then
    ''' shows the completion form, or on Form1 why a deletion failed.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ProgressBar1.Visible = True

        ' A failure here is kept until the unpin step has run, then shown instead of the completion form.
        Dim failure As Exception = Nothing
        Try
            If My.Computer.FileSystem.DirectoryExists(direct) Then
                My.Computer.FileSystem.DeleteDirectory(direct, _
                    FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            If System.IO.File.Exists(shrtcut) Then
                System.IO.File.Delete(shrtcut)
            End If
        Catch ex As Exception
            failure = ex
        End Try


        Try
            ShellApp = CreateObject("Shell.Application")
            FSO = CreateObject("Scripting.FileSystemObject")
            Desktop = ShellApp.NameSpace(My.Computer.FileSystem.SpecialDirectories.Desktop)
            Dim location = Desktop.Self.Path + "\Zaltalia Instant.lnk"
            ' The unpin verb is only searched for when the desktop .lnk exists.
            If FSO.FileExists(location) Then
                For Each item in Desktop.Items()
                    If item.Name = "Zaltalia Instant" then
                        For Each verb in item.Verbs
                            ' Matches the exact menu text, ampersand included, so other display
                            ' languages find no verb.
                            If verb.Name = "Unpin from Tas&kbar" Then verb.DoIt
                        Next
                    End If
                Next
            End If
            FSO = Nothing
            ShellApp = Nothing
        Catch
        End Try
        If failure IsNot Nothing Then
            ProgressBar1.Visible = False
            Label2.Text = failure.Message
            Return
        End If
        Form2.Visible = True
        Me.Close()
    End Sub

    Private Sub ProgressBar1_Click(sender As Object, e As EventArgs) Handles ProgressBar1.Click

    End Sub
End Class
