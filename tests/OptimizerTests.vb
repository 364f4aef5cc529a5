Imports Microsoft.Win32
Imports Sys_Optimizer_v1._0

''' <summary>The optimizer (003_SysOptimizerv10), one test a job, through its main window.</summary>
Public Class OptimizerTests
    Implements IDisposable

    ''' <summary>
    ''' Only this test key is written; Dispose deletes it with throwOnMissing False, so tests that
    ''' never create it pass cleanup.
    ''' </summary>
    Private Const Uninstall As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\SampleProgram"
    ''' <summary>
    ''' The My.Forms default instance; after it is closed, reading it again yields a new form, which
    ''' O1 uses to restart.
    ''' </summary>
    Private ReadOnly window As Main = Sys_Optimizer_v1._0.My.MyProject.Forms.Main
    Private ReadOnly chrome As String
    Private ReadOnly temp As String

    Public Sub New()
        FreshSandbox()
        ' The Chrome cache file and a system temp file are created before Show, so the load and
        ' every scan see them.
        chrome = LocalData("Google", "Chrome", "User Data", "Default", "Cache", "data_1")
        temp = MakeFile(Path.Combine(Path.GetTempPath(), "setup.tmp"))
        window.Show()
        ' A hidden lblLodNot means the window has finished loading.
        Assert.True(WaitFor(Function() Not window.lblLodNot.Visible))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        window.Close()
        Registry.LocalMachine.DeleteSubKeyTree(Uninstall, False)
        ' Restores the settings checkboxes that O8 and O7 change.
        Sys_Optimizer_v1._0.My.MyProject.Forms.Settings.chkChrom.Checked = True
        Sys_Optimizer_v1._0.My.MyProject.Forms.Settings.CheckBox1.Checked = False
    End Sub

    ''' <summary>
    ''' Runs one mode of the progress window, as its menu, button or toolbar item does, giving the
    ''' answer to every dialog on the way; returns the dialogs' titles.
    ''' </summary>
    Private Function Run(ByVal start As Action, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        Return Answering(answer, Sub()
                                     start()
                                     ' The progress window closing within 30 seconds marks the end
                                     ' of the mode.
                                     Assert.True(WaitFor(Function() Not Sys_Optimizer_v1._0.My.MyProject.Forms.Progr.Visible, 30))
                                 End Sub)
    End Function

    Private Function Listed(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(r) r.Text).ToArray()
    End Function

    <Fact>
    Public Sub O1_StartFillsSoftwareProcessesServicesAndTheOsLabel()
        ' The program is registered in both the native and the 32-bit keys, yet it must appear in
        ' exactly one row.
        Using program As RegistryKey = Registry.LocalMachine.CreateSubKey(Uninstall)
            program.SetValue("DisplayName", "Sample Program")
            program.SetValue("DisplayVersion", "1.2")
            program.SetValue("Publisher", "Sample Maker")
        End Using
        Using program As RegistryKey = Registry.LocalMachine.CreateSubKey(Uninstall.Replace("SOFTWARE\", "SOFTWARE\Wow6432Node\"))
            program.SetValue("DisplayName", "Sample Program")
        End Using
        ' Closing and reopening makes the window's load read the new keys.
        window.Close()
        Dim restarted As Main = Sys_Optimizer_v1._0.My.MyProject.Forms.Main
        restarted.Show()
        Assert.True(WaitFor(Function() Not restarted.lblLodNot.Visible))
        Assert.Single(Listed(restarted.ProgramsLvw), "Sample Program")
        Assert.Equal("Software Installed : " & restarted.ProgramsLvw.Items.Count, restarted.lblSoftInst.Text)
        ' The second column of the process list holds process ids.
        Assert.Contains(Process.GetCurrentProcess().Id.ToString, restarted.lstProc.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(1).Text))
        Assert.Equal(Directory.GetFiles("/etc/init.d").Length, restarted.lstServ.Items.Count)
        ' The OS label ends with "(64-bit) ", including the trailing space.
        Assert.EndsWith("(64-bit) ", restarted.lblOsName.Text)
        Registry.LocalMachine.DeleteSubKeyTree(Uninstall.Replace("SOFTWARE\", "SOFTWARE\Wow6432Node\"))
    End Sub

    <Fact>
    Public Sub O2_ScanListsTheFilesOfEverySectionWithCountsAndSizes()
        Dim office As String = MakeFile(RoamingData("Microsoft", "Office", "Recent", "report.doc.lnk"), 2048)
        Assert.Empty(Run(AddressOf window.ScanToolStripMenuItem.PerformClick))
        Assert.Equal({chrome}, Listed(window.lstCleaner))
        Assert.Equal({"Chrome Cache", "2 KB"}, {window.lstCleaner.Items(0).SubItems(1).Text, window.lstCleaner.Items(0).SubItems(2).Text})
        ' The sort key False orders before True, so the .tmp file comes first: temp, then the
        ' Office link.
        Assert.Equal({temp, office}, Listed(window.lstCleanerOtherfls).OrderBy(Function(f) Not f.EndsWith(".tmp")))
        Assert.Equal("Items to be Optimized : 1", window.lblItems.Text)
        Assert.Equal("Items to be Optimized : 2", window.lblscanitemsoth.Text)
        Assert.Equal("Size on Disk : 2 MB", window.lblscansizeoth.Text)
        ' Each Panel1 click toggles the detail list and its label.
        Raise(window, "Panel1_MouseClick")
        Assert.True(window.lstCleaner.Visible)
        Assert.Equal("Hide details", window.lblTogIntFls.Text)
        Raise(window, "Panel1_MouseClick")
        Assert.False(window.lstCleaner.Visible)
    End Sub

    <Fact>
    Public Sub O3_OptimizeDeletesTheListedFilesAndReportsTheCount()
        Assert.Empty(Run(AddressOf window.ToolStripButton3.PerformClick))
        Assert.Empty(Run(AddressOf window.CleanTempFilesToolStripMenuItem.PerformClick))
        Assert.False(File.Exists(chrome) Or File.Exists(temp))
        ' The count is 2: the Chrome cache file plus the temp file.
        Assert.Equal("Optimization completed on you system. Items deleted : 2", window.lblNotice.Text)
        Assert.True(window.lblNotice.Visible)
    End Sub

    <Fact>
    Public Sub O4_CleanItemsCleansEachListAndKillProcessesEndsTheUnwantedOnes()
        Dim updater As Process = StartNamed("AdobeARM")
        Assert.Empty(Run(AddressOf window.ScanToolStripMenuItem.PerformClick))
        Assert.Equal({"AdobeARM"}, Listed(window.lstUnProc))
        Assert.Equal("Unwanted Processes : 1", window.lblUnWanProc.Text)
        ' bttnClean deletes only the first list's files; the temp file stays until the "other"
        ' clean runs.
        Assert.Empty(Run(AddressOf window.bttnClean.PerformClick))
        Assert.False(File.Exists(chrome))
        Assert.True(File.Exists(temp))
        Assert.Empty(Run(Sub() Raise(window, "bttnCleanOther_Click")))
        Assert.False(File.Exists(temp))
        ' The kill button must end the listed updater within 5 seconds.
        Assert.Empty(Run(AddressOf window.bttnKllPro.PerformClick))
        Assert.True(updater.WaitForExit(5000))
    End Sub

    <Fact>
    Public Sub O5_RunningFirefoxIsSkippedOnNoAndClosedOnYes()
        Dim firefox As String = LocalData("Mozilla", "Firefox", "Profiles", "me.default", "cache2", "entries", "A1")
        Dim browser As Process = StartNamed("firefox")
        ' A running Firefox raises the Information question; No skips its cache and leaves the
        ' browser running, and Yes closes it and lists the file.
        Assert.Equal({"Information"}, Run(AddressOf window.ScanToolStripMenuItem.PerformClick, DialogResult.No))
        Assert.DoesNotContain(firefox, Listed(window.lstCleaner))
        Assert.False(browser.HasExited)
        Assert.Equal({"Information"}, Run(AddressOf window.ScanToolStripMenuItem.PerformClick, DialogResult.Yes))
        Assert.True(browser.HasExited)
        Assert.Contains(firefox, Listed(window.lstCleaner))
    End Sub

    <Fact>
    Public Sub O6_RecycleBinIsEmptiedWhenClsrecycleIsOne()
        Dim trashed As String = LocalData("Trash", "files", "old.txt")
        LocalData("Trash", "info", "old.txt.trashinfo")
        ' With the default clsrecycle the trash stays; with "1" both the files and info folders
        ' are emptied.
        Assert.Empty(Run(Sub() Raise(window, "bttnCleanOther_Click")))
        Assert.True(File.Exists(trashed))
        Sys_Optimizer_v1._0.My.MySettings.Default("clsrecycle") = "1"
        Assert.Empty(Run(Sub() Raise(window, "bttnCleanOther_Click")))
        ' The value is reset before the assertions, so a failing assertion does not leave it at
        ' "1".
        Sys_Optimizer_v1._0.My.MySettings.Default("clsrecycle") = "0"
        Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(Sandbox, "XDG_DATA_HOME", "Trash", "files")))
        Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(Sandbox, "XDG_DATA_HOME", "Trash", "info")))
    End Sub

    <Fact>
    Public Sub O7_WinsockResetAsksToRestart()
        Sys_Optimizer_v1._0.My.MyProject.Forms.Settings.CheckBox1.Checked = True
        ' The log length is taken first so only lines written after it are compared; No runs the
        ' reset alone, and Yes adds the restart.
        Dim before As Integer = Logged().Length
        Assert.Equal({"Restart Required"}, Run(Sub() Raise(window, "bttnCleanOther_Click"), DialogResult.No))
        Assert.True(WaitFor(Function() Logged().Substring(before) = "netsh winsock reset" & vbLf))
        Assert.Equal({"Restart Required"}, Run(Sub() Raise(window, "bttnCleanOther_Click"), DialogResult.Yes))
        Assert.True(WaitFor(Function() Logged().EndsWith("netsh winsock reset" & vbLf & "shutdown -r" & vbLf)))
    End Sub

    <Fact>
    Public Sub O8_SettingsDialogLeavesAnUncheckedSectionOutOfTheScan()
        Assert.Equal({"Settings"}, Answering(DialogResult.OK, AddressOf window.SettingsToolStripMenuItem1.PerformClick))
        ' Unchecking Chrome in Settings leaves its cache out of the scan and the file untouched.
        Sys_Optimizer_v1._0.My.MyProject.Forms.Settings.chkChrom.Checked = False
        Assert.Empty(Run(AddressOf window.ScanToolStripMenuItem.PerformClick))
        Assert.Empty(Listed(window.lstCleaner))
        Assert.True(File.Exists(chrome))
    End Sub

    <Fact>
    Public Sub O9_UninstallRunsTheSelectedProgramsUninstallString()
        Dim uninstaller As String = Path.Combine(Sandbox, "uninstall.sh")
        MakeRecordingScript(uninstaller, "")
        Using program As RegistryKey = Registry.LocalMachine.CreateSubKey(Uninstall)
            program.SetValue("DisplayName", "Sample Program")
            program.SetValue("UninstallString", uninstaller)
        End Using
        ' With nothing selected, the uninstall button only shows the Information dialog.
        Assert.Equal({"Information"}, Answering(DialogResult.OK, AddressOf window.ToolStripButton4.PerformClick))
        window.TabControl1.SelectedTab = window.TabPage3
        window.ToolStripButton2.PerformClick()
        window.ProgramsLvw.Items.Cast(Of ListViewItem).First(Function(r) r.Text = "Sample Program").Selected = True
        ' Yes confirms; the recording script logs its start, and the reload still lists the
        ' program because the script leaves its key in place.
        Answering(DialogResult.Yes, AddressOf window.ToolStripButton4.PerformClick)
        Assert.Contains("started uninstall.sh", Logged())
        Assert.Contains("Sample Program", Listed(window.ProgramsLvw))
    End Sub

    <Fact>
    Public Sub O10_EndProcessAndDoubleClickEndTheSelectedProcess()
        ' With nothing selected, the end-process button only shows the Information dialog.
        Assert.Equal({"Information"}, Answering(DialogResult.OK, AddressOf window.ToolStripButton1.PerformClick))
        Dim first As Process = StartNamed("victim.exe")
        Dim second As Process = StartNamed("victim.exe")
        window.TabControl1.SelectedTab = window.TabPage2
        ' The list is refreshed so that both new processes have rows.
        window.btrefresh.PerformClick()
        window.lstProc.Items.Cast(Of ListViewItem).First(Function(r) r.SubItems(1).Text = first.Id.ToString).Selected = True
        window.ToolStripButton1.PerformClick()
        Assert.True(first.HasExited)
        Dim row As ListViewItem = window.lstProc.Items.Cast(Of ListViewItem).First(Function(r) r.SubItems(1).Text = second.Id.ToString)
        row.Selected = True
        Raise(window, "lstProc_DoubleClick")
        Assert.True(second.HasExited)
        ' A double-click ends the selected process and removes its row.
        Assert.False(window.lstProc.Items.Contains(row))
    End Sub

    <Fact>
    Public Sub O11_OpenFilePathOpensTheFolderOfTheSelectedFileOnBothLists()
        Assert.Empty(Run(AddressOf window.ScanToolStripMenuItem.PerformClick))
        For Each list As ListView In {window.lstCleaner, window.lstCleanerOtherfls}
            Dim row As ListViewItem = list.Items(0)
            row.Selected = True
            list.ContextMenuStrip.Show(list, Drawing.Point.Empty)
            ' The first context-menu item opens the folder of the selected file, logged with a
            ' trailing slash.
            list.ContextMenuStrip.Items(0).PerformClick()
            Assert.True(WaitFor(Function() Logged().Contains("opened " & Path.GetDirectoryName(row.Text) & "/" & vbLf)))
        Next
        Assert.True(window.Visible)
    End Sub

    <Fact>
    Public Sub O12_AboutAndTheUpdateCheckReportingANewerVersion()
        Assert.Equal({"About"}, Answering(DialogResult.OK, AddressOf window.ABoutToolStripMenuItem1.PerformClick))
        Dim newest As String = Path.Combine(Sandbox, "newest.txt")
        Sys_Optimizer_v1._0.My.MySettings.Default("UpdateAddress") = newest
        File.WriteAllText(newest, "99.0" & vbLf)
        ' UpdateAddress points at a local file; 99.0 is newer and raises the Update dialog, while
        ' 0.0.1 raises none.
        Assert.Equal({"Update"}, Answering(DialogResult.OK, AddressOf AboutBox.CheckForUpdates))
        File.WriteAllText(newest, "0.0.1")
        Assert.Empty(Answering(DialogResult.OK, AddressOf AboutBox.CheckForUpdates))
        ' Restores the update address for later tests.
        Sys_Optimizer_v1._0.My.MySettings.Default("UpdateAddress") = "version.txt"
    End Sub

    <Fact>
    Public Sub O13_CrashBoxShowsTheErrorTextOfEverySection()
        ' The preset error text must appear after the handler's own label in the crash box; it is
        ' cleared afterwards.
        Analyse.errormessage = vbNewLine & "Error Occurred at : SFri Cac"
        Assert.Equal({"Sys Optimizer - Error"}, Answering(DialogResult.OK, Sub() Raise(window, "lstProc_DoubleClick")))
        Assert.Contains("lstProcDbleClckErrer ()" & vbNewLine & "Error Occurred at : SFri Cac", Sys_Optimizer_v1._0.My.MyProject.Forms.Crash_Box.txtErrors.Text)
        Analyse.errormessage = Nothing
    End Sub

    <Fact>
    Public Sub O14_ProgramsSortByNameAndTheOrderToggles()
        ' Each call toggles the sort order of the programs list.
        window.Sort()
        Dim order As SortOrder = window.ProgramsLvw.Sorting
        window.Sort()
        Assert.NotEqual(order, window.ProgramsLvw.Sorting)
    End Sub

    <Fact>
    Public Sub O14_ContactUsOpensTheVendorPage()
        window.ContactUsToolStripMenuItem.PerformClick()
        ' The vendor page is opened through the same logged "opened" line, and the main window
        ' stays open.
        Assert.True(WaitFor(Function() Logged().Contains("opened http://www.vendor-site.example/contact-us.html" & vbLf)))
        Assert.True(window.Visible)
    End Sub
End Class
