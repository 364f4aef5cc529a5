''' <summary>
''' The removals of the clean: each deletes the files its matching retrieval filler lists, going on
''' past a file that is in use.
''' </summary>
Public Class removal
    Public Shared Sub TempFiles()
        ' Path.GetTempPath is the user's temp folder. Remove walks it recursively, skipping linked
        ' sub-folders and any it cannot read.
        Remove(retrieval.GetTempDirectory())
    End Sub

    ''' <summary>The files of the Windows temp folder and every folder inside it.</summary>
    Public Shared Sub TempFileWinDir()
        ' This exits when the folder is absent, since Directory.GetDirectories rejects an empty
        ' path.
        If Cache.GetTempFilesWindows = "" Then Exit Sub
        ' Only the files at the top level are removed here; sub-folders are deleted whole below.
        Remove(Cache.GetTempFilesWindows, "*", False)
        For Each folder As String In Directory.GetDirectories(Cache.GetTempFilesWindows)
            Try
                ' The recursive delete takes a folder with all it holds. A folder in use or denied
                ' is left, and the loop goes on.
                Directory.Delete(folder, True)
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            End Try
        Next
    End Sub

    Public Shared Sub InternetFiles()
        ' Only the top level is cleared; the Content.IE5 folder inside is handled by ContentIE5.
        Remove(Cache.GetInternetFiles, "*", False)
    End Sub

    Public Shared Sub IECookies()
        Remove(Cache.GetIECookies)
    End Sub

    Public Shared Sub ContentIE5()
        Remove(Cache.GetIEFilesContentIE5)
    End Sub

    Public Shared Sub IEFeedsCache()
        Remove(Cache.GetIEFeedsCache)
    End Sub

    Public Shared Sub IEDtBse()
        Remove(Cache.GetIEDtBses)
    End Sub

    Public Shared Sub ChromeCache()
        Remove(Cache.GetChromeCache)
    End Sub

    Public Shared Sub Chromeothers()
        ' Only the ChromeHistory files at the Default profile's top level are removed; "History*",
        ' for example, takes "History" and "History-journal".
        Remove(ChromeProfile, ChromeHistory, False)
    End Sub

    Public Shared Sub FirefoxCache()
        ' Profiles yields a cache2 path for every profile folder, even when it is missing; Find
        ' returns nothing for a missing folder, so that profile is passed over.
        For Each folder As String In Profiles(Cache.GetFirefoxCache, "cache2")
            Remove(folder)
        Next
    End Sub

    Public Shared Sub FirefoxJmpLst()
        For Each folder As String In Profiles(Cache.GetFirefoxCache, "jumpListCache")
            Remove(folder)
        Next
    End Sub

    Public Shared Sub FirefoxMiscil()
        ' The FirefoxHistory patterns are searched recursively through every profile under roaming
        ' AppData.
        Remove(FirefoxProfiles, FirefoxHistory)
    End Sub

    Public Shared Sub SafariCache()
        ' Only Cache.db and files starting with it in the Safari folder itself are removed.
        Remove(Cache.GetSafariCache, "Cache.db*", False)
    End Sub

    Public Shared Sub safarihistory()
        Remove(Cache.GetSafariHistory)
    End Sub

    Public Shared Sub SafariWebPre()
        Remove(Cache.GetSafariWebpagePreviews)
    End Sub

    Public Shared Sub SafariOthers()
        ' Only the three files named in SafariOtherItems are removed, from the top level only.
        Remove(Cache.GetSafariOthers, SafariOtherItems, False)
    End Sub

    Public Shared Sub SafariCookies()
        ' When Safari's folder is absent, Existing gets an empty root and returns "", so nothing
        ' is removed.
        Remove(Existing(Cache.GetSafariOthers, "Cookies"))
    End Sub

    Public Class Thunderbird
        Public Shared Sub ThunderbirdCache()
            Remove(Cache.GetThunderbirdCache)
        End Sub

        Public Shared Sub ThunderbirdSes()
            ' Removes "session*" files anywhere under Thunderbird's roaming profiles.
            Remove(Cache.GetThunderbirdSes, "session*")
        End Sub
    End Class

    Public Class Opera
        Public Shared Sub OperaCache()
            ' Existing returns "" when the sub-folder is missing, and Remove then finds nothing.
            Remove(Existing(Cache.GetOperaCache, "cache"))
        End Sub

        Public Shared Sub OperaSessions()
            Remove(Existing(OperaProfile, "sessions"))
        End Sub

        Public Shared Sub OperaCachVps()
            Remove(Existing(Cache.GetOperaCache, "vps"))
        End Sub

        Public Shared Sub OperaOpCache()
            Remove(Existing(Cache.GetOperaCache, "opcache"))
        End Sub

        Public Shared Sub OperaIconCache()
            Remove(Existing(Cache.GetOperaCache, "icons"))
        End Sub

        Public Shared Sub OperaJmpLstIcnCache()
            Remove(Existing(Cache.GetOperaCache, "jumplist"))
        End Sub

        Public Shared Sub OperaTypedHstry()
            Remove(Existing(OperaProfile, "typed_history.xml"))
        End Sub

        Public Shared Sub OperaOthers()
            ' The OperaHistory files are removed from the profile's top level only.
            Remove(OperaProfile, OperaHistory, False)
        End Sub
    End Class

    Public Class WindowsFiles
        Public Shared Sub PrefetchData()
            ' Only *.pf files are removed, searched recursively.
            Remove(windowsfolders.GetOldPrefetchData, "*.pf")
        End Sub

        Public Shared Sub LogFiles()
            Remove(WindowsItems.GetWindowsLog, "*.log")
        End Sub

        Public Shared Sub RecentItems()
            Remove(windowsfolders.WindowsRecent)
        End Sub

        Public Shared Sub WMPArtCac()
            Remove(WindowsItems.WindowsMediaPlayerArtCac)
        End Sub

        Public Shared Sub RemWER()
            ' WindowsErrorReporting returns "" on XP, so this removes nothing there.
            Remove(WindowsItems.WindowsErrorReporting)
        End Sub

        Public Shared Sub RemWER2()
            ' This is the machine-wide WER folder under CommonApplicationData, beside the per-user
            ' one RemWER clears.
            Remove(WindowsErrorReportingShared)
        End Sub

        Public Shared Sub RemThumbCach()
            ' Only the thumbcache_*.db files are removed; other files in the Explorer folder stay.
            Remove(WindowsItems.WEThumbCache, "thumbcache_*.db")
        End Sub
    End Class

    Public Class SoftwareCac
        Public Shared Sub NotepadPlusPlus()
            Remove(SoftCache.NotepadplusplusSes)
        End Sub

        Public Shared Sub IDM()
            Remove(SoftCache.GetIDM)
        End Sub

        Public Shared Sub RemFlshCac()
            Remove(SoftCache.FlashCache)
        End Sub

        Public Shared Sub EvernoteLogs()
            Remove(SoftCache.EvernoteLogs)
        End Sub

        Public Shared Sub RemUtrrntOldFls()
            Remove(SoftCache.UTrrntOldFls, "*.old")
        End Sub

        Public Shared Sub RemOffRec()
            Remove(SoftCache.OfficeRecent)
        End Sub
    End Class
End Class
