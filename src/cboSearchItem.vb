''' <summary>
''' An entry of the main window's function search list (frmMain._MenuItemText).
''' </summary>
Public Class cboSearchItem
End Class
