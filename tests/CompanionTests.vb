Imports Sys_Notifier

''' <summary>The tray companion (001_SysNotifier), one test a job, run from the program's folder.</summary>
Public Class CompanionTests
    Implements IDisposable

    ''' <summary>
    ''' One form per test, created in the constructor after RunNot.txt exists and closed in Dispose.
    ''' </summary>
    Private ReadOnly companion As Main
    ''' <summary>
    ''' Dispose deletes every path listed here; tests also add paths the program itself creates,
    ''' such as RunBat.txt, so those are removed too.
    ''' </summary>
    Private ReadOnly made As New List(Of String)

    Public Sub New()
        ' The order matters: RunNot.txt must exist before Main is constructed, and N1_N5 deletes
        ' it to test the opposite case.
        FreshSandbox()
        Make("RunNot.txt")
        companion = New Main()
    End Sub

    ''' <summary>
    ''' Returns the full path of the file it writes in the program folder; the text defaults to
    ''' empty.
    ''' </summary>
    Private Function Make(ByVal name As String, Optional ByVal text As String = "") As String
        Dim file As String = Path.Combine(Folder, name)
        IO.File.WriteAllText(file, text)
        made.Add(file)
        Return file
    End Function

    ''' <summary>
    ''' An enabled tmrLiveTuner serves as the sign that loading has finished; the result of WaitFor
    ''' is not checked here.
    ''' </summary>
    Private Function Shown() As Main
        companion.Show()
        WaitFor(Function() companion.tmrLiveTuner.Enabled)
        Return companion
    End Function

    ''' <summary>
    ''' The form is closed before its files are deleted; the data folders lose only their files, and
    ''' any optimizer a test started is ended.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        companion.Close()
        made.ForEach(AddressOf IO.File.Delete)
        For Each data As String In {"Proc", "proc1", "procgmes", "procche"}
            For Each file As String In Directory.GetFiles(Path.Combine(Folder, data))
                IO.File.Delete(file)
            Next
        Next
        EndProgram("Sys Optimizer.exe")
    End Sub

    <Fact>
    Public Sub N1_GuardEndsAfterItsMessageWhenStartedAlone()
        ' Only the companion's executable files and the System.*.dll libraries are copied, so in
        ' this folder it starts without its siblings.
        Dim alone As String = Path.Combine(Sandbox, "alone")
        Directory.CreateDirectory(alone)
        For Each file As String In Directory.GetFiles(Folder, "SysNotifier.exe*").Concat(Directory.GetFiles(Folder, "System.*.dll"))
            IO.File.Copy(file, Path.Combine(alone, Path.GetFileName(file)), True)
        Next
        Dim started As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(alone, "SysNotifier.exe") & """") With {.UseShellExecute = False})
        ' The xdotool command waits for a window titled exactly "Information" and sends it Return;
        ' the companion must then exit within 10 seconds.
        Dim search As Process = Process.Start(New ProcessStartInfo("xdotool", "search --sync --name ^Information$ key --window %1 Return") With {.UseShellExecute = False})
        Try
            Assert.True(search.WaitForExit(30000))
            Assert.True(started.WaitForExit(10000))
        Finally
            ' The Finally block kills both processes if an assertion fails, so nothing survives
            ' into later tests.
            If Not search.HasExited Then search.Kill()
            If Not started.HasExited Then started.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub N1_N5_StaysUpWhileTheOptimizerRunsAndLeavesItTheWork()
        ' Without RunNot.txt, and with the optimizer launched beside it, the companion must defer
        ' to the optimizer window.
        IO.File.Delete(Path.Combine(Folder, "RunNot.txt"))
        Process.Start(New ProcessStartInfo(Path.Combine(Folder, "Sys Optimizer"), """" & Path.Combine(Folder, "Sys Optimizer.exe") & """") With {.UseShellExecute = False})
        Assert.True(WaitFor(Function() Running("sys optimizer") = 1, 20))
        Shown()
        ' Raise calls the tick handler directly, so the test does not wait for the timer interval.
        Raise(companion, "tmrLiveTuner_Tick")
        Assert.Equal("Please refer to Sys Optimizer Window", companion.RTBMesages.Text)
    End Sub

    <Fact>
    Public Sub N2_WindowAtBottomRightWithRedBrainTabsWhileRedbrainXmlExists()
        Make("redbrain.xml")
        Shown()
        ' The window sits flush right and 40 pixels above the screen bottom; on a 1920x1080 screen
        ' a 300x200 window lands at (1620, 840).
        Assert.Equal(New Drawing.Point(Screen.PrimaryScreen.Bounds.Width - companion.Width, Screen.PrimaryScreen.Bounds.Height - companion.Height - 40), companion.Location)
        Assert.True(companion.bttnRedBrain.Visible And companion.bttnLiveTuner.Visible)
        companion.bttnRedBrain.PerformClick()
        Assert.True(companion.panRedBrain.Visible And Not companion.panLiveTune.Visible)
        companion.bttnLiveTuner.PerformClick()
        Assert.True(companion.panLiveTune.Visible And Not companion.panRedBrain.Visible)
        ' Once redbrain.xml is gone, the next tmrRedBrainEn tick hides the Red Brain tab button.
        IO.File.Delete(Path.Combine(Folder, "redbrain.xml"))
        Raise(companion, "tmrRedBrainEn_Tick")
        Assert.False(companion.bttnRedBrain.Visible)
    End Sub

    <Fact>
    Public Sub N3_ProcessingTimeIsSavedAndRestoredAtTheNextStart()
        ' Medium means a 5000 ms interval; the settings are saved and reloaded so that a second
        ' Main reads the stored choice.
        Shown().MediumToolStripMenuItem.PerformClick()
        Assert.Equal(5000, companion.tmrLiveTuner.Interval)
        Sys_Notifier.My.MySettings.Default.Save()
        Sys_Notifier.My.MySettings.Default.Reload()
        Using nextStart As New Main()
            nextStart.Show()
            Assert.True(WaitFor(Function() nextStart.MediumToolStripMenuItem.Checked))
            Assert.Equal(5000, nextStart.tmrLiveTuner.Interval)
            nextStart.SlowToolStripMenuItem.PerformClick()
            ' Slow is stored as 2 in protime.
            Assert.Equal(2, Sys_Notifier.My.MySettings.Default.protime)
            ' The test ends on Fast and saves it, so later tests start from that setting.
            nextStart.FastToolStripMenuItem.PerformClick()
            Sys_Notifier.My.MySettings.Default.Save()
        End Using
    End Sub

    <Fact>
    Public Sub N4_RunSysOptimizerStartsTheOptimizerBesideIt()
        Shown().RunSysOptimizerToolStripMenuItem.PerformClick()
        Assert.True(WaitFor(Function() ProgramRunning("Sys Optimizer.exe")))
    End Sub

    <Fact>
    Public Sub N5_EndsAndReportsTheProcessesOfTheKillList()
        ' A file named after the process in the Proc folder puts victim.exe on the kill list.
        Make("Proc\victim.exe.xml")
        Shown().bttnClose.PerformClick()
        ' The loop runs twice to show that the report reappears after the window is hidden again;
        ' note the two spaces before "Killed".
        For kill As Integer = 1 To 2
            Dim victim As Process = StartNamed("victim.exe")
            Assert.True(WaitFor(Function() victim.HasExited, 15))
            Assert.True(WaitFor(Function() companion.Visible And companion.RTBMesages.Text.EndsWith(" AT " & victim.Id & " ID  Killed")))
            companion.bttnClose.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub N6_AboutShowsTheAboutDialog()
        ' Answering returns the titles of the dialogs it answered, in order.
        Dim titles As List(Of String) = Answering(DialogResult.OK, Sub() Shown().AboutToolStripMenuItem.PerformClick())
        Assert.Equal({"About"}, titles)
    End Sub

    <Fact>
    Public Sub N7_ScheduledRunStartsTheOptimizerOnceADay()
        ' Waits up to 6 seconds for a second below 55, so the minute written to timetoopt is still
        ' current during the ticks; at 12:30:57 it waits until 12:31:00.
        WaitFor(Function() Date.Now.Second < 55, 6)
        Sys_Notifier.My.MySettings.Default.timetoopt = Date.Now.ToString("HH:mm")
        ' Today's date in timetooptdate marks the run as done, so the initial tick must leave
        ' tmrTimToOpt off; clearing the date lets it start.
        Sys_Notifier.My.MySettings.Default.timetooptdate = My.Computer.Clock.LocalTime.Date.ToString
        Shown()
        Raise(companion, "tmrTimToOptIni_Tick")
        Assert.False(companion.tmrTimToOpt.Enabled)
        Sys_Notifier.My.MySettings.Default.timetooptdate = ""
        Raise(companion, "tmrTimToOptIni_Tick")
        Assert.True(companion.tmrTimToOpt.Enabled)
        ' RunBat.txt is recorded before the program creates it, so Dispose removes it even if
        ' tmrDelBat fails.
        made.Add(Path.Combine(Folder, "RunBat.txt"))
        Raise(companion, "tmrTimToOpt_Tick")
        Assert.True(IO.File.Exists(Path.Combine(Folder, "RunBat.txt")))
        Assert.Equal("Optimization completed on your system", companion.RTBMesages.Text)
        Assert.True(WaitFor(Function() ProgramRunning("Sys Optimizer.exe")))
        ' After the run the stored date is today again, so the scheduled run does not repeat that
        ' day.
        Raise(companion, "tmrTimToOptIni_Tick")
        Assert.False(companion.tmrTimToOpt.Enabled)
        Raise(companion, "tmrDelBat_Tick")
        Assert.False(IO.File.Exists(Path.Combine(Folder, "RunBat.txt")))
        Sys_Notifier.My.MySettings.Default.timetoopt = ""
    End Sub

    <Fact>
    Public Sub N8_HidesAndShowsFadesAndRestores()
        ' bttnClose only hides the window; the tray double-click shows it again, tmrOpac fades it,
        ' and a mouse enter restores full opacity.
        Shown().bttnClose.PerformClick()
        Assert.False(companion.Visible)
        Raise(companion, "SysNoti_MouseDoubleClick")
        Assert.True(companion.Visible)
        Raise(companion, "tmrOpac_Tick")
        Assert.True(companion.Opacity < 1)
        Raise(companion, "Main_MouseEnter")
        Assert.Equal(1.0, companion.Opacity)
    End Sub

    <Fact>
    Public Sub N9_WatchdogStartsForceCloseProtectionOnlyWhenItIsNotRunning()
        ' A recording script stands under the watchdog's name; the one-second sleep gives any
        ' unwanted start time to reach the log before the absence is asserted.
        MakeRecordingScript(Make("ForceCloseProtection.exe"), "")
        Dim watchdog As Process = StartNamed("ForceCloseProtection")
        Shown()
        Raise(companion, "tmrCheckSysNotifier_Tick")
        Threading.Thread.Sleep(1000)
        Assert.DoesNotContain("started ForceCloseProtection.exe", Logged())
        watchdog.Kill()
        watchdog.WaitForExit()
        ' Once the watchdog has exited, the same tick must start it again.
        Raise(companion, "tmrCheckSysNotifier_Tick")
        Assert.True(WaitFor(Function() Logged().Contains("started ForceCloseProtection.exe")))
    End Sub

    <Fact>
    Public Sub N10_RedBrainCleansTheBrowserHistoryWhenTheBrowserCloses()
        Make("redbrain.xml")
        made.Add(Path.Combine(Folder, "redbrainclean.xml"))
        Make("redbrainclean.xml")
        ' The Firefox history file the cleaning must delete.
        Dim history As String = RoamingData("Mozilla", "Firefox", "Profiles", "me.default", "places.sqlite")
        Dim browser As Process = StartNamed("firefox")
        Shown()
        Raise(companion, "tmrRedStg1_Tick")
        Assert.Equal("Firefox Browser is running", companion.RTBRedBrain.Text)
        browser.Kill()
        browser.WaitForExit()
        ' The second stage-1 tick notices the closed browser, and stage 2 then starts the cleaner
        ' because redbrainclean.xml exists.
        Raise(companion, "tmrRedStg1_Tick")
        Raise(companion, "tmrRedStg2_Tick")
        Assert.Equal("Cleaning your history please wait...", companion.RTBRedBrain.Text)
        Assert.True(WaitFor(Function() Not IO.File.Exists(history)))
        ' The process checker reports completion, and the timeout tick returns the panel to idle.
        Raise(companion, "tmrProcessChecker_Tick")
        Assert.Equal("Cleaning completed...", companion.RTBRedBrain.Text)
        Raise(companion, "tmrRedBrainTmOut_Tick")
        Assert.Equal("Message timeout Red Brain is Idle...", companion.RTBRedBrain.Text)
    End Sub

    <Fact>
    Public Sub N10_WithoutRedbrainCleanXmlOffersToRunTheOptimizer()
        Make("redbrain.xml")
        Dim browser As Process = StartNamed("chrome")
        Shown()
        Raise(companion, "tmrRedStg1_Tick")
        browser.Kill()
        browser.WaitForExit()
        Raise(companion, "tmrRedStg1_Tick")
        ' Without redbrainclean.xml, stage 2 offers the clean button instead of cleaning.
        Raise(companion, "tmrRedStg2_Tick")
        Assert.True(companion.bttnCleanRedBrain.Visible)
        companion.bttnCleanRedBrain.PerformClick()
        Assert.True(WaitFor(Function() ProgramRunning("Sys Optimizer.exe")))
    End Sub

    <Fact>
    Public Sub N11_GameBoostClosesTheListedProgramsAndStartsThemAgainAfterTheGame()
        ' gamebooster.xml turns aero handling on, procgmes lists the games and procche lists the
        ' programs to close while a game runs.
        Make("gameboostRed.xml")
        Make("gamebooster.xml", "<data><aero>true</aero></data>")
        Make("procgmes\game.exe.txt")
        Make("procche\victim.exe.txt")
        Make("procche\moved.exe.txt")
        'Enough other game files that the processes seen over all of them pass 10000
        For other As Integer = 1 To 10001 \ Process.GetProcesses().Length + 2
            Make("procgmes\other" & other & ".exe.txt")
        Next
        Dim game As Process = StartNamed("game.exe")
        Dim victim As Process = StartNamed("victim.exe")
        Dim moved As Process = StartNamed("moved.exe")
        Shown()
        ' The boost tick must finish without showing any dialog.
        Assert.Empty(Answering(DialogResult.OK, Sub() Raise(companion, "Timer2_Tick")))
        Assert.True(victim.WaitForExit(5000) And moved.WaitForExit(5000))
        game.Refresh()
        Assert.Equal(ProcessPriorityClass.High, game.PriorityClass)
        ' The proc1 record keeps the full path of the closed program so it can be restarted after
        ' the game.
        Dim record As String = Path.Combine(Folder, "proc1", "victim.exe.xml")
        Assert.Contains(Path.Combine(Sandbox, "victim.exe"), IO.File.ReadAllText(record))
        Assert.True(WaitFor(Function() Logged().Contains("aero off")))
        ' victim.exe is replaced by a recording script so that its restart shows in the log;
        ' moved.exe is deleted, so its record points at a missing file.
        MakeRecordingScript(Path.Combine(Sandbox, "victim.exe"), "")
        IO.File.Delete(Path.Combine(Sandbox, "moved.exe"))
        game.Kill()
        game.WaitForExit()
        Raise(companion, "tmrStopTimer_Tick")
        Assert.True(WaitFor(Function() Logged().Contains("aero on") And Logged().Contains("started victim.exe")))
        ' Every record is removed after the game ends, including the one for the missing file, and
        ' Timer2 watches again.
        Assert.Empty(Directory.GetFiles(Path.Combine(Folder, "proc1")))
        Assert.True(companion.Timer2.Enabled)
    End Sub
End Class
