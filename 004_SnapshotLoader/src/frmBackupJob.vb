''' <summary>
''' Declares the public frmBackupJob class, with no members defined here.
''' </summary>
Public Class frmBackupJob

End Class
