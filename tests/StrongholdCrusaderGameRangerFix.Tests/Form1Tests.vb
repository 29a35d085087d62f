' Drives Form1 as a user does: the form is shown, buttons are clicked and messages are pumped
' while its timers run. Each test works in a folder of its own, under a user name of its own, with
' stubs/ on PATH, and removes the folders and client stand-ins that it made.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Eight hex characters of a fresh GUID give each test instance its own user name, such as
    ''' "test" followed by eight characters. Clients and the cleanup in Dispose match processes and
    ''' folders by this name, so tests never touch each other's clients or folders.
    ''' </summary>
    Private ReadOnly user As String = "test" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly workFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), user)
    Private ReadOnly stubs As String
    ''' <summary>
    ''' A field initializer builds the form before the constructor body runs, but the form is only
    ''' shown after the working folder and PATH are set.
    ''' </summary>
    Private ReadOnly form As New Form1()

    Public Sub New()
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the assembly folder one parent at a time until it finds one that holds
        ' stubs; the loop has no other exit. The trailing slash is trimmed because
        ' GetDirectoryName of "/a/b/" gives "/a/b", not "/a".
        Do Until IO.Directory.Exists(IO.Path.Combine(folder, "stubs"))
            folder = IO.Path.GetDirectoryName(folder.TrimEnd("/"c))
        Loop
        stubs = IO.Path.Combine(folder, "stubs")
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' Programs in stubs, such as taskkill and GameRanger.exe, come first on PATH. The
        ' StartsWith check keeps each new test instance from prepending the folder again.
        If Not path.StartsWith(stubs) Then Environment.SetEnvironmentVariable("PATH", stubs & ":" & path)
        IO.Directory.CreateDirectory(workFolder)
        ' MakeRadcache makes a relative path. On Linux its backslashes are ordinary name
        ' characters, so it lands as one folder inside this working folder.
        Environment.CurrentDirectory = workFolder
        ' The form is shown first so its Load handler, which restores the stored name, has run
        ' before the test's own user name overwrites the text box.
        form.Show()
        form.TextBoxUser.Text = user
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' Only the work-folder prefix added by the Windows 7 test is removed; the stubs prefix
        ' stays for later tests.
        Environment.SetEnvironmentVariable("PATH", Environment.GetEnvironmentVariable("PATH").Replace(workFolder & ":", ""))
        ' Files made immutable by Hold can't be unlinked, so the recursive delete below would fail
        ' unless Release runs first.
        Release()
        For Each pid In Clients()
            Process.GetProcessById(pid).Kill()
        Next
        Environment.CurrentDirectory = IO.Path.GetTempPath()
        IO.Directory.Delete(workFolder, True)
        ' InstallClient builds homes at the filesystem root. Each user folder is deleted, and the
        ' home folder itself only when nothing else is left in it.
        For Each home In {"/Users", "/Documents and Settings"}
            If IO.Directory.Exists(home & "/" & user) Then IO.Directory.Delete(home & "/" & user, True)
            If IO.Directory.Exists(home) AndAlso IO.Directory.GetFileSystemEntries(home).Length = 0 Then IO.Directory.Delete(home)
        Next
    End Sub

    ' Lays the user's Radcache folder where the program looks for it: one folder named with the
    ' whole Windows path, in the working folder.
    Private Function MakeRadcache(Optional prefs As String = "C:\Users\{0}\AppData\Roaming") As String
        ' For example, "C:\Users\" plus the user plus "\AppData\Roaming\GameRanger\GameRanger
        ' Prefs\Radcache" becomes a single relative folder name.
        Dim radcache = String.Format(prefs, user) & "\GameRanger\GameRanger Prefs\Radcache"
        IO.Directory.CreateDirectory(radcache)
        Return radcache
    End Function

    ' Puts a file in the folder that cannot be deleted, as the running client holds it on Windows.
    Private Sub Hold(radcache As String)
        IO.File.WriteAllText(radcache & "/held", "")
        ' The immutable flag keeps the file from being removed, so a recursive delete of the
        ' folder fails. WaitForExit makes sure the flag is set before the test goes on.
        Process.Start("chattr", "+i """ & radcache & "/held""").WaitForExit()
    End Sub

    ' Lets go of every file that Hold put in the working folder.
    Private Sub Release()
        ' The -R flag clears the immutable flag under the whole working folder, so no list of held
        ' files is needed, and nothing happens when none were held.
        Process.Start("chattr", "-R -i " & workFolder).WaitForExit()
    End Sub

    ' Installs the client stand-in where Process.Start finds the program's path under Mono.
    Private Sub InstallClient(Optional home As String = "/Users/{0}/AppData/Roaming")
        ' Unlike MakeRadcache, forward slashes make real nested folders under the root, at the
        ' path the form starts the client from.
        Dim folder = String.Format(home, user) & "/GameRanger/GameRanger"
        IO.Directory.CreateDirectory(folder)
        IO.File.Copy(IO.Path.Combine(stubs, "GameRanger.exe"), folder & "/GameRanger.exe")
    End Sub

    ' The client stand-ins running for this test's user.
    Private Function Clients() As List(Of Integer)
        Dim found As New List(Of Integer)
        ' Each numeric entry in /proc is a running process id.
        For Each folder In IO.Directory.GetDirectories("/proc")
            Dim pid As Integer
            Try
                ' The comm file holds the process name plus a newline. The "/user/" match in
                ' cmdline keeps only clients installed for this test's user. A process that exits
                ' between the listing and the read raises IOException and is skipped.
                If Integer.TryParse(IO.Path.GetFileName(folder), pid) AndAlso
                    IO.File.ReadAllText(folder & "/comm") = "GameRanger.exe" & vbLf AndAlso
                    IO.File.ReadAllText(folder & "/cmdline").Contains("/" & user & "/") Then found.Add(pid)
            Catch ex As IO.IOException
            End Try
        Next
        Return found
    End Function

    Private Sub Pump(milliseconds As Integer)
        Dim watch = Stopwatch.StartNew()
        ' Keeps the form's message loop running so its timers fire. The 10 ms sleep keeps the loop
        ' from spinning.
        Do While watch.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Sub StartClient()
        Process.Start("/Users/" & user & "/AppData/Roaming/GameRanger/GameRanger/GameRanger.exe")
        ' Gives the new process time to appear in /proc before tests read Clients.
        Pump(300)
    End Sub

    <Fact>
    Public Sub LoadRestoresStoredUserName()
        Stronghold_Crusader_Game_Ranger_Fix.My.MySettings.Default.username = "stored"
        Using restored As New Form1()
            restored.Show()
            Assert.Equal("stored", restored.TextBoxUser.Text)
        End Using
    End Sub

    <Theory>
    <InlineData(True, 1)>
    <InlineData(False, 0)>
    Public Sub StartOnWindows7DeletesRadcacheAndRestartsClient(startAgain As Boolean, laterStarts As Integer)
        Dim radcache = MakeRadcache()
        InstallClient()
        StartClient()
        Dim running = Clients()
        ' Windows' taskkill takes a moment to start: a slower one on PATH shows whether Start waits.
        IO.File.WriteAllText("taskkill", "#!/bin/sh" & vbLf & "sleep 0.5" & vbLf & "exec " & stubs & "/taskkill ""$@""" & vbLf)
        Process.Start("chmod", "+x taskkill").WaitForExit()
        ' The working folder goes ahead of stubs, so the slower script is the taskkill that runs.
        Environment.SetEnvironmentVariable("PATH", workFolder & ":" & Environment.GetEnvironmentVariable("PATH"))
        form.CheckBox2.Checked = startAgain
        form.Button1.PerformClick()
        Pump(200)
        ' At 200 ms exactly one client must run, and it must not be the original one.
        Dim restarted = Clients()
        Pump(1300)
        Assert.False(IO.Directory.Exists(radcache))
        Assert.Equal("Radcache found. Will delete.", form.FoundFile.Text)
        Assert.Equal("Succesfully Deleted", form.Deleted.Text)
        Assert.Equal("Process Killed", form.Killed.Text)
        Assert.StartsWith("Try playing game now.", form.Done.Text)
        Assert.Equal(100, form.FinishProgress.Value)
        Assert.True(form.Button4.Enabled)
        Assert.Single(restarted)
        Assert.DoesNotContain(running(0), restarted)
        ' With CheckBox2 ticked, 1 + 1 = 2 clients run at the end; unticked, 1 + 0 = 1.
        Assert.Equal(1 + laterStarts, Clients().Count)
    End Sub

    <Fact>
    Public Sub StartReportsRadcacheThatCannotBeDeleted()
        Dim radcache = MakeRadcache()
        Hold(radcache)
        InstallClient()
        StartClient()
        Dim running = Clients()
        form.Button1.PerformClick()
        Pump(300)
        Assert.True(IO.Directory.Exists(radcache))
        Assert.StartsWith("Error. Folder could not be deleted.", form.Deleted.Text)
        ' Progress stops at 40, and the running clients stay the same, so a failed delete kills
        ' and starts nothing.
        Assert.Equal(40, form.FinishProgress.Value)
        Assert.Equal(running, Clients())
    End Sub

    <Fact>
    Public Sub StartOnWindowsXPUsesDocumentsAndSettings()
        Dim radcache = MakeRadcache("C:\Documents and Settings\{0}\Application Data")
        InstallClient("/Documents and Settings/{0}/Application Data")
        ' RadioButton2 selects the Documents and Settings layout that matches the XP paths made
        ' above.
        form.RadioButton2.Checked = True
        form.Button1.PerformClick()
        Pump(1500)
        Assert.Equal("Full path: " & radcache, form.PathShow.Text)
        Assert.Equal("C:\Documents and Settings\" & user & "\Application Data\GameRanger\GameRanger\", form.TextBox1.Text)
        Assert.False(IO.Directory.Exists(radcache))
        Assert.NotEmpty(Clients())
    End Sub

    <Fact>
    Public Sub StartWithoutRadcacheEndsAndStartsNothing()
        InstallClient()
        StartClient()
        Dim running = Clients()
        form.Button1.PerformClick()
        Pump(300)
        Assert.Equal("Radcache not found. Error.", form.FoundFile.Text)
        ' With no Radcache found, progress stays at 0 and no client is killed or started.
        Assert.Equal(0, form.FinishProgress.Value)
        Assert.Equal(running, Clients())
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub StartStoresUserNameOnlyWhenSaveIsTicked(save As Boolean)
        Stronghold_Crusader_Game_Ranger_Fix.My.MySettings.Default.username = "before"
        form.CheckBox1.Checked = save
        form.Button1.PerformClick()
        ' Unticked, the stored name stays "before".
        Assert.Equal(If(save, user, "before"), Stronghold_Crusader_Game_Ranger_Fix.My.MySettings.Default.username)
    End Sub

    <Fact>
    Public Sub StopGameRangerEndsClient()
        InstallClient()
        StartClient()
        Assert.NotEmpty(Clients())
        form.Button2.PerformClick()
        Pump(300)
        Assert.Empty(Clients())
    End Sub

    <Fact>
    Public Sub RunGameRangerStartsClientFromGamePath()
        InstallClient()
        form.Button1.PerformClick()
        ' Button1 fills TextBox1 with the game path; Run then starts exactly one client without
        ' StartClient.
        form.Run.PerformClick()
        Pump(300)
        Assert.Equal("C:\Users\" & user & "\AppData\Roaming\GameRanger\GameRanger\", form.TextBox1.Text)
        Assert.Single(Clients())
    End Sub

    <Fact>
    Public Sub DeleteRadcacheWhenCreatedTogglesWatcher()
        MakeRadcache()
        InstallClient()
        form.CheckBox2.Checked = False
        form.Button1.PerformClick()
        form.Button4.PerformClick()
        Assert.Equal("Don't Delete RadCache when created", form.Button4.Text)
        Dim radcache = MakeRadcache()
        Pump(300)
        Assert.False(IO.Directory.Exists(radcache))
        ' The watcher's delete fails on a held folder. The folder must still vanish after Release
        ' with no new creation, so deletion must be retried.
        Hold(MakeRadcache())
        Pump(300)
        Assert.True(IO.Directory.Exists(radcache))
        Release()
        Pump(300)
        Assert.False(IO.Directory.Exists(radcache))
        form.Button4.PerformClick()
        Assert.Equal("Delete RadCache when created", form.Button4.Text)
        ' With the watcher off, a newly created folder must stay.
        MakeRadcache()
        Pump(300)
        Assert.True(IO.Directory.Exists(radcache))
    End Sub
End Class
