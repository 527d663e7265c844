Partial Class FrmCO
    Inherits System.Windows.Forms.Form

    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmPO_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents RBtn3 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents TBoxNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TBoxKet As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TBoxCons As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CMnProduk As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents DtpTgl As System.Windows.Forms.DateTimePicker
    Friend WithEvents CBoSales As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents DtpDel As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CboCus As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TBoxPO As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GrdCO As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents CEdtBayar As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtPPN As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtGTotal As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtTotal As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtDisc As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtDiscA As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
