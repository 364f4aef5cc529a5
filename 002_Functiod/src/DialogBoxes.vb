Public Class DialogBoxes
    ''' <summary>
    ''' A Yes/No box whose icon follows the name given: an exclamation mark for
    ''' "FUNCTOID_MESSAGE_ICON_EXCLAMATION", else a question mark.
    ''' </summary>
    Public Shared Function yesno(ByVal text As String, ByVal title As String, ByVal iconName As String) As MsgBoxResult
        Dim icon As MsgBoxStyle = MsgBoxStyle.Question
        If iconName = "FUNCTOID_MESSAGE_ICON_EXCLAMATION" Then icon = MsgBoxStyle.Exclamation
        Return MsgBox(text, MsgBoxStyle.YesNo Or icon, title)
    End Function
End Class
