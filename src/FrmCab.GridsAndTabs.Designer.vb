Partial Class FrmCab
    Inherits System.Windows.Forms.Form

    Friend WithEvents GridStore As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DtAddr As System.Data.DataTable
    Friend WithEvents TabCtrl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents GridAddr As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
