' Installer window: the user picks a destination folder, then the tool stops any running javaw
' processes with consent, copies the working directory tree into that folder, and hands off to a
' batch file. Form1_Load must run first, setting currentPath as the copy source. Button2_Click
' then sets destinationPath and enables Button1 only for an existing folder. Button1_Click copies
' through CopyDirectory and, on success, starts Timer1. The timer then swaps Form2 for Form4 and,
' after more than 20 ticks, runs oarsstart.bat and closes.
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Diagnostics

Public Class Form1
    ''' <summary>
    ''' currentPath is the copy source captured at load; destinationPath is the chosen target, also
    ''' read by CopyDirectory to skip itself.
    ''' </summary>
    Dim currentPath, destinationPath As String
    ''' <summary>
    ''' timState is set True at load and is applied to Timer1 only after a successful copy; count
    ''' tallies timer ticks.
    ''' </summary>
    Dim timState As Boolean
    Dim count As Integer

    ''' <summary>
    ''' Button1 is disabled at once so a second click cannot start a parallel install.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Button1.Enabled = False

        Dim processes() As Process

        processes = Process.GetProcessesByName("javaw")

        Dim myprocess As Process

        ' The user is asked once per running javaw instance, so three instances mean up to three
        ' prompts; one refusal closes the form and abandons the install.
        For Each myprocess In processes

            If MsgBox("There is an instance that is running. You need to stop it to install. Do you want to stop it ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                myprocess.Kill()
                MsgBox("Application instance stopped. Click on OK to proceed")
            Else
                MsgBox("You will not be able to install the application if you do not stop the instance that is already running")
                Me.Close()
                Exit Sub
            End If
        Next
        ' Form2 stays open through the copy and is closed by the first timer tick.
        Form2.Show()


        ' bQuiet is True, so no overwrite prompt appears; a missing source directory throws and is
        ' not caught here.
        If Not CopyDirectory(currentPath, destinationPath, True) Then
            MsgBox("Some files could not be copied. The application was not installed completely")
            Me.Close()
            Exit Sub
        End If
        Label2.Text = "Application copied successfully.."
        MsgBox("Application copied successfully..Click on OK to finish")
        ' Timer1 only starts on this success path, which begins the hand-off in Timer1_Tick.
        Timer1.Enabled = timState


    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FolderBrowserDialog1.ShowDialog()

        ' destinationPath and the text box take the selection even when it is invalid; only the
        ' Exists check decides whether Button1 becomes enabled.
        Dim path As String = FolderBrowserDialog1.SelectedPath
        destinationPath = path
        TextBox1.Text = path

        If (System.IO.Directory.Exists(path)) Then
            Label1.ForeColor = Color.Black
            Label1.Text = "Note: You have selected " & path & " directory to install the OARS client application" & vbNewLine & " The application will be installed from the directory :" & vbNewLine & currentPath
            Button1.Enabled = True
        Else
            Label1.ForeColor = Color.Red
            Label1.Text = "Note: You have not selected valid directory." & vbNewLine & "Please select a valid directory to install the application"
        End If

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The install source is whatever directory the program was started from.
        currentPath = System.IO.Directory.GetCurrentDirectory()
        timState = True

    End Sub

    ''' <summary>
    ''' Recursively copies the contents of Src into Dest and creates Dest if needed. Throws
    ''' DirectoryNotFoundException when Src is missing. Skips the folder being installed into when it
    ''' lies inside Src. Returns True when all was copied, or False if a file could not be copied or
    ''' the prompt is cancelled.
    ''' </summary>
    Function CopyDirectory(ByVal Src As String, ByVal Dest As String, Optional ByVal bQuiet As Boolean = False) As Boolean
        Dim sFile As String
        Dim aFileList() As String
        Dim bResult As Boolean = True

        If Not System.IO.Directory.Exists(Src) Then
            Throw New System.IO.DirectoryNotFoundException("The directory " & Src & " does not exists")
        End If


        ' Only the top-level call can prompt, because recursive calls pass bQuiet True; Cancel
        ' leaves the function returning the default False.
        If System.IO.Directory.Exists(Dest) AndAlso Not bQuiet Then
            If System.Windows.Forms.MessageBox.Show("directory " & Dest & " already exists." & vbNewLine & "If you continue, any files with the same name will be overwritten", "Continue?", Windows.Forms.MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Question, Windows.Forms.MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                Exit Function
            End If
        End If

        ' Adds a trailing separator so names can be appended, e.g. C:\App becomes C:\App\ and
        ' a.txt is copied to C:\App\a.txt.
        If Dest.Substring(Dest.Length - 1, 1) <> System.IO.Path.DirectorySeparatorChar Then
            Dest &= System.IO.Path.DirectorySeparatorChar
        End If

        If Not System.IO.Directory.Exists(Dest) Then System.IO.Directory.CreateDirectory(Dest)
        ' Entries are files and subfolders mixed, so each is tested with Directory.Exists to
        ' choose recursion or copying.
        aFileList = System.IO.Directory.GetFileSystemEntries(Src)

        For Each sFile In aFileList
            ' The folder installed into is not copied into itself when it lies inside the source.
            If sFile = destinationPath Then Continue For
            If System.IO.Directory.Exists(sFile) Then
                'Recursive call for the subfolder
                If Not CopyDirectory(sFile, Dest & System.IO.Path.GetFileName(sFile), True) Then bResult = False
            Else
                Try
                    ' A file that fails to copy does not stop the loop, but the result is False.
                    System.IO.File.Copy(sFile, Dest & System.IO.Path.GetFileName(sFile), True)
                Catch ex As Exception
                    ' A failure counts only if the source still exists, so a file that vanished
                    ' after listing does not make the result False.
                    If IO.File.Exists(sFile) Then
                        bResult = False
                    End If
                End Try
            End If
        Next
        Return bResult
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Each tick re-shows Form4 and closes Form2; on the 21st tick the timer stops and the batch
    ''' file is launched.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick


        Form4.Show()
        Form2.Close()

        count = count + 1
        If count > 20 Then
            ' The timer is stopped before launching so no further tick repeats the launch.
            Timer1.Enabled = False
            Try
                Process.Start("oarsstart.bat")
                Form4.Close()
                Me.Close()
            Catch ex As Exception
                MsgBox("Couldn't launch oarsstart.bat. File not found")
                Form4.Close()
                Me.Close()
            End Try
        End If

    End Sub
End Class
