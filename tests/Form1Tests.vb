Imports System.IO
Imports System.Windows.Forms
Imports oars_installer
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The assembly attribute makes these tests run one at a time because one test changes the
''' process-wide working directory, and every closer timer shuts whichever modal form is open.
''' </summary>
Public Class Form1Tests

    Private Shared Function NewFolder() As String
        ' GetRandomFileName gives a new name under the temp path, so each call returns a fresh,
        ' empty folder.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Directory.CreateDirectory(path)
        Return path
    End Function

    ' A timer of the test's own that closes each dialog or message box that opens, as a cancel.
    Private Shared Function CloseDialogs() As Timer
        ' The tick runs on the UI thread, and the modal dialog's own message loop pumps it while
        ' PerformClick is blocked. Exit For closes at most one modal form per tick, so a second
        ' one waits another 300 ms.
        Dim closer As New Timer() With {.Interval = 300}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms
                                        If open.Modal Then open.Close() : Exit For
                                    Next
                                End Sub
        closer.Start()
        Return closer
    End Function

    ' Shows a Form1 and clicks Browse; the folder dialog is closed as a cancel, so the dialog's
    ' SelectedPath is what the user had picked.
    Private Shared Function Browse(ByVal picked As String) As Form1
        Dim form As New Form1()
        form.Show()
        form.FolderBrowserDialog1.SelectedPath = picked
        Using closer As Timer = CloseDialogs()
            ' PerformClick returns only after the dialog is closed. Disposing the timer right
            ' after keeps it from closing dialogs opened later.
            form.Button2.PerformClick()
        End Using
        Return form
    End Function

    <Fact>
    Public Sub BrowseToAFolderEnablesInstall()
        Dim target As String = NewFolder()
        Using form As Form1 = Browse(target)
            Assert.Equal(target, form.TextBox1.Text)
            Assert.Contains("You have selected " & target & " directory", form.Label1.Text)
            ' The label also names the working directory, which is the folder the install copies
            ' from, as the install test shows.
            Assert.Contains(Directory.GetCurrentDirectory(), form.Label1.Text)
            Assert.True(form.Button1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub BrowseWithNothingPickedKeepsInstallDisabled()
        ' With an empty path, the form treats the choice as invalid: it shows a red warning and
        ' leaves Install disabled.
        Using form As Form1 = Browse("")
            Assert.Contains("You have not selected valid directory", form.Label1.Text)
            Assert.Equal(Drawing.Color.Red, form.Label1.ForeColor)
            Assert.False(form.Button1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheForm()
        Dim form As New Form1()
        form.Show()
        ' Closing a form shown modelessly disposes it, which is why IsDisposed is the check.
        form.Button3.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub CopyDirectoryCopiesTheTreeAndReplacesOlderFiles()
        Dim source As String = NewFolder()
        Dim target As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(source, "lib"))
        File.WriteAllText(Path.Combine(source, "oarsstart.bat"), "new")
        File.WriteAllText(Path.Combine(source, "lib", "client.jar"), "jar")
        File.WriteAllText(Path.Combine(target, "oarsstart.bat"), "old")

        Using form As New Form1()
            ' With True as the third argument, the target's "old" oarsstart.bat becomes "new". The
            ' missing lib folder is created in the target, and True comes back because every file
            ' copied.
            Assert.True(form.CopyDirectory(source, target, True))
        End Using
        Assert.Equal("new", File.ReadAllText(Path.Combine(target, "oarsstart.bat")))
        Assert.Equal("jar", File.ReadAllText(Path.Combine(target, "lib", "client.jar")))
    End Sub

    <Fact>
    Public Sub CopyDirectoryFromAMissingFolderThrows()
        Using form As New Form1()
            ' A missing source makes CopyDirectory throw instead of returning False.
            Assert.Throws(Of DirectoryNotFoundException)(Function() form.CopyDirectory(Path.Combine(NewFolder(), "missing"), NewFolder(), True))
        End Using
    End Sub

    <Fact>
    Public Sub CopyDirectoryGoesOnPastALockedFileAndReturnsFalse()
        Dim source As String = NewFolder()
        Dim target As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(source, "lib"))
        File.WriteAllText(Path.Combine(source, "lib", "client.jar"), "jar")
        File.WriteAllText(Path.Combine(source, "oarsstart.bat"), "new")
        Directory.CreateDirectory(Path.Combine(target, "lib"))
        File.WriteAllText(Path.Combine(target, "lib", "client.jar"), "old")

        ' FileShare.None holds the target jar open exclusively, so overwriting it fails.
        ' CopyDirectory then returns False but still copies the other files, as the check on
        ' oarsstart.bat shows.
        Using locked As New FileStream(Path.Combine(target, "lib", "client.jar"), FileMode.Open, FileAccess.Read, FileShare.None),
              form As New Form1()
            Assert.False(form.CopyDirectory(source, target, True))
        End Using
        Assert.Equal("new", File.ReadAllText(Path.Combine(target, "oarsstart.bat")))
    End Sub

    ' The target lies inside the folder being copied, which must not be copied into itself.
    <Fact>
    Public Sub InstallCopiesTheStartFolderSaysSoAndLaunchesOarsstartOnce()
        Dim client As String = NewFolder()
        Dim target As String = Path.Combine(client, "installed")
        Directory.CreateDirectory(target)
        Directory.CreateDirectory(Path.Combine(client, "lib"))
        File.WriteAllText(Path.Combine(client, "lib", "client.jar"), "jar")
        Dim script As String = Path.Combine(client, "oarsstart.bat")
        ' The script is written with a shebang and LF line endings and made executable with chmod,
        ' so the test assumes a Unix-like host. Each launch appends one "launched" line to marker
        ' in the working directory.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo launched >> marker" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Dim previous As String = Directory.GetCurrentDirectory()
        ' The working directory is the source of the install. Because it is process-wide, it is
        ' restored in Finally.
        Directory.SetCurrentDirectory(client)
        Try
            ' The form is not in a Using block because Install is expected to close it; the wait
            ' loop below checks for that.
            Dim form As Form1 = Browse(target)
            Using closer As Timer = CloseDialogs()
                form.Button1.PerformClick()
                Assert.Equal("Application copied successfully..", form.Label2.Text)
                Assert.Equal("jar", File.ReadAllText(Path.Combine(target, "lib", "client.jar")))
                ' No nested "installed" folder means the target was skipped while its parent
                ' folder was being copied.
                Assert.False(Directory.Exists(Path.Combine(target, "installed")))
                Dim deadline As Date = Date.Now.AddSeconds(20)
                ' This waits up to 20 seconds, pumping messages every 20 ms so the form can finish
                ' its work and close.
                While Not form.IsDisposed AndAlso Date.Now < deadline
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
            End Using
            Assert.True(form.IsDisposed)
            ' The pause gives the launched script time to write. A single "launched" line proves
            ' oarsstart ran exactly once.
            Threading.Thread.Sleep(1000)
            Assert.Equal({"launched"}, File.ReadAllLines(Path.Combine(client, "marker")))
        Finally
            Directory.SetCurrentDirectory(previous)
        End Try
    End Sub
End Class
