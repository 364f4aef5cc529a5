Imports Functiod

''' <summary>The library (002_Functiod): the path look-ups, the list fillers and the removals.</summary>
Public Class LibraryTests
    Public Sub New()
        ' Each test gets a new class instance, so every test starts from a fresh sandbox.
        FreshSandbox()
    End Sub

    <Fact>
    Public Sub F1_F2_LookUpsFollowTheSystemDriveAndTheWindowsVersion()
        ' The system drive is expected to resolve to the sandbox's SystemDrive folder.
        Assert.Equal(Path.Combine(Sandbox, "SystemDrive"), SpecialFoldersandDrives.OsInstalledDrive)
        Dim temp As String = Path.Combine(Sandbox, "SystemDrive", "Windows", "Temp")
        ' The folder is removed first so the missing case returns "", and it is then created so
        ' the path comes back.
        If Directory.Exists(temp) Then Directory.Delete(temp, True)
        Assert.Equal("", Cache.GetTempFilesWindows)
        Directory.CreateDirectory(temp)
        Assert.Equal(temp, Cache.GetTempFilesWindows)
        'A 6.x kernel reads as Windows 7 or 8, so the Vista and later layout applies
        Assert.Contains(CStr(CheckOS.CheckUsingVersionNumber()), {"7", "8"})
        'Versions compare as numbers: 6.10 and later rank above 6.2.9200
        If Environment.OSVersion.Version >= New Version(6, 10) Then Assert.Equal("8", CheckOS.CheckUsingVersionNumber())
        ' RoamingData creates the file and returns its path; WindowsRecent is expected to be that
        ' file's folder.
        Dim recent As String = RoamingData("Microsoft", "Windows", "Recent", "letter.lnk")
        Assert.Equal(Path.GetDirectoryName(recent), windowsfolders.WindowsRecent)
    End Sub

    <Fact>
    Public Sub F3_FillersListFilesWithSizesAndCountersAndRemovalsDeleteThem()
        Dim page As String = LocalData("Opera", "Opera", "cache", "g_0001", "page.html")
        Dim video As String = MakeFile(Path.Combine(Path.GetDirectoryName(page), "video.bin"), 2048)
        Dim list As New ListView()
        ' The counters are shared and accumulate, so they are zeroed before the filler runs.
        retrieval.sized = 0
        retrieval.count = 0
        retrieval.Opera.OperaCache(list)
        ' Each row's columns are joined with "|" and the rows sorted, so the listing order does
        ' not matter.
        Dim rows = list.Items.Cast(Of ListViewItem).Select(Function(r) String.Join("|", r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text))).OrderBy(Function(r) r)
        Assert.Equal({page & "|Opera Cache|2 KB", video & "|Opera Cache|2 MB"}, rows)
        ' Sizes are summed in KB: the page's 2 plus the video's 2048 make 2050, and 2048 KB is
        ' shown as 2 MB.
        Assert.Equal(2050.0, retrieval.sized)
        Assert.Equal(2, retrieval.count)
        removal.Opera.OperaCache()
        Assert.False(File.Exists(page) Or File.Exists(video))
    End Sub

    <Fact>
    Public Sub F3_OtherFilesCountApartAndOnlyTheirPatternIsTouched()
        Dim old As String = RoamingData("uTorrent", "client.exe.old")
        Dim settings As String = RoamingData("uTorrent", "settings.dat")
        Dim list As New ListView()
        retrieval.sizedother = 0
        retrieval.countother = 0
        retrieval.SoftwareCac.GetUtrrntOldFls(list)
        ' Only the .old file is listed and counted, in the separate "other" counters; settings.dat
        ' must survive the removal.
        Assert.Equal({old}, list.Items.Cast(Of ListViewItem).Select(Function(r) r.Text))
        Assert.Equal(2.0, retrieval.sizedother)
        Assert.Equal(1, retrieval.countother)
        removal.SoftwareCac.RemUtrrntOldFls()
        Assert.False(File.Exists(old))
        Assert.True(File.Exists(settings))
        ' Without a Safari folder the look-up returns "".
        Assert.Equal("", Cache.GetSafariCache)
    End Sub

    <Fact>
    Public Sub F3_WindowsTempListsItsFoldersAndRemovesThemWhole()
        Dim temp As String = Path.Combine(Sandbox, "SystemDrive", "Windows", "Temp")
        ' The loose file is not listed; only the subfolder is, with its two files summed to 4 KB,
        ' yet the removal also empties the loose file from Temp.
        Dim loose As String = MakeFile(Path.Combine(temp, "setup.log"))
        MakeFile(Path.Combine(temp, "unpacked", "a.dll"))
        MakeFile(Path.Combine(temp, "unpacked", "b.dll"))
        Dim list As New ListView()
        retrieval.GetTempDirWindDir(list)
        Assert.Equal({Path.Combine(temp, "unpacked") & "|Windows Temp Folder|4 KB"}, list.Items.Cast(Of ListViewItem).Select(Function(r) r.Text & "|" & r.SubItems(1).Text & "|" & r.SubItems(2).Text))
        removal.TempFileWinDir()
        Assert.Empty(Directory.GetFileSystemEntries(temp))
    End Sub
End Class
