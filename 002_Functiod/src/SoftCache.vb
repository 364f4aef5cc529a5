''' <summary>Where other programs leave sessions, caches, logs and recent lists; "" when absent.</summary>
Public Class SoftCache
    Public Shared Function NotepadplusplusSes() As String
        ' This is a single file, so Find lists it alone rather than searching a folder.
        Return Existing(RoamingData, "Notepad++", "session.xml")
    End Function

    Public Shared Function GetIDM() As String
        Return Existing(RoamingData, "IDM", "DwnlData")
    End Function

    Public Shared Function FlashCache() As String
        Return Existing(RoamingData, "Macromedia", "Flash Player")
    End Function

    Public Shared Function EvernoteLogs() As String
        Return Existing(LocalData, "Evernote", "Evernote", "Logs")
    End Function

    Public Shared Function UTrrntOldFls() As String
        ' This is the whole uTorrent folder; the list and clean both narrow it to "*.old" files.
        Return Existing(RoamingData, "uTorrent")
    End Function

    Public Shared Function OfficeRecent() As String
        ' The whole Recent folder is listed and removed recursively.
        Return Existing(RoamingData, "Microsoft", "Office", "Recent")
    End Function
End Class
