' One test for each job (start, uninstall, exit), in a temporary home: the desktop and the application data
' folder are pointed there, and so are Form1's public fields.
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Each test class instance gets its own folder named by a fresh GUID, and Dispose deletes that
    ''' folder, so files never carry over between tests.
    ''' </summary>
    Private ReadOnly home As String = Path.Combine(Path.GetTempPath(), "solravia-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly documents As String = Path.Combine(home, "Zaltalia Instant")
    Private ReadOnly desktop As String = Path.Combine(home, "Desktop")
    Private ReadOnly config As String = Path.Combine(home, ".config")
    ''' <summary>
    ''' These are the same folders that ShellFolderItem.Verbs appends to ApplicationData, placed
    ''' under config, which XDG_CONFIG_HOME points at below.
    ''' </summary>
    Private ReadOnly taskbar As String = Path.Combine(config, "Microsoft", "Internet Explorer", "Quick Launch", "User Pinned", "TaskBar")
    Private ReadOnly desktopFile As String = Path.Combine(desktop, "Zaltalia Instant")
    Private ReadOnly pinnedShortcut As String = Path.Combine(taskbar, "Zaltalia Instant.lnk")

    Public Sub New()
        Directory.CreateDirectory(desktop)
        Directory.CreateDirectory(taskbar)
        ' Environment variables are process-wide, so each constructor run overwrites the values
        ' left by the previous test.
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", desktop)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", config)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a snapshot first, because disposing a form removes it from
        ' Application.OpenForms while the loop runs.
        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Dispose()
        Next
        ' The delete is recursive, so the whole temporary tree goes; a file still marked immutable
        ' here would make it throw.
        Directory.Delete(home, True)
    End Sub

    Private Function ShowForm1() As Form1
        ' The object initializer assigns the public fields before Show, so the form already holds
        ' the temporary paths when it is shown.
        Dim form As New Form1 With {.direct = documents, .shrtcut = desktopFile}
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Each file is created empty, with any missing parent folders made first; the tests only check
    ''' whether files exist.
    ''' </summary>
    Private Sub Install(ParamArray files As String())
        For Each file In files
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            ' IO. is needed because VB names are case-insensitive, so a bare File would resolve to
            ' the loop variable file.
            IO.File.WriteAllText(file, "")
        Next
    End Sub

    <Fact>
    Public Sub StartShowsForm1WithItsPictureAndTheProgressBarHidden()
        Dim form = ShowForm1()

        Assert.Equal("Uninstall Zaltalia Instant", form.Text)
        Assert.NotNull(CType(form.Controls("PictureBox1"), PictureBox).Image)
        Assert.True(form.Controls("Button1").Visible)
        Assert.False(form.Controls("ProgressBar1").Visible)
    End Sub

    <Fact>
    Public Sub UninstallDeletesWhatItNamesUnpinsTheShortcutAndShowsForm2()
        ' This shortcut has the .lnk extension, unlike desktopFile, and the test requires it to
        ' survive the uninstall.
        Dim desktopShortcut = Path.Combine(desktop, "Zaltalia Instant.lnk")
        Install(Path.Combine(documents, "app.exe"), Path.Combine(documents, "saves", "one.dat"),
                desktopFile, desktopShortcut,
                pinnedShortcut, Path.Combine(taskbar, "Other.lnk"))
        Dim form = ShowForm1()

        CType(form.Controls("Button1"), Button).PerformClick()

        Assert.False(Directory.Exists(documents))
        Assert.False(IO.File.Exists(desktopFile))
        Assert.True(IO.File.Exists(desktopShortcut))
        Assert.False(IO.File.Exists(pinnedShortcut))
        Assert.True(IO.File.Exists(Path.Combine(taskbar, "Other.lnk")))
        Assert.True(form.IsDisposed)
        ' Single also fails if there is more than one Form2, so exactly one must be open.
        Assert.True(Application.OpenForms.OfType(Of Form2)().Single().Visible)
    End Sub

    <Fact>
    Public Sub UninstallWithNothingInstalledStillShowsForm2AndUnpinsNothing()
        ' Only the pinned shortcut exists, and the test expects it to remain, so nothing may be
        ' unpinned when nothing is installed.
        Install(pinnedShortcut)
        Dim form = ShowForm1()

        CType(form.Controls("Button1"), Button).PerformClick()

        Assert.True(IO.File.Exists(pinnedShortcut))
        Assert.True(form.IsDisposed)
        Assert.True(Application.OpenForms.OfType(Of Form2)().Single().Visible)
    End Sub

    ' A file that can't be deleted (immutable, which even root can't remove) stops the deletion.
    <Fact>
    Public Sub UninstallThatCannotDeleteAFileSaysSoOnForm1AndShowsNoForm2()
        Dim stuck = Path.Combine(documents, "saves", "one.dat")
        Install(stuck)
        ' WaitForExit makes sure the immutable flag is set before the click; chattr needs
        ' privileges to set it.
        Process.Start("chattr", "+i """ & stuck & """").WaitForExit()
        Try
            Dim form = ShowForm1()

            CType(form.Controls("Button1"), Button).PerformClick()

            Assert.True(IO.File.Exists(stuck))
            Assert.False(form.IsDisposed)
            ' The label must show something other than the starting prompt, meaning the form
            ' reports the failure.
            Assert.NotEqual("Click on uninstall to uninstall Instant from your computer.", form.Controls("Label2").Text)
            Assert.Empty(Application.OpenForms.OfType(Of Form2)())
        Finally
            ' The flag is cleared even when an assertion fails; otherwise Dispose could not delete
            ' home.
            Process.Start("chattr", "-i """ & stuck & """").WaitForExit()
        End Try
    End Sub

    ' Exit's End stops the whole process, so the built program runs as a child, clicked with xdotool.
    <Fact>
    Public Sub ExitAfterUninstallEndsTheProgramWithCodeZero()
        Install(Path.Combine(documents, "app.exe"), desktopFile)
        ' EnvironmentVariables can only be set on the child when UseShellExecute is False.
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SolraVia.exe") & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("HOME") = home
        start.EnvironmentVariables("XDG_DESKTOP_DIR") = desktop
        start.EnvironmentVariables("XDG_CONFIG_HOME") = config
        ' MONO_IOMAP=all makes Mono ignore case and backslash-versus-slash differences in paths.
        start.EnvironmentVariables("MONO_IOMAP") = "all"

        Using program = Process.Start(start)
            Try
                ' The anchored pattern waits until a window whose whole title is the form's
                ' caption is visible, so the form is on screen before anything is clicked.
                Xdotool("search --sync --onlyvisible --name ""^Uninstall Zaltalia Instant$""")
                ' Label1 shares the button's text; Button1 is made last, so its window is the newest.
                Click(Xdotool("search --sync --onlyvisible --name ""^Uninstall$""").Max())
                Click(Xdotool("search --sync --onlyvisible --name ""^Exit$""").Max())
                Assert.True(program.WaitForExit(30000), "the program did not end")
            Finally
                ' The child is killed so it cannot outlive a failed or timed-out test, and
                ' ExitCode can then be read.
                If Not program.HasExited Then program.Kill()
            End Try
            Assert.Equal(0, program.ExitCode)
        End Using
        Assert.False(Directory.Exists(documents))
        Assert.False(IO.File.Exists(desktopFile))
    End Sub

    Private Shared Sub Click(window As Long)
        ' The pointer moves to 10,10 inside the window before clicking mouse button 1.
        Xdotool($"mousemove --window {window} 10 10 click 1")
    End Sub

    ' A window that closes while xdotool walks the window tree makes it fail with BadWindow: it then runs again.
    Private Shared Function Xdotool(arguments As String) As Long()
        ' timeout stops a --sync search that never matches after 30 seconds, with a nonzero exit
        ' code and no BadWindow, so the assertion fails.
        Dim run As New ProcessStartInfo("timeout", "30 xdotool " & arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        For attempt = 1 To 3
            Using tool = Process.Start(run)
                Dim output = tool.StandardOutput.ReadToEnd()
                Dim errors = tool.StandardError.ReadToEnd()
                tool.WaitForExit()
                ' xdotool prints one decimal window id per line; RemoveEmptyEntries drops the
                ' empty piece after the final newline, so "12\n34\n" gives {12, 34}.
                If tool.ExitCode = 0 Then Return output.Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(id) CLng(id)).ToArray()
                ' A failure passes this check only on attempts 1 and 2, and only if it is a
                ' BadWindow failure, so xdotool runs at most three times.
                Assert.True(attempt < 3 AndAlso errors.Contains("BadWindow"), "xdotool " & arguments & " failed: " & errors)
            End Using
        Next
        Return Nothing
    End Function
End Class
