''' <summary>Windows' logs, error reports and caches; "" when absent.</summary>
Public Class WindowsItems
    Public Shared Function GetWindowsLog() As String
        Return Existing(SystemDrive, "Windows", "Logs")
    End Function

    'Windows Error Reporting keeps its archives here from Vista on
    Public Shared Function WindowsErrorReporting() As String
        If IsXP() Then Return ""
        Return Existing(LocalData, "Microsoft", "Windows", "WER")
    End Function

    Public Shared Function WEThumbCache() As String
        Return Existing(LocalData, "Microsoft", "Windows", "Explorer")
    End Function

    Public Shared Function WindowsMediaPlayerArtCac() As String
        Return Existing(LocalData, "Microsoft", "Media Player", "Art Cache")
    End Function
End Class
