''' <summary>
''' Builds the per-user path of a GameRanger cache folder from the typed user name and the OS
''' choice, sends that folder to the Recycle Bin, ends the running client and starts it again from
''' the folder held in TextBox1. Button1 drives this sequence and reports each step through status
''' labels and a progress bar. Realpath and TextBox1 carry its results to the later handlers. After
''' a successful delete, Button4 toggles a timer that removes the folder again whenever it
''' reappears, and CheckBox2 arms Timer1 to launch the client once more.
''' </summary>
Public Class Form1
    Dim Reset As Integer
    Dim Usernam As String
    Dim Realpath As String
    Dim RealpathGame As String
    Private Sub Form1_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        RealpathGame = "c:\"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The name is saved only when CheckBox1 is ticked, and Form1_Load copies the saved value
        ' back into TextBoxUser.
        If CheckBox1.Checked = True Then
            My.Settings.username = TextBoxUser.Text
        End If
        AxShockwaveFlash1.Movie = "http://www.youtube.com/watch?v=2Bm4jEa4tcc"
        RealpathGame = "c:\"
        ' Resets every status label, the bar and the run hint, so a repeated click starts from the
        ' same empty state.
        Deleting.Text = "Text will show here after the program is started."
        FoundFile.Text = "Text will show here after the program is started."
        Deleted.Text = "Text will show here after the program is started."
        Killing.Text = "Text will show here after the program is started."
        Killed.Text = "Text will show here after the program is started."
        Done.Text = "Text will show here after the program is started."
        Reset = 0
        FinishProgress.Value = Reset
        runit.Text = ""
        ' Picks the profile layout. For user "bob" with win7 ticked, Realpath becomes
        ' C:\Users\bob\AppData\Roaming\GameRanger\GameRanger Prefs\Radcache. Otherwise it falls
        ' under Documents and Settings\bob\Application Data. Run is enabled in both branches, even
        ' if the folder later proves missing.
        If win7.Checked = True Then
            Realpath = "C:\Users\" + TextBoxUser.Text + "\AppData\Roaming\GameRanger\GameRanger Prefs\Radcache"
            RealpathGame = "C:\Users\" + TextBoxUser.Text + "\AppData\Roaming\GameRanger\GameRanger\"
            ' TextBox1 holds the client folder, and Run, Timer1 and the restart below append
            ' "/GameRanger.exe" to it.
            TextBox1.Text = RealpathGame
            Run.Enabled = True
            FinishProgress.Increment(5)
        Else
            Realpath = "C:\Documents and Settings\" + TextBoxUser.Text + "\Application Data\GameRanger\GameRanger Prefs\Radcache"
            RealpathGame = "C:\Documents and Settings\" + TextBoxUser.Text + "\Application Data\GameRanger\GameRanger\"
            TextBox1.Text = RealpathGame
            Run.Enabled = True
            FinishProgress.Increment(5)
        End If
        PathShow.Text = "Full path: " + Realpath
        FinishProgress.Increment(5)
        ' When the cache folder is absent, nothing is deleted and no process is ended.
        If My.Computer.FileSystem.DirectoryExists(Realpath) Then
            FinishProgress.Increment(5)
            FoundFile.Text = "Radcache found. Will delete."
            FinishProgress.Increment(5)
            Deleting.Text = "Deleting... Click on Yes"
            FinishProgress.Increment(5)
            ' The folder goes to the Recycle Bin, so it can be restored. The existence check below
            ' decides success, not this call, which throws when the running client holds a file.
            Try
                My.Computer.FileSystem.DeleteDirectory(Realpath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            Catch ex As Exception
            End Try
            FinishProgress.Increment(5)
            ' A second existence check after the delete. Only this check decides between the error
            ' message and the kill-and-restart path.
            If My.Computer.FileSystem.DirectoryExists(Realpath) Then
                FinishProgress.Increment(5)
                Deleted.Text = "Error. Folder could not be deleted. Try running the program as adminstrator."
                FinishProgress.Increment(5)
            Else
                Deleted.Text = "Succesfully Deleted"
                FinishProgress.Increment(5)
                Killing.Text = "Killing process..."
                FinishProgress.Increment(5)
                ' Shell waits for taskkill to finish, so it cannot end the client started below.
                ' The /f switch forces the client to end.
                Shell("taskkill /f /im ""GameRanger.exe""", AppWinStyle.MinimizedFocus, True)
                FinishProgress.Increment(5)
                Killed.Text = "Process Killed"
                FinishProgress.Increment(5)
                Done.Text = "Try playing game now. Run GameRanger from Run GameRanger button."
                runit.Text = "Run GameRanger ------->"
                Process.Start(TextBox1.Text + "/GameRanger.exe")
                ' Increment clamps at the bar's Maximum, so the +100 fills the bar. Before it the
                ' success path has added 5 ten times, giving 50.
                FinishProgress.Increment(100)
                ' Button4, and with it the deleteagain timer, becomes usable only from here.
                Button4.Enabled = True
                AxShockwaveFlash1.Movie = "http://www.youtube.com/v/rxEZ2sFAkRk&autoplay=1"
                ' Timer1 starts the client a second time once its interval passes, then switches
                ' itself off.
                If CheckBox2.Checked = True Then
                    Timer1.Enabled = True
                End If
            End If
        Else
            FoundFile.Text = "Radcache not found. Error."
            ' Reset is always 0, so the bar is empty again, as at the start of this click.
            FinishProgress.Value = Reset
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://www.youtube.com/devone")
    End Sub

    Private Sub Username_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUser.TextChanged

    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("http://www.youtube.com/devtwo")
    End Sub

    Private Sub AxShockwaveFlash1_Enter(sender As Object, e As EventArgs) Handles AxShockwaveFlash1.Enter

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Without the wait argument, Shell returns at once. This button only ends the client and
        ' starts nothing.
        Shell("taskkill /f /im ""GameRanger.exe""", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub Run_Click(sender As Object, e As EventArgs) Handles Run.Click
        ' Starts whatever folder TextBox1 holds. Before Button1 has run, this is the text TextBox1
        ' was given at design time.
        Process.Start(TextBox1.Text + "/GameRanger.exe")
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Process.Start("http://fixsite.example/stronghold-crusader-waiting-for-host-fix.html")
    End Sub

    Private Sub deleteagain_Tick(sender As Object, e As EventArgs) Handles deleteagain.Tick
        ' Realpath is set, because Button4, which enables this timer, is only enabled after a
        ' successful delete. With an Interval of 1 ms, this checks on nearly every pass of the
        ' message loop. While the running client holds a file, the delete throws and the next tick
        ' tries again.
        If My.Computer.FileSystem.DirectoryExists(Realpath) Then
            Try
                My.Computer.FileSystem.DeleteDirectory(Realpath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Toggles the repeated delete. The caption always names the action the next click will
        ' take.
        If deleteagain.Enabled = False Then
            deleteagain.Enabled = True
            Button4.Text = "Don't Delete RadCache when created"
        Else
            If deleteagain.Enabled = True Then
                deleteagain.Enabled = False
                Button4.Text = "Delete RadCache when created"
            End If
        End If
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        Process.Start("http://www.youtube.com/devtwo")
        Process.Start("http://www.youtube.com/devone")
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Restores the user name saved by Button1 when CheckBox1 was ticked.
        TextBoxUser.Text = My.Settings.username
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Disabling the timer inside its own tick makes it fire once per arming by Button1.
        Process.Start(TextBox1.Text + "/GameRanger.exe")
        Timer1.Enabled = False
    End Sub
End Class
