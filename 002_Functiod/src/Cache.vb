''' <summary>
''' Where the browsers keep their caches and histories: each look-up returns the folder (or file)
''' on this machine, or "" when it is absent.
''' </summary>
Public Class Cache
    'Temporary Internet Files moved under AppData\Local from Vista on
    Private Shared Function InternetFilesFolder() As String
        ' On XP the folder sits under the user profile's Local Settings. The path is built without
        ' checking it exists; callers pass it through Existing, which returns "" when it is
        ' absent.
        If IsXP() Then Return Path.Combine(UserProfile, "Local Settings", "Temporary Internet Files")
        ' Vista and later keep it under local AppData.
        Return Path.Combine(LocalData, "Microsoft", "Windows", "Temporary Internet Files")
    End Function

    Public Shared Function GetInternetFiles() As String
        ' Existing with no extra parts only checks that the folder itself exists.
        Return Existing(InternetFilesFolder)
    End Function

    Public Shared Function GetIEFiles() As String
        Return Existing(LocalData, "Microsoft", "Internet Explorer")
    End Function

    Public Shared Function GetIECookies() As String
        ' XP keeps cookies in the profile's Cookies folder; later systems keep them under roaming
        ' AppData.
        If IsXP() Then Return Existing(UserProfile, "Cookies")
        Return Existing(RoamingData, "Microsoft", "Windows", "Cookies")
    End Function

    Public Shared Function GetIEDtBses() As String
        Return Existing(LocalData, "Microsoft", "Windows", "WebCache")
    End Function

    Public Shared Function GetIEFilesContentIE5() As String
        ' Content.IE5 is looked for inside whichever Temporary Internet Files layout applies to
        ' this system.
        Return Existing(InternetFilesFolder, "Content.IE5")
    End Function

    Public Shared Function GetIEFeedsCache() As String
        Return Existing(LocalData, "Microsoft", "Feeds Cache")
    End Function

    Public Shared Function GetTempFilesWindows() As String
        ' SystemDrive is the OS drive plus a separator, so a drive of "C:" gives
        ' "C:\Windows\Temp".
        Return Existing(SystemDrive, "Windows", "Temp")
    End Function

    Public Shared Function GetChromeCache() As String
        ' The parent of this Default profile cache is what ChromeProfile returns for the history
        ' files.
        Return Existing(LocalData, "Google", "Chrome", "User Data", "Default", "Cache")
    End Function

    Public Shared Function GetFirefoxCache() As String
        ' This is the profiles root, not a cache folder; callers pass it to Profiles to reach each
        ' profile's cache2 or jumpListCache.
        Return Existing(LocalData, "Mozilla", "Firefox", "Profiles")
    End Function

    Public Shared Function GetThunderbirdCache() As String
        Return Existing(LocalData, "Thunderbird", "Profiles")
    End Function

    Public Shared Function GetThunderbirdSes() As String
        Return Existing(RoamingData, "Thunderbird", "Profiles")
    End Function

    Public Shared Function GetOperaCache() As String
        Return Existing(LocalData, "Opera", "Opera")
    End Function

    Public Shared Function GetSafariCache() As String
        Return Existing(LocalData, "Apple Computer", "Safari")
    End Function

    Public Shared Function GetSafariHistory() As String
        ' This is a single file. Existing accepts a file as well as a folder, so the path comes
        ' back as is.
        Return Existing(RoamingData, "Apple Computer", "Safari", "History.plist")
    End Function

    Public Shared Function GetSafariOthers() As String
        ' The roaming Safari folder; callers narrow it with patterns or add "Cookies".
        Return Existing(RoamingData, "Apple Computer", "Safari")
    End Function

    Public Shared Function GetSafariWebpagePreviews() As String
        Return Existing(LocalData, "Apple Computer", "Safari", "Webpage Previews")
    End Function
End Class
