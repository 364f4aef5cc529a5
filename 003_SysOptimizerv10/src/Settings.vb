''' <summary>
''' Options > Settings: the sections that the scan and the clean read. The dialog is hidden, not
''' disposed, when closed, so the check boxes keep their state for the rest of the session.
''' </summary>
Public Class Settings
End Class
