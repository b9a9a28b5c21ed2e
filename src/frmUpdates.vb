Option Strict Off
Option Explicit On
' OK installs the downloaded update, Later keeps it for another time (CheckForUpdates reads the result).
Friend Class frmUpdates
    Inherits System.Windows.Forms.Form
End Class
