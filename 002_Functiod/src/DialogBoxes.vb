Public Class DialogBoxes
    ''' <summary>A Yes/No box whose icon follows the name given.</summary>
    Public Shared Function yesno(ByVal text As String, ByVal title As String, ByVal iconName As String) As MsgBoxResult
        Dim icon As MsgBoxStyle
        Select Case iconName
            Case "FUNCTOID_MESSAGE_ICON_EXCLAMATION" : icon = MsgBoxStyle.Exclamation
            Case "FUNCTOID_MESSAGE_ICON_CRITICAL" : icon = MsgBoxStyle.Critical
            Case "FUNCTOID_MESSAGE_ICON_INFORMATION" : icon = MsgBoxStyle.Information
            Case Else : icon = MsgBoxStyle.Question
        End Select
        Return MsgBox(text, MsgBoxStyle.YesNo Or icon, title)
    End Function
End Class
