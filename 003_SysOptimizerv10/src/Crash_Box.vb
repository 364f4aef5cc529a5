''' <summary>Shows the error text that every section has collected so far.</summary>
Public Class Crash_Box
    Private Sub Crash_Box_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtErrors.Text = Main.errormessage & Analyse.errormessage & Delete.errormessage & DeleteOthFls.errormessage & vbNewLine & Functiod.SpecialFoldersandDrives.crashmessage
    End Sub
End Class
