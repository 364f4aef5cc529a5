''' <summary>
''' The two helpers every section shares: list a location's files into a ListView, and delete them.
''' A location is a folder, or a single file, as the path look-ups return it.
''' </summary>
Friend Module FileLists

    Function LocalData() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
    End Function

    Function RoamingData() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    End Function

    Function UserProfile() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
    End Function

    Function SystemDrive() As String
        Return SpecialFoldersandDrives.OsInstalledDrive & Path.DirectorySeparatorChar
    End Function

    ''' <summary>XP keeps the user's items in the profile folder; Vista and later under AppData.</summary>
    Function IsXP() As Boolean
        Return CheckOS.CheckUsingVersionNumber() = "xp"
    End Function

    ''' <summary>The path made of root and parts when that folder or file exists, else "".</summary>
    Function Existing(ByVal root As String, ByVal ParamArray parts() As String) As String
        If String.IsNullOrEmpty(root) Then Return ""
        Dim location As String = root
        For Each part As String In parts
            location = Path.Combine(location, part)
        Next
        If Directory.Exists(location) Or File.Exists(location) Then Return location
        Return ""
    End Function

    ''' <summary>The item folder inside each profile folder of root (Firefox keeps one per profile).</summary>
    Function Profiles(ByVal root As String, ByVal item As String) As List(Of String)
        Dim found As New List(Of String)
        If root <> "" Then
            For Each profile As String In Directory.GetDirectories(root)
                found.Add(Path.Combine(profile, item))
            Next
        End If
        Return found
    End Function

    ''' <summary>
    ''' Files of a location matching any of the ";"-separated patterns; a file location is itself.
    ''' Sub-folders are searched when recursive, except linked ones; a folder that cannot be read, or
    ''' that vanishes meanwhile (as in a temp folder), is passed over.
    ''' </summary>
    Function Find(ByVal location As String, Optional ByVal pattern As String = "*", Optional ByVal recursive As Boolean = True) As List(Of String)
        Dim found As New List(Of String)
        If File.Exists(location) Then
            found.Add(location)
        ElseIf location <> "" AndAlso Directory.Exists(location) Then
            Try
                For Each part As String In pattern.Split(";"c)
                    found.AddRange(Directory.GetFiles(location, part))
                Next
                If recursive Then
                    For Each folder As String In Directory.GetDirectories(location)
                        If (File.GetAttributes(folder) And FileAttributes.ReparsePoint) = 0 Then found.AddRange(Find(folder, pattern))
                    Next
                End If
            Catch ex As UnauthorizedAccessException
            Catch ex As IOException
            End Try
        End If
        Return found
    End Function

    ''' <summary>Sizes are kept in KB and shown in MB from 1024 KB on.</summary>
    Function SizeText(ByVal kb As Double) As String
        If kb >= 1024 Then Return Math.Round(kb / 1024, 2) & " MB"
        Return Math.Round(kb, 2) & " KB"
    End Function

    ''' <summary>
    ''' One row per file: File Name (full path), Type, Size. Browser items add to retrieval.sized and
    ''' count, other files to retrieval.sizedother and countother.
    ''' </summary>
    Sub Fill(ByVal list As ListView, ByVal location As String, ByVal type As String, ByVal other As Boolean, Optional ByVal pattern As String = "*", Optional ByVal recursive As Boolean = True)
        For Each name As String In Find(location, pattern, recursive)
            Dim kb As Double = New FileInfo(name).Length / 1024
            list.Items.Add(New ListViewItem(New String() {name, type, SizeText(kb)}))
            If other Then
                retrieval.sizedother += kb
                retrieval.countother += 1
            Else
                retrieval.sized += kb
                retrieval.count += 1
            End If
        Next
    End Sub

    ''' <summary>Deletes what Find lists, going on past a file that is in use.</summary>
    Sub Remove(ByVal location As String, Optional ByVal pattern As String = "*", Optional ByVal recursive As Boolean = True)
        For Each name As String In Find(location, pattern, recursive)
            Try
                File.Delete(name)
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            End Try
        Next
    End Sub

End Module

''' <summary>The history files each browser keeps beside its cache; listed and removed alike.</summary>
Friend Module BrowserItems
    Public Const ChromeHistory As String = "History*;Cookies*;Visited Links;Top Sites*;Current Session;Last Session;Current Tabs;Last Tabs"
    Public Const FirefoxHistory As String = "places.sqlite*;formhistory.sqlite*;cookies.sqlite*;sessionstore*"
    Public Const OperaHistory As String = "global_history.dat;cookies4.dat;vlink4.dat"
    Public Const SafariOtherItems As String = "HistoryIndex.sk;LastSession.plist;TopSites.plist"

    Function ChromeProfile() As String
        If Cache.GetChromeCache = "" Then Return ""
        Return Path.GetDirectoryName(Cache.GetChromeCache)
    End Function

    Function FirefoxProfiles() As String
        Return Existing(RoamingData, "Mozilla", "Firefox", "Profiles")
    End Function

    Function OperaProfile() As String
        Return Existing(RoamingData, "Opera", "Opera")
    End Function

    Function WindowsErrorReportingShared() As String
        Return Existing(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Microsoft", "Windows", "WER")
    End Function
End Module
