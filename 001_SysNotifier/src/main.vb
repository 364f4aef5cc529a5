' Runs a small corner window and tray icon that watches processes on timers, and only starts when
' a companion optimizer process is running or a RunNot.txt marker exists. When no companion is
' running, the live-tuner timer starts a BackgroundWorker that kills every process named by an
' .xml file in the Proc folder and reports each kill through stLiveTun, which hands the text to
' the UI thread. A game-boost chain runs in order: Timer2 finds a game, records and kills the
' processes listed in procche, Timer1 keeps them closed, and tmrStopTimer restarts them once the
' game exits and hands control back to Timer2. A separate chain (tmrRedStg1, tmrRedStg2,
' tmrRedBrainTmOut, tmrProcessChecker) reacts when watched browser processes close by starting a
' cleaning console or offering to run the optimizer. A fade chain (tmrHide, then tmrOpac) hides
' the window unless the pointer is over it.
Imports System.IO
Imports System.Xml
''' <summary>
''' Apart from gameIndex the timers share no fields; label texts carry their state instead:
''' lblProRun holds the boosted game's caption, lblProc the browser last seen, and lblSwi0 and
''' lblSwi1 hold boost flags.
''' </summary>
Public Class Main
    ''' <summary>
    ''' Index into gameNames in Timer2_Tick, raised by one for each game boost.
    ''' </summary>
    Dim gameIndex As Integer = 0
    ''' <summary>
    ''' Ends the whole application with End unless one companion process name has exactly one
    ''' instance or RunNot.txt exists beside the executable. ProcessRunning returns a count, and
    ''' each test compares it with 1.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ProcessRunning("sys optimizer") = 1 Or ProcessRunning("sys optimizer 1.0") = 1 Or ProcessRunning("black light") = 1 Or ProcessRunning("sys optimizer 2.0") = 1 Or System.IO.File.Exists(Application.StartupPath + "\RunNot.txt") Then

        Else
            MsgBox("You can't run me like this you have to start me from sys optimizer so that i can communicate with it", MsgBoxStyle.Information, "Information")
            End
        End If
        ' The red-brain tab buttons exist only while redbrain.xml is present; tmrRedBrainEn
        ' repeats this test later so the tabs follow the file at run time.
        If System.IO.File.Exists(Application.StartupPath + "\redbrain.xml") Then
            bttnRedBrain.Visible = True
            bttnLiveTuner.Visible = True
        Else
            bttnRedBrain.Visible = False
            bttnLiveTuner.Visible = False
        End If

        ' Docks the form at the bottom right of the primary screen, 40 pixels above the bottom
        ' edge; a 300 by 200 form on a 1920 by 1080 screen lands at (1620, 840).
        Me.Location = New Point(My.Computer.Screen.Bounds.Width - Me.Size.Width, My.Computer.Screen.Bounds.Height - Me.Size.Height - 40)
    End Sub
    ''' <summary>
    ''' Counts processes with this exact name, given without .exe. GetUpperBound(0) of an empty
    ''' array is -1, so no match gives 0, one gives 1 and three give 3. Any exception is reported as
    ''' 0 as well.
    ''' </summary>
    Function ProcessRunning(ByVal ProcessName As String) As Integer
        Try
            Return System.Diagnostics.Process.GetProcessesByName(ProcessName).GetUpperBound(0) + 1
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Raises every process of this name (without ".exe") to high priority.
    ''' </summary>
    Sub setHighPriority(ByVal ProcessName As String)
        For Each proces As Process In Process.GetProcessesByName(ProcessName)
            ' An exception here, such as access denied on another user's process, leaves this loop
            ' and is caught by the Try in Timer2_Tick, which shows it and skips the rest of that
            ' game file's work.
            proces.PriorityClass = ProcessPriorityClass.High
        Next
    End Sub
    ''' <summary>
    ''' Entering the form, or any control whose handler follows the same pattern, stops the fade and
    ''' restores full opacity, so the window does not vanish while the pointer is over it.
    ''' </summary>
    Private Sub Main_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        tmrOpac.Enabled = False
        Me.Opacity = 1.0
    End Sub

    ''' <summary>
    ''' Leaving only stops the fade timer. tmrHide, which each live-tuner tick re-arms while the
    ''' form is visible, starts tmrOpac again later.
    ''' </summary>
    Private Sub Main_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        tmrOpac.Enabled = False
    End Sub

    ''' <summary>
    ''' Maps the saved protime code to the live-tuner interval and checks the matching menu item: 0
    ''' gives 2 s, 1 gives 5 s, 2 gives 10 s, and any other value falls back to the 2 s case. The
    ''' timer is enabled only here, after the form has been shown.
    ''' </summary>
    Private Sub main_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If My.Settings.protime = 0 Then
            tmrLiveTuner.Interval = 2000
            FastToolStripMenuItem.Checked = True
            MediumToolStripMenuItem.Checked = False
            SlowToolStripMenuItem.Checked = False
        ElseIf My.Settings.protime = 1 Then
            tmrLiveTuner.Interval = 5000
            FastToolStripMenuItem.Checked = False
            MediumToolStripMenuItem.Checked = True
            SlowToolStripMenuItem.Checked = False
        ElseIf My.Settings.protime = 2 Then
            tmrLiveTuner.Interval = 10000
            FastToolStripMenuItem.Checked = False
            MediumToolStripMenuItem.Checked = False
            SlowToolStripMenuItem.Checked = True
        Else
            tmrLiveTuner.Interval = 2000
            FastToolStripMenuItem.Checked = True
            MediumToolStripMenuItem.Checked = False
            SlowToolStripMenuItem.Checked = False
        End If
        tmrLiveTuner.Enabled = True
    End Sub

    Private Sub RunSysOptimizerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunSysOptimizerToolStripMenuItem.Click
        If System.IO.File.Exists(Application.StartupPath + "\Sys Optimizer.exe") Then
            System.Diagnostics.Process.Start(Application.StartupPath + "\Sys Optimizer.exe")
        ElseIf System.IO.File.Exists(Application.StartupPath + "\Black light.exe") Then
            System.Diagnostics.Process.Start(Application.StartupPath + "\Black Light.exe")
        ElseIf System.IO.File.Exists(Application.StartupPath + "\Sys Optimizer 1.0.exe") Then
            System.Diagnostics.Process.Start(Application.StartupPath + "\Sys Optimizer 1.0.exe")
        ElseIf System.IO.File.Exists(Application.StartupPath + "\Sys Optimizer 2.0.exe") Then
            System.Diagnostics.Process.Start(Application.StartupPath + "\Sys Optimizer 2.0.exe")
        Else
            MsgBox("Process doesn't exists")
        End If
    End Sub

    ''' <summary>
    ''' While a companion process runs, the window only points to it and Timer2 is held off.
    ''' Otherwise the background scan starts, and Timer2 is enabled when gameboostRed.xml exists and
    ''' lblProRun records no game.
    ''' </summary>
    Private Sub tmrLiveTuner_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLiveTuner.Tick
        If ProcessRunning("sys optimizer") = 1 Or ProcessRunning("black light") = 1 Or ProcessRunning("sys optimizer 1.0") = 1 Or ProcessRunning("sys optimizer 2.0") = 1 Then
            RTBMesages.Text = "Please refer to Sys Optimizer Window"
            SysNoti.Icon = My.Resources.live_tuner_1
            Timer2.Enabled = False
        Else
            RTBMesages.Text = "Computer running normally. No process that use more than normal allocation of system resources detected"
            SysNoti.Icon = My.Resources.live_tuner_1
            ' RunWorkerAsync throws if the worker is still busy, so IsBusy guards it; a scan
            ' slower than the interval just makes later ticks skip, and Timer2 is not re-armed on
            ' those ticks either.
            If bgwrkrLiveTuner.IsBusy <> True Then
                If File.Exists(Application.StartupPath + "\gameboostRed.xml") Then
                    If lblProRun.Text = "" Then
                        Timer2.Enabled = True
                    End If
                End If
                ' Start the asynchronous operation
                bgwrkrLiveTuner.RunWorkerAsync()
            End If
        End If
        ' Each tick re-arms tmrHide while the form is visible, and tmrHide starts the fade; a
        ' hidden form breaks that chain until it is shown again.
        If Me.Visible = True Then
            tmrHide.Enabled = True
        Else
            tmrHide.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Signature used to send stLiveTun back to the UI thread through Invoke.
    ''' </summary>
    Delegate Sub setLiveTun(ByVal text As String)

    ''' <summary>
    ''' Callable from any thread. From the worker it calls itself again through Me.Invoke, which
    ''' blocks until the UI thread has set the text; on the UI thread it sets the text directly.
    ''' </summary>
    Private Sub stLiveTun(ByVal text As String)
        ' InvokeRequired required compares the thread ID of the 
        ' calling thread to the thread ID of the creating thread. 
        ' If these threads are different, it returns true. 
        If Me.RTBMesages.InvokeRequired Then
            Dim d As New setLiveTun(AddressOf stLiveTun)
            Me.Invoke(d, New Object() {text})


        Else
            Me.RTBMesages.Text = text
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Each .xml file in the Proc folder names a process by its file
    ''' name without the extension; Proc\notepad.exe.xml yields notepad.exe, which is compared with
    ''' each WMI Caption, and every match is killed and reported. With no Proc folder the tick does
    ''' nothing.
    ''' </summary>
    Private Sub bgwrkrLiveTuner_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwrkrLiveTuner.DoWork
        If System.IO.Directory.Exists(Application.StartupPath + "\Proc") Then
            Dim fileEntries As String() = System.IO.Directory.GetFiles(Application.StartupPath + "\Proc")

            For Each fileName In fileEntries
                ' GetExtension includes the dot, so only names ending in .xml are used and other
                ' files in the folder are ignored.
                If System.IO.Path.GetExtension(fileName) = ".xml" Then
                    'zero length string is returned if file has no extension 
                    Dim NamefileName As String
                    NamefileName = System.IO.Path.GetFileNameWithoutExtension(fileName)
                    'File name exists without extension.
                    Try
                        ' The full process list is queried again for each .xml file, so n files
                        ' cost n WMI queries per scan.
                        Dim processSearcher As Management.ManagementObjectSearcher = New Management.ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_Process")
                        For Each wmiProcess As Management.ManagementObject In processSearcher.Get
                            ' Three system entries are excluded before matching, so a Proc file
                            ' with one of those names never leads to a kill.
                            If wmiProcess.Item("Caption") <> "wininit.exe" And wmiProcess.Item("Caption") <> "winlogon.exe" And wmiProcess.Item("Caption") <> "System Idle Process" Then
                                ' Case NamefileName is a plain equality test against the caption;
                                ' the empty Case Else leaves every other process alone.
                                Select Case wmiProcess.Item("Caption")
                                    Case NamefileName
                                        Try
                                            Dim description As String = ""
                                            ' Visual Basic treats Nothing as equal to "", so a
                                            ' process without a readable path leaves description
                                            ' empty and only the process ID is reported.
                                            If wmiProcess.Item("ExecutablePath") <> "" Then
                                                If System.IO.File.Exists(wmiProcess.Item("ExecutablePath")) Then
                                                    ' FileDescription comes from the executable's
                                                    ' version resource and may be empty. A path that
                                                    ' exists in WMI but not on disk falls back to the
                                                    ' caption.
                                                    description = FileVersionInfo.GetVersionInfo(wmiProcess.Item("ExecutablePath")).FileDescription
                                                Else
                                                    description = wmiProcess.Item("Caption")
                                                End If
                                            End If
                                            ' ProcessId arrives as Object and is converted
                                            ' late-bound for GetProcessById. If the process has
                                            ' already exited, that call or Kill throws, the inner
                                            ' Catch shows a box for that one process, and the loop
                                            ' goes on.
                                            Dim processId As Object = wmiProcess.Item("ProcessId")
                                            Dim proces As Process = Process.GetProcessById(processId)
                                            proces.Kill()
                                            stLiveTun(description + " AT " & processId & " ID " & " Killed")
                                            ' Form changes run on the UI thread, as in stLiveTun.
                                            Me.Invoke(New MethodInvoker(Sub()
                                                ' After a kill the window is forced visible at full
                                                ' opacity with the live-tuner tab selected, using
                                                ' gray where bttnLiveTuner_Click uses white smoke.
                                                SysNoti.Icon = My.Resources.Notty_Info
                                                panLiveTune.Visible = True
                                                bttnRedBrain.BackColor = Color.Transparent
                                                bttnRedBrain.FlatAppearance.MouseDownBackColor = Color.Transparent
                                                bttnRedBrain.FlatAppearance.MouseOverBackColor = Color.Transparent
                                                bttnRedBrain.FlatAppearance.BorderColor = Color.DarkGray
                                                panRedBrain.Visible = False
                                                bttnLiveTuner.BackColor = Color.Gray
                                                bttnLiveTuner.FlatAppearance.MouseDownBackColor = Color.Gray
                                                bttnLiveTuner.FlatAppearance.MouseOverBackColor = Color.Gray
                                                bttnLiveTuner.FlatAppearance.BorderColor = Color.Gray
                                                Me.Opacity = 1
                                                Me.Show()
                                            End Sub))

                                        Catch ex As System.Exception
                                            MsgBox("Sorry Process Cannot be ended", MsgBoxStyle.Critical, "Prompt")
                                        End Try
                                    Case Else

                                End Select
                            End If
                        Next
                    Catch err As Management.ManagementException
                        ' A WMI failure drops the rest of the process list for this file only; the
                        ' outer loop continues with the next .xml file.
                        MessageBox.Show("An error occurred while querying for WMI data: " + err.Message)
                    End Try
                End If
            Next
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each speed choice applies the new interval at once and stores the same 0, 1 or 2 code in
    ''' protime that main_Shown reads at start.
    ''' </summary>
    Private Sub FastToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FastToolStripMenuItem.Click
        tmrLiveTuner.Interval = 2000
        My.Settings.protime = 0
        FastToolStripMenuItem.Checked = True
        MediumToolStripMenuItem.Checked = False
        SlowToolStripMenuItem.Checked = False
    End Sub

    Private Sub MediumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediumToolStripMenuItem.Click
        tmrLiveTuner.Interval = 5000
        My.Settings.protime = 1
        FastToolStripMenuItem.Checked = False
        MediumToolStripMenuItem.Checked = True
        SlowToolStripMenuItem.Checked = False
    End Sub

    Private Sub SlowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlowToolStripMenuItem.Click
        tmrLiveTuner.Interval = 10000
        My.Settings.protime = 2
        FastToolStripMenuItem.Checked = False
        MediumToolStripMenuItem.Checked = False
        SlowToolStripMenuItem.Checked = True
    End Sub

    ''' <summary>
    ''' Only starts the fade. tmrHide itself stays enabled until tmrOpac reaches zero or a
    ''' live-tuner tick finds the form hidden.
    ''' </summary>
    Private Sub tmrHide_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrHide.Tick
        tmrOpac.Enabled = True
    End Sub

    ''' <summary>
    ''' Fires once per scheduled run. It creates the RunBat.txt marker, starts the optimizer,
    ''' disables itself and arms tmrDelBat to remove the marker. Copying timetoopt into
    ''' lblTimToOptini marks the run as done, and tmrTimToOptIni_Tick checks this so it does not
    ''' enable this timer again.
    ''' </summary>
    Private Sub tmrTimToOpt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTimToOpt.Tick
        SysNoti.Icon = My.Resources.Notty_Info
        ' Close releases the stream File.Create returns, so tmrDelBat can delete the file later.
        File.Create(Application.StartupPath + "\RunBat.txt").Close()
        System.Diagnostics.Process.Start(Application.StartupPath + "\Sys Optimizer.exe")
        RTBMesages.Text = "Optimization completed on your system"
        Me.Show()
        tmrTimToOpt.Enabled = False
        tmrDelBat.Enabled = True
        lblTimToOptini.Text = My.Settings.timetoopt
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Builds the current time as zero-padded hours and minutes, so 9:05 becomes "09:05", and
    ''' compares it with the saved timetoopt text; Label2 shows it spaced as "09 : 05". The run is
    ''' armed only while lblTimToOptini differs from timetoopt and timetooptdate is not today's date
    ''' string.
    ''' </summary>
    Private Sub tmrTimToOptIni_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTimToOptIni.Tick
        ' Declared without a type, both are Object and hold either a padded String or the Integer
        ' itself; the & joins give the same text either way.
        Dim minute, hour
        If My.Computer.Clock.LocalTime.Minute < 10 Then
            minute = "0" & My.Computer.Clock.LocalTime.Minute
        Else
            minute = My.Computer.Clock.LocalTime.Minute
        End If
        If My.Computer.Clock.LocalTime.Hour < 10 Then
            hour = "0" & My.Computer.Clock.LocalTime.Hour
        Else
            hour = My.Computer.Clock.LocalTime.Hour
        End If

        If lblTimToOptini.Text <> My.Settings.timetoopt Then
            ' timetooptdate is compared with Date.ToString in the current culture, so a value
            ' stored in another format never equals today's date.
            If My.Settings.timetooptdate <> My.Computer.Clock.LocalTime.Date.ToString Then
                If My.Settings.timetoopt = hour & ":" & minute Then
                    tmrTimToOpt.Enabled = True
                End If
            End If
        End If


        Label2.Text = hour & " : " & minute
    End Sub

    ''' <summary>
    ''' Removes the RunBat.txt marker one interval after the optimizer was started. File.Delete does
    ''' not throw for a missing file, so a marker already gone also ends the timer; on an exception
    ''' the timer stays on and retries.
    ''' </summary>
    Private Sub tmrDelBat_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDelBat.Tick
        Try
            System.IO.File.Delete(Application.StartupPath + "\RunBat.txt")
            tmrDelBat.Enabled = False
        Catch ex As Exception
            MsgBox("ss" + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking the tray icon toggles the form. Opacity set to 100 is held at the property's
    ''' 1.0 maximum, so the form shows fully opaque.
    ''' </summary>
    Private Sub SysNoti_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SysNoti.MouseDoubleClick
        If Me.Visible = True Then
            Me.Visible = False
        Else
            Me.Opacity = 100
            Me.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Close only hides the form; every timer keeps running.
    ''' </summary>
    Private Sub bttnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnClose.Click
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Keeps a ForceCloseProtection process alive. With one or more instances it does nothing, with
    ''' none it starts the executable beside this one, and if that file is missing the timer turns
    ''' itself off for good.
    ''' </summary>
    Private Sub tmrCheckSysNotifier_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCheckSysNotifier.Tick
        If ProcessRunning("ForceCloseProtection") = 1 Then

        Else
            If ProcessRunning("ForceCloseProtection") > 1 Then

            Else
                If System.IO.File.Exists(Application.StartupPath + "\ForceCloseProtection.exe") Then
                    System.Diagnostics.Process.Start(Application.StartupPath + "\ForceCloseProtection.exe")
                Else
                    tmrCheckSysNotifier.Enabled = False

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lowers opacity by one hundredth per tick, so 1.0 becomes 0.99 and then 0.98, and a full fade
    ''' takes about 100 ticks. When Opacity reads 0 the form is hidden and both fade timers stop;
    ''' any mouse-enter handler cancels the fade partway.
    ''' </summary>
    Private Sub tmrOpac_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrOpac.Tick
        If Me.Opacity = 0 Then
            Me.Visible = False
            tmrHide.Enabled = False
            tmrOpac.Enabled = False
        Else
            Me.Opacity = ((Me.Opacity * 100) - 1) / 100
        End If
    End Sub

    ''' <summary>
    ''' Selects the red-brain panel. The chosen tab button turns white smoke with black text and the
    ''' other becomes transparent with white text; bttnLiveTuner_Click is the mirror image.
    ''' </summary>
    Private Sub bttnRedBrain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRedBrain.Click
        panLiveTune.Visible = False
        bttnRedBrain.BackColor = Color.WhiteSmoke
        bttnRedBrain.FlatAppearance.MouseDownBackColor = Color.WhiteSmoke
        bttnRedBrain.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        bttnRedBrain.FlatAppearance.BorderColor = Color.WhiteSmoke
        bttnRedBrain.ForeColor = Color.Black
        panRedBrain.Visible = True
        bttnLiveTuner.BackColor = Color.Transparent
        bttnLiveTuner.FlatAppearance.MouseDownBackColor = Color.Transparent
        bttnLiveTuner.FlatAppearance.MouseOverBackColor = Color.Transparent
        bttnLiveTuner.FlatAppearance.BorderColor = Color.DarkGray
        bttnLiveTuner.ForeColor = Color.White
    End Sub

    Private Sub bttnLiveTuner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnLiveTuner.Click
        panLiveTune.Visible = True
        bttnRedBrain.BackColor = Color.Transparent
        bttnRedBrain.FlatAppearance.MouseDownBackColor = Color.Transparent
        bttnRedBrain.FlatAppearance.MouseOverBackColor = Color.Transparent
        bttnRedBrain.FlatAppearance.BorderColor = Color.DarkGray
        bttnRedBrain.ForeColor = Color.White
        panRedBrain.Visible = False
        bttnLiveTuner.BackColor = Color.WhiteSmoke
        bttnLiveTuner.FlatAppearance.MouseDownBackColor = Color.WhiteSmoke
        bttnLiveTuner.FlatAppearance.MouseOverBackColor = Color.WhiteSmoke
        bttnLiveTuner.FlatAppearance.BorderColor = Color.WhiteSmoke
        bttnLiveTuner.ForeColor = Color.Black
    End Sub

    Private Sub Panel16_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel16.MouseEnter
        tmrOpac.Enabled = False
        Me.Opacity = 1.0
    End Sub

    Private Sub Panel16_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel16.MouseLeave

    End Sub

    Private Sub Panel16_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel16.Paint

    End Sub

    Private Sub bttnRedBrain_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnRedBrain.MouseEnter
        tmrOpac.Enabled = False
        Me.Opacity = 1.0
    End Sub

    Private Sub bttnRedBrain_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnRedBrain.MouseLeave

    End Sub

    Private Sub bttnLiveTuner_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnLiveTuner.MouseEnter
        tmrOpac.Enabled = False
        Me.Opacity = 1.0
    End Sub

    Private Sub bttnLiveTuner_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnLiveTuner.MouseLeave

    End Sub

    Private Sub panLiveTune_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles panLiveTune.MouseEnter
        tmrOpac.Enabled = False
        Me.Opacity = 1.0
    End Sub

    Private Sub panLiveTune_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panLiveTune.MouseLeave

    End Sub

    Private Sub panRedBrain_MouseEnter(sender As System.Object, e As System.EventArgs) Handles panRedBrain.MouseEnter
        tmrOpac.Enabled = False
        Me.Opacity = 1.0
    End Sub

    Private Sub panRedBrain_MouseLeave(sender As System.Object, e As System.EventArgs) Handles panRedBrain.MouseLeave
    End Sub

    ''' <summary>
    ''' Records in lblProc which of two browser processes is running, testing the first name before
    ''' the second, and arms tmrRedStg2. With neither running lblProc is cleared, which is the
    ''' condition tmrRedStg2 waits for.
    ''' </summary>
    Private Sub tmrRedStg1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRedStg1.Tick
        If ProcessRunning("firefox") >= 1 Then
            lblProc.Text = "firefox"
            RTBRedBrain.Text = "Firefox Browser is running"
            tmrRedStg2.Enabled = True

        ElseIf ProcessRunning("chrome") >= 1 Then
            lblProc.Text = "chrome"
            RTBRedBrain.Text = "Chrome Browser is running"
            tmrRedStg2.Enabled = True
        Else
            lblProc.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Acts only once lblProc is empty, meaning tmrRedStg1 has seen every watched browser close.
    ''' With redbrainclean.xml present it starts the cleaning console and arms tmrProcessChecker;
    ''' without it, it shows bttnCleanRedBrain and a prompt. Both paths bring the red-brain tab
    ''' forward and arm the timeout.
    ''' </summary>
    Private Sub tmrRedStg2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRedStg2.Tick
        If lblProc.Text <> "firefox" And lblProc.Text <> "chrome" Then
            If System.IO.File.Exists(Application.StartupPath + "\redbrainclean.xml") Then
                ' Only a count of exactly 1 skips the start; zero instances, or two or more, lead
                ' to a new start.
                If ProcessRunning("sysoptimiconsole") = 1 Then
                    RTBRedBrain.Text = "Cleaning your history please wait..."
                Else
                    RTBRedBrain.Text = "Cleaning your history please wait..."
                    System.Diagnostics.Process.Start(Application.StartupPath + "\sysoptimiconsole.exe")
                End If
                lblProc.Text = ""
                tmrRedStg2.Enabled = False
                bttnCleanRedBrain.Visible = False
                Me.Opacity = 1.0
                Me.Visible = True
                panLiveTune.Visible = False
                ' This RGB blue marks a tab brought forward by a timer, unlike the white smoke
                ' used by a click.
                bttnRedBrain.BackColor = Color.FromArgb(106, 174, 249)
                bttnRedBrain.FlatAppearance.MouseDownBackColor = Color.FromArgb(106, 174, 249)
                bttnRedBrain.FlatAppearance.MouseOverBackColor = Color.FromArgb(106, 174, 249)
                bttnRedBrain.FlatAppearance.BorderColor = Color.FromArgb(106, 174, 249)
                panRedBrain.Visible = True
                bttnLiveTuner.BackColor = Color.Transparent
                bttnLiveTuner.FlatAppearance.MouseDownBackColor = Color.Transparent
                bttnLiveTuner.FlatAppearance.MouseOverBackColor = Color.Transparent
                bttnLiveTuner.FlatAppearance.BorderColor = Color.DarkGray
                ' tmrRedStg1 stays on, so the next browser session starts the cycle again.
                tmrRedStg1.Enabled = True
                tmrRedBrainTmOut.Enabled = True
                tmrProcessChecker.Enabled = True
            Else
                lblProc.Text = ""
                tmrRedStg2.Enabled = False
                bttnCleanRedBrain.Visible = True
                Me.Opacity = 1.0
                Me.Visible = True
                panLiveTune.Visible = False
                bttnRedBrain.BackColor = Color.FromArgb(106, 174, 249)
                bttnRedBrain.FlatAppearance.MouseDownBackColor = Color.FromArgb(106, 174, 249)
                bttnRedBrain.FlatAppearance.MouseOverBackColor = Color.FromArgb(106, 174, 249)
                bttnRedBrain.FlatAppearance.BorderColor = Color.FromArgb(106, 174, 249)
                panRedBrain.Visible = True
                bttnLiveTuner.BackColor = Color.Transparent
                bttnLiveTuner.FlatAppearance.MouseDownBackColor = Color.Transparent
                bttnLiveTuner.FlatAppearance.MouseOverBackColor = Color.Transparent
                bttnLiveTuner.FlatAppearance.BorderColor = Color.DarkGray
                RTBRedBrain.Text = "All Browsers running on your computer has stopped working would you like me to run the Sys Optimizer now. If you want to run Sys Optimizer click the button below"
                tmrRedStg1.Enabled = True
                tmrRedBrainTmOut.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts the first companion executable that exists and has no running instance, testing four
    ''' names in order; if each is missing or already running, nothing happens. And evaluates both
    ''' operands, so ProcessRunning runs even when the file test fails.
    ''' </summary>
    Private Sub bttnCleanRedBrain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCleanRedBrain.Click
        If System.IO.File.Exists(Application.StartupPath + "\Sys Optimizer.exe") And ProcessRunning("sys optimizer") < 1 Then
            System.Diagnostics.Process.Start(Application.StartupPath + "\Sys Optimizer.exe")
        ElseIf System.IO.File.Exists(Application.StartupPath + "\Black light.exe") And ProcessRunning("Black light") < 1 Then
            System.Diagnostics.Process.Start(Application.StartupPath + "\Black Light.exe")
        ElseIf System.IO.File.Exists(Application.StartupPath + "\Sys Optimizer 1.0.exe") And ProcessRunning("sys optimizer 1.0") < 1 Then
            System.Diagnostics.Process.Start(Application.StartupPath + "\Sys Optimizer 1.0.exe")
        ElseIf System.IO.File.Exists(Application.StartupPath + "\Sys Optimizer 2.0.exe") And ProcessRunning("sys optimizer 2.0") < 1 Then
            System.Diagnostics.Process.Start(Application.StartupPath + "\Sys Optimizer 2.0.exe")
        Else

        End If
    End Sub

    ''' <summary>
    ''' Ends a red-brain prompt after one interval: it shows the idle text, hides the clean button
    ''' and stops itself and tmrRedStg2, while tmrRedStg1 keeps polling.
    ''' </summary>
    Private Sub tmrRedBrainTmOut_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRedBrainTmOut.Tick
        RTBRedBrain.Text = "Message timeout Red Brain is Idle..."
        Me.Opacity = 1.0
        Me.Visible = True
        bttnRedBrain.BackColor = Color.FromArgb(106, 174, 249)
        bttnRedBrain.FlatAppearance.MouseDownBackColor = Color.FromArgb(106, 174, 249)
        bttnRedBrain.FlatAppearance.MouseOverBackColor = Color.FromArgb(106, 174, 249)
        bttnRedBrain.FlatAppearance.BorderColor = Color.FromArgb(106, 174, 249)
        panRedBrain.Visible = True
        bttnLiveTuner.BackColor = Color.Transparent
        bttnLiveTuner.FlatAppearance.MouseDownBackColor = Color.Transparent
        bttnLiveTuner.FlatAppearance.MouseOverBackColor = Color.Transparent
        bttnLiveTuner.FlatAppearance.BorderColor = Color.DarkGray
        bttnCleanRedBrain.Visible = False
        tmrRedBrainTmOut.Enabled = False
        tmrRedStg2.Enabled = False
    End Sub

    ''' <summary>
    ''' Follows redbrain.xml at run time. With the file present it shows both tabs and starts
    ''' browser polling; without it, it stops tmrRedStg1, tmrRedStg2 and tmrRedBrainTmOut and
    ''' returns the form to the live-tuner tab.
    ''' </summary>
    Private Sub tmrRedBrainEn_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRedBrainEn.Tick
        If System.IO.File.Exists(Application.StartupPath + "\redbrain.xml") Then
            bttnRedBrain.Visible = True
            bttnLiveTuner.Visible = True
            tmrRedStg1.Enabled = True
        Else
            bttnRedBrain.Visible = False
            bttnLiveTuner.Visible = False
            tmrRedStg1.Enabled = False
            tmrRedStg2.Enabled = False
            tmrRedBrainTmOut.Enabled = False
            panLiveTune.Visible = True
            bttnRedBrain.BackColor = Color.Transparent
            bttnRedBrain.FlatAppearance.MouseDownBackColor = Color.Transparent
            bttnRedBrain.FlatAppearance.MouseOverBackColor = Color.Transparent
            bttnRedBrain.FlatAppearance.BorderColor = Color.DarkGray
            panRedBrain.Visible = False
            bttnLiveTuner.BackColor = Color.FromArgb(106, 174, 249)
            bttnLiveTuner.FlatAppearance.MouseDownBackColor = Color.FromArgb(106, 174, 249)
            bttnLiveTuner.FlatAppearance.MouseOverBackColor = Color.FromArgb(106, 174, 249)
            bttnLiveTuner.FlatAppearance.BorderColor = Color.FromArgb(106, 174, 249)
        End If
    End Sub

    ''' <summary>
    ''' Runs while a boosted game is active. Every file in proc1 names a process by its file name
    ''' without the extension, and each matching process is killed again, so processes recorded by
    ''' Timer2_Tick stay closed if they restart. Unlike the Proc scan, no extension filter is
    ''' applied.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim fileEntries As String() = System.IO.Directory.GetFiles(Application.StartupPath + "\proc1")
        For Each fileName In fileEntries
            Dim NamefileName As String
            NamefileName = System.IO.Path.GetFileNameWithoutExtension(fileName)
            'File name exists without extension.
            Dim processSearcher As Management.ManagementObjectSearcher = New Management.ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_Process")
            For Each wmiProcess As Management.ManagementObject In processSearcher.Get
                If wmiProcess.Item("Caption") <> "wininit.exe" And wmiProcess.Item("Caption") <> "winlogon.exe" And wmiProcess.Item("Caption") <> "System Idle Process" Then
                    Select Case wmiProcess.Item("Caption")
                        Case NamefileName
                            Dim pro As Process = Process.GetProcessById(wmiProcess.Item("ProcessId"))
                            pro.Kill()
                    End Select
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Looks for a running game: each file in procgmes names one, so procgmes\game.exe.xml gives
    ''' game.exe, compared with each WMI caption. On a match the game gets high priority, and each
    ''' process named in procche has its path saved to proc1 and is killed. Timer1 then starts,
    ''' Timer2 stops itself, the stop batch runs if gamebooster.xml asks for it, and tmrStopTimer
    ''' starts watching for the game to exit.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim processIndex As Integer = 0
        ''Main Processes Closer
        ''opengameprocess

        lblProRun.Text = ""
        ' lblProRun was cleared just above, so a tick with no match leaves it empty, which
        ' tmrLiveTuner_Tick and tmrRedGameBoost_Tick read as no game running.
        Dim fileEntries As String() = System.IO.Directory.GetFiles(Application.StartupPath + "\procgmes")
        For Each fileName In fileEntries
            ' The process index restarts for each file; captions holds 10001 entries.
            processIndex = 0
            Dim NamefileName As String
            NamefileName = System.IO.Path.GetFileNameWithoutExtension(fileName)
            'File name exists without extension.
            Try
                Dim gameNames(10000) As String
                ' Only slot gameIndex of this freshly created array is filled and then read, so
                ' the comparison below is against this file's NamefileName.
                gameNames(gameIndex) = NamefileName
                Dim processSearcher As Management.ManagementObjectSearcher = New Management.ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_Process")
                For Each wmiProcess As Management.ManagementObject In processSearcher.Get
                    If wmiProcess.Item("Caption") <> "wininit.exe" And wmiProcess.Item("Caption") <> "winlogon.exe" And wmiProcess.Item("Caption") <> "System Idle Process" Then
                        Dim captions(10000) As Object
                        captions(processIndex) = wmiProcess.Item("Caption")
                        If captions(processIndex) = gameNames(gameIndex) Then
                            lblProRun.Text = captions(processIndex)
                            Dim gameName As String = lblProRun.Text
                            ' Stripping .exe gives the form GetProcessesByName expects, so
                            ' game.exe becomes game.
                            gameName = gameName.Replace(".exe", "")
                            setHighPriority(gameName)
                            stLiveTun("Game executable is running closing all other process, services and aero")
                            ' lblSwi0 and lblSwi1 read 1 and 0 while a game is boosted and 0 and 1
                            ' after tmrStopTimer restores things; lblSwi1 being "0" is what
                            ' enables Timer1 below.
                            lblSwi0.Text = 1
                            lblSwi1.Text = 0

                            ' For every running process, all procche files are listed again and
                            ' compared by name without extension, so helper.exe.txt matches the
                            ' caption helper.exe.
                            Dim closeSearcher As Management.ManagementObjectSearcher = New Management.ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_Process")
                            For Each process1 As Management.ManagementObject In closeSearcher.Get

                                Dim closeFiles As String() = System.IO.Directory.GetFiles(Application.StartupPath + "\procche")
                                For Each closeFile In closeFiles
                                    If process1.Item("Caption") = System.IO.Path.GetFileNameWithoutExtension(closeFile) Then
                                        Dim pro As Process = Process.GetProcessById(process1.Item("ProcessId"))
                                        ''Writer
                                        Dim writer As XmlWriter
                                        ' The record is named after the caption, for example
                                        ' proc1\helper.exe.xml, and holds one data element with an
                                        ' exepath child. Two processes with the same caption write
                                        ' the same file, so only one path is kept for them.
                                        writer = XmlWriter.Create(Application.StartupPath + "\proc1\" & process1.Item("Caption") & ".xml")

                                        With writer
                                            ' Write XML data.
                                            .WriteStartDocument()
                                            .WriteStartElement("data")
                                            .WriteStartElement("exepath")
                                            ' If ExecutablePath is Nothing, WriteString writes
                                            ' empty text, giving an empty exepath that
                                            ' tmrStopTimer later passes over.
                                            .WriteString(process1.Item("ExecutablePath"))
                                            .WriteEndElement()
                                            .WriteEndElement()
                                            .WriteEndDocument()
                                            .Close()
                                        End With
                                        writer = Nothing
                                        ' The record is written before Kill, so the path is kept
                                        ' even if the kill throws.
                                        pro.Kill()
                                    End If
                                Next
                            Next
                            gameIndex += 1
                            If lblSwi1.Text = "0" Then
                                Timer1.Enabled = True
                            End If
                            Timer2.Enabled = False

                            ''Aero OFF CHECKING
                            Dim material As String = ""
                            ' material ends as the inner XML of the last aero element read, and
                            ' only the exact text "true" runs the stop batch; a missing file or
                            ' element leaves it empty.
                            If System.IO.File.Exists(Application.StartupPath + "\gamebooster.xml") Then
                                Dim reader As XmlReader = New XmlTextReader(Application.StartupPath + "\gamebooster.xml")
                                While (reader.Read())

                                    Select Case reader.NodeType
                                        Case XmlNodeType.Element
                                            If reader.Name = "aero" Then

                                                material = reader.ReadInnerXml

                                            End If
                                    End Select
                                End While
                                reader.Close()
                            End If
                            If material = "true" Then
                                System.Diagnostics.Process.Start(Application.StartupPath + "\stop aero.bat")
                            End If

                            ' From here tmrStopTimer owns the boost and re-enables Timer2 once the
                            ' game is gone.
                            tmrStopTimer.Enabled = True
                        End If
                    End If
                    processIndex += 1
                Next
            Catch ex As System.Exception
                ' An error while handling one game file is shown, and the loop moves on to the
                ' next file.
                MsgBox(ex.ToString)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Waits for the boosted game to exit. lblProRun holds its caption, and dropping the last four
    ''' characters turns game.exe into game for ProcessRunning, so the caption must end in a
    ''' four-character extension. When no instance remains, the start batch runs if configured, and
    ''' Timer1 stops before each proc1 record is restarted and deleted; control then passes back to
    ''' Timer2.
    ''' </summary>
    Private Sub tmrStopTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStopTimer.Tick
        If lblProRun.Text <> "" Then
            If ProcessRunning(lblProRun.Text.Remove(lblProRun.Text.Length - 4, 4)) = 0 Then
                stLiveTun("Game executable is not running starting process, services and aero")
                Me.Opacity = 1.0
                Me.Visible = True
                ''Aero ON CHECKING
                Dim material As String = ""
                If System.IO.File.Exists(Application.StartupPath + "\gamebooster.xml") Then
                    Dim reader As XmlReader = New XmlTextReader(Application.StartupPath + "\gamebooster.xml")
                    While (reader.Read())

                        Select Case reader.NodeType
                            Case XmlNodeType.Element
                                If reader.Name = "aero" Then

                                    material = reader.ReadInnerXml

                                End If
                        End Select
                    End While
                    reader.Close()
                End If
                If material = "true" Then
                    System.Diagnostics.Process.Start(Application.StartupPath + "\start aero.bat")
                End If
                lblSwi0.Text = 0
                ' Timer1 is stopped before the saved executables start again; otherwise its next
                ' tick would kill them from the same proc1 records.
                Timer1.Enabled = False
                lblSwi1.Text = 1
                Dim fileEntries As String() = System.IO.Directory.GetFiles(Application.StartupPath + "\proc1")
                For Each fileName In fileEntries


                    '''''reader
                    Dim readers As XmlReader = New XmlTextReader(fileName)
                    While (readers.Read())

                        Select Case readers.NodeType
                            Case XmlNodeType.Element
                                If readers.Name = "exepath" Then

                                    ' Each saved exepath that still exists is started again, and
                                    ' every record is deleted, so proc1 is empty before the next
                                    ' boost begins. An empty or moved path is passed over.
                                    Dim exepath As String = readers.ReadInnerXml
                                    If System.IO.File.Exists(exepath) Then System.Diagnostics.Process.Start(exepath)

                                End If
                        End Select
                    End While
                    readers.Close()
                    System.IO.File.Delete(fileName)
                Next
                ' Timer2 is enabled directly here, without the gameboostRed.xml test that
                ' tmrRedGameBoost_Tick and the live-tuner tick apply.
                Timer2.Enabled = True
                tmrStopTimer.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ties Timer2 to gameboostRed.xml: with the file present, scanning resumes only when no game
    ''' is recorded, and without it scanning stops. tmrStopTimer is not touched, so a boost already
    ''' under way still finishes and restores its processes.
    ''' </summary>
    Private Sub tmrRedGameBoost_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRedGameBoost.Tick
        If System.IO.File.Exists(Application.StartupPath + "\gameboostRed.xml") Then
            If lblProRun.Text = "" Then
                Timer2.Enabled = True
            End If
        Else
            Timer2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reports completion once no sysoptimiconsole process remains, then stops itself; tmrRedStg2
    ''' arms it after starting the console.
    ''' </summary>
    Private Sub tmrProcessChecker_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrProcessChecker.Tick
        If ProcessRunning("sysoptimiconsole") < 1 Then
            RTBRedBrain.Text = "Cleaning completed..."
            tmrProcessChecker.Enabled = False
        End If
    End Sub
End Class
