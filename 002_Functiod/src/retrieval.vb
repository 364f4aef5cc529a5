''' <summary>
''' The list fillers of the scan. Each adds one row per file found (File Name, Type, Size) to the
''' ListView it is given and adds the file's size in KB to sized (browser list) or sizedother
''' (other-files list); count and countother count those rows.
''' </summary>
Public Class retrieval
    ''' <summary>
    ''' Row totals for the browser list; Fill and GetTempDirWindDir only add to these four totals
    ''' and never reset them.
    ''' </summary>
    Public Shared count As Integer
    Public Shared countother As Integer
    ''' <summary>
    ''' Sizes are Double KB, so a 3072-byte file adds 3.0.
    ''' </summary>
    Public Shared sized As Double
    ''' <summary>
    ''' Holds the other-files totals, which SizeText shows in MB from 1024 KB on.
    ''' </summary>
    Public Shared sizedother As Double

    ''' <summary>
    ''' removal.TempFiles calls the same method, so the list and the clean cover the same folder.
    ''' </summary>
    Public Shared Function GetTempDirectory() As String
        Return Path.GetTempPath()
    End Function

    Public Shared Sub InternetFiles(ByVal list As ListView)
        ' The search is non-recursive, matching removal.InternetFiles, so the Content.IE5 files
        ' are left to GetContentIE5.
        Fill(list, Cache.GetInternetFiles, "Temporary Internet File", False, "*", False)
    End Sub

    Public Shared Sub InternetExFiles(ByVal list As ListView)
        Fill(list, Cache.GetIEFiles, "Internet Explorer File", False)
    End Sub

    Public Shared Sub GetIECookies(ByVal list As ListView)
        Fill(list, Cache.GetIECookies, "Internet Explorer Cookie", False)
    End Sub

    Public Shared Sub IEDtBs(ByVal list As ListView)
        Fill(list, Cache.GetIEDtBses, "Internet Explorer Database", False)
    End Sub

    Public Shared Sub GetContentIE5(ByVal list As ListView)
        Fill(list, Cache.GetIEFilesContentIE5, "Internet Explorer Content", False)
    End Sub

    Public Shared Sub IEFeedsCache(ByVal list As ListView)
        Fill(list, Cache.GetIEFeedsCache, "Internet Explorer Feeds Cache", False)
    End Sub

    Public Shared Sub TempFiles(ByVal list As ListView)
        ' Passing True sends the rows to countother and sizedother, the other-files totals.
        Fill(list, GetTempDirectory(), "Temp File", True)
    End Sub

    Public Shared Sub GetTempDirWind(ByVal list As ListView)
        ' Only top-level files are listed here; each sub-folder gets a single row from
        ' GetTempDirWindDir.
        Fill(list, Cache.GetTempFilesWindows, "Windows Temp File", True, "*", False)
    End Sub

    ''' <summary>One row per folder inside the Windows temp folder, sized by all its files.</summary>
    Public Shared Sub GetTempDirWindDir(ByVal list As ListView)
        ' Guards against an absent folder, since Directory.GetDirectories rejects an empty path.
        If Cache.GetTempFilesWindows = "" Then Exit Sub
        For Each folder As String In Directory.GetDirectories(Cache.GetTempFilesWindows)
            Dim kb As Double = 0
            ' Find searches recursively by default. Files of 1536 and 512 bytes give 1.5 + 0.5 = 2
            ' KB, shown as "2 KB".
            For Each name As String In Find(folder)
                kb += New FileInfo(name).Length / 1024
            Next
            ' One row per folder, not per file, matching removal.TempFileWinDir, which deletes
            ' each folder whole.
            list.Items.Add(New ListViewItem(New String() {folder, "Windows Temp Folder", SizeText(kb)}))
            sizedother += kb
            ' A folder counts as one row however many files it holds.
            countother += 1
        Next
    End Sub

    Public Shared Sub ChromeCache(ByVal list As ListView)
        Fill(list, Cache.GetChromeCache, "Chrome Cache", False)
    End Sub

    Public Shared Sub ChromeOthers(ByVal list As ListView)
        ' ChromeProfile is the parent of the Cache folder; the ChromeHistory patterns are matched
        ' at its top level only.
        Fill(list, ChromeProfile, "Chrome History", False, ChromeHistory, False)
    End Sub

    Public Shared Sub GetSafariCache(ByVal list As ListView)
        ' Uses the same pattern and depth as removal.SafariCache, so the list shows what the clean
        ' deletes.
        Fill(list, Cache.GetSafariCache, "Safari Cache", False, "Cache.db*", False)
    End Sub

    Public Shared Sub safarihistory(ByVal list As ListView)
        Fill(list, Cache.GetSafariHistory, "Safari History", False)
    End Sub

    Public Shared Sub GetSafariCookies(ByVal list As ListView)
        Fill(list, Existing(Cache.GetSafariOthers, "Cookies"), "Safari Cookie", False)
    End Sub

    Public Shared Sub GetSafariHistOthers(ByVal list As ListView)
        ' This and the next two fillers each list one file from SafariOtherItems under its own
        ' Type; together they cover what removal.SafariOthers deletes.
        Fill(list, Cache.GetSafariOthers, "Safari History", False, "HistoryIndex.sk", False)
    End Sub

    Public Shared Sub GetSafariLastSession(ByVal list As ListView)
        Fill(list, Cache.GetSafariOthers, "Safari Last Session", False, "LastSession.plist", False)
    End Sub

    Public Shared Sub GetSafariTopSts(ByVal list As ListView)
        Fill(list, Cache.GetSafariOthers, "Safari Top Sites", False, "TopSites.plist", False)
    End Sub

    Public Shared Sub safariwebpagepre(ByVal list As ListView)
        Fill(list, Cache.GetSafariWebpagePreviews, "Safari Webpage Preview", False)
    End Sub

    Public Class SoftwareCac
        Public Shared Sub NotepadPlusPlus(ByVal list As ListView)
            ' Software items count toward the other-files totals.
            Fill(list, SoftCache.NotepadplusplusSes, "Notepad++ Session", True)
        End Sub

        Public Shared Sub IDM(ByVal list As ListView)
            Fill(list, SoftCache.GetIDM, "Internet Download Manager File", True)
        End Sub

        Public Shared Sub FlashPlayerCac(ByVal list As ListView)
            Fill(list, SoftCache.FlashCache, "Flash Player Cache", True)
        End Sub

        Public Shared Sub EvernoteLogs(ByVal list As ListView)
            Fill(list, SoftCache.EvernoteLogs, "Evernote Log", True)
        End Sub

        Public Shared Sub GetUtrrntOldFls(ByVal list As ListView)
            ' Lists "*.old" files recursively through the whole uTorrent folder.
            Fill(list, SoftCache.UTrrntOldFls, "uTorrent Old File", True, "*.old")
        End Sub

        Public Shared Sub OfficeRecent(ByVal list As ListView)
            Fill(list, SoftCache.OfficeRecent, "Office Recent File", True)
        End Sub
    End Class

    Public Class Firefox
        Public Shared Sub FirefoxCache(ByVal list As ListView)
            ' Fill runs once per profile; a profile without cache2 adds no row.
            For Each folder As String In Profiles(Cache.GetFirefoxCache, "cache2")
                Fill(list, folder, "Firefox Cache", False)
            Next
        End Sub

        Public Shared Sub FirefoxJmpLstIcons(ByVal list As ListView)
            For Each folder As String In Profiles(Cache.GetFirefoxCache, "jumpListCache")
                Fill(list, folder, "Firefox Jump List Icon", False)
            Next
        End Sub

        Public Shared Sub FirefoxMiscillaneous(ByVal list As ListView)
            ' The FirefoxHistory patterns are searched recursively across all roaming profiles.
            Fill(list, FirefoxProfiles, "Firefox History", False, FirefoxHistory)
        End Sub
    End Class

    Public Class Thunderbird
        Public Shared Sub ThunderbirdCache(ByVal list As ListView)
            Fill(list, Cache.GetThunderbirdCache, "Thunderbird Cache", False)
        End Sub

        Public Shared Sub GetThunderbirdSes(ByVal list As ListView)
            ' Lists "session*" files recursively, as removal.Thunderbird.ThunderbirdSes removes
            ' them.
            Fill(list, Cache.GetThunderbirdSes, "Thunderbird Session", False, "session*")
        End Sub
    End Class

    Public Class Opera
        Public Shared Sub OperaCache(ByVal list As ListView)
            ' Existing returns "" when the sub-folder is missing, so Fill adds nothing.
            Fill(list, Existing(Cache.GetOperaCache, "cache"), "Opera Cache", False)
        End Sub

        Public Shared Sub Operasessions(ByVal list As ListView)
            Fill(list, Existing(OperaProfile, "sessions"), "Opera Session", False)
        End Sub

        Public Shared Sub OperaCacheVps(ByVal list As ListView)
            Fill(list, Existing(Cache.GetOperaCache, "vps"), "Opera Cache", False)
        End Sub

        Public Shared Sub OperaOpCache(ByVal list As ListView)
            Fill(list, Existing(Cache.GetOperaCache, "opcache"), "Opera Cache", False)
        End Sub

        Public Shared Sub OperaIconCache(ByVal list As ListView)
            Fill(list, Existing(Cache.GetOperaCache, "icons"), "Opera Icon Cache", False)
        End Sub

        Public Shared Sub OperaJmpLstIcnCache(ByVal list As ListView)
            Fill(list, Existing(Cache.GetOperaCache, "jumplist"), "Opera Jump List Icon", False)
        End Sub

        Public Shared Sub OperaTypedHstry(ByVal list As ListView)
            Fill(list, Existing(OperaProfile, "typed_history.xml"), "Opera Typed History", False)
        End Sub

        Public Shared Sub OperaOthers(ByVal list As ListView)
            ' The OperaHistory files are listed from the profile's top level only.
            Fill(list, OperaProfile, "Opera History", False, OperaHistory, False)
        End Sub
    End Class

    Public Class WindowsItems
        Public Shared Sub GetPrefetchData(ByVal list As ListView)
            ' Lists only *.pf files, searched recursively.
            Fill(list, windowsfolders.GetOldPrefetchData, "Prefetch Data", True, "*.pf")
        End Sub

        Public Shared Sub GetLogFiles(ByVal list As ListView)
            ' This nested WindowsItems hides the outer class of the same name, so its path
            ' functions are reached through Global.Functiod.WindowsItems.
            Fill(list, Global.Functiod.WindowsItems.GetWindowsLog, "Windows Log", True, "*.log")
        End Sub

        Public Shared Sub GetWER(ByVal list As ListView)
            ' Gives "" on XP, so no rows are added there.
            Fill(list, Global.Functiod.WindowsItems.WindowsErrorReporting, "Windows Error Report", True)
        End Sub

        Public Shared Sub GetWER2(ByVal list As ListView)
            ' Lists the machine-wide WER folder under CommonApplicationData.
            Fill(list, WindowsErrorReportingShared, "Windows Error Report", True)
        End Sub

        Public Shared Sub GetThumbCache(ByVal list As ListView)
            Fill(list, Global.Functiod.WindowsItems.WEThumbCache, "Thumbnail Cache", True, "thumbcache_*.db")
        End Sub

        Public Shared Sub GetWindowsMediaPlayerArtCac(ByVal list As ListView)
            Fill(list, Global.Functiod.WindowsItems.WindowsMediaPlayerArtCac, "Windows Media Player Art Cache", True)
        End Sub

        Public Shared Sub GetRecentItems(ByVal list As ListView)
            Fill(list, windowsfolders.WindowsRecent, "Recent Item", True)
        End Sub
    End Class
End Class
