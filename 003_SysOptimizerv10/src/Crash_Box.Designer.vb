<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Crash_Box
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtErrors = New System.Windows.Forms.TextBox()
        Me.bttnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtErrors
        '
        Me.txtErrors.Location = New System.Drawing.Point(12, 12)
        Me.txtErrors.Multiline = True
        Me.txtErrors.Name = "txtErrors"
        Me.txtErrors.ReadOnly = True
        Me.txtErrors.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtErrors.Size = New System.Drawing.Size(460, 200)
        '
        'bttnClose
        '
        Me.bttnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bttnClose.Location = New System.Drawing.Point(397, 220)
        Me.bttnClose.Name = "bttnClose"
        Me.bttnClose.Size = New System.Drawing.Size(75, 23)
        Me.bttnClose.Text = "Close"
        '
        'Crash_Box
        '
        Me.AcceptButton = Me.bttnClose
        Me.ClientSize = New System.Drawing.Size(484, 255)
        Me.Controls.Add(Me.txtErrors)
        Me.Controls.Add(Me.bttnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Crash_Box"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sys Optimizer - Error"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents txtErrors As System.Windows.Forms.TextBox
    Friend WithEvents bttnClose As System.Windows.Forms.Button
End Class
