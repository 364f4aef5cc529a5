Public Class CheckOS
    'Check Os Using Os Version Number instead of Registry Check
    Public Shared Function CheckUsingVersionNumber()
        'Getting Window Os Version Number 
        Dim tempvar As Version = Environment.OSVersion.Version

        'Windows Server 2008 R2 = 6.1
        'Windows Server 2008 =  6.0
        'Windows 7 =  6.1
        'Windows Vista =  6.0
        'Windows Server 2012 = 6.2
        'Windows 8 = 6.2
        'windows Server 2003 R2 = 5.2
        'Window sever 2003 = 5.2
        'Windows XP = 5.1
        'Window 2000 = 5

        'check the version similar
        If tempvar >= New Version("6.2.9200") Then 'Windows 8
            ' Checks run from newest to oldest, so the first match wins. For example,
            ' "6.1.7601.65536" fails the "6.2.9200" test and returns "7".
            Return ("8")
        ElseIf tempvar >= New Version("6.1.7600") Then 'Windows 7
            Return ("7")
        ElseIf tempvar >= New Version("6.0") Then 'Windows Vista
            Return ("vista")
        ElseIf tempvar >= New Version("5.1") Then 'Windows xp
            Return ("xp")
        Else
            ' Anything below 5.1 gets Nothing instead of a name.
            Return Nothing 'OS Not supported
        End If
    End Function
End Class
