''' <summary>
''' No code here; the about box opens it as a dialog.
''' </summary>
Public Class frmWebSite

End Class
