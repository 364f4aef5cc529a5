''' <summary>Windows' own folders of old data; "" when absent.</summary>
Public Class windowsfolders
    Public Shared Function GetOldPrefetchData() As String
        Return Existing(SystemDrive, "Windows", "Prefetch")
    End Function

    Public Shared Function WindowsRecent() As String
        ' XP keeps Recent in the user profile; later systems keep it under roaming AppData.
        If IsXP() Then Return Existing(UserProfile, "Recent")
        Return Existing(RoamingData, "Microsoft", "Windows", "Recent")
    End Function
End Class
