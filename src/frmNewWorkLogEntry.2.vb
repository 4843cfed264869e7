Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmNewWorkLogEntry
    Inherits System.Windows.Forms.Form
End Class
