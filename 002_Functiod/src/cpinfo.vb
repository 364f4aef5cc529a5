Public Class cpinfo
    'Set when the bitness of the system could not be read
    Public Shared bitnessFailed As Boolean

    ''' <summary>"64" on a 64-bit operating system, else "32"; Nothing when it cannot be read.</summary>
    Public Shared Function getOsBitness()
        Try
            If Environment.Is64BitOperatingSystem Then Return "64"
            Return "32"
        Catch ex As Exception
            bitnessFailed = True
            Return Nothing
        End Try
    End Function
End Class
