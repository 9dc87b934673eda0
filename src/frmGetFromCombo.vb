''' <summary>
''' A form with an empty body, answered by Ui as a modal dialog.
''' </summary>
Public Class frmGetFromCombo

End Class
