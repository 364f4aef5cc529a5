''' <summary>
''' Returns the system drive that ClsWMI reads from WMI; if reading it throws, returns Nothing and
''' stores the exception in the shared crashbox and crashmessage fields.
''' </summary>
Public Class SpecialFoldersandDrives
    'Finding Os Drive
    Public Shared crashbox As Boolean
    Public Shared crashmessage As String

    Public Shared Function OsInstalledDrive() 'Windows Folder Drive of the Operating System
        Dim myinstall As New ClsWMI
        With myinstall
            Try
                Return .WindowsFolder
            Catch ex As Exception
                ' Nothing here resets this flag to False, so it stays True after any later
                ' successful call.
                crashbox = True
                crashmessage = "The Error Occurred at : " & ex.ToString
                Return Nothing
            End Try

        End With

    End Function

End Class
