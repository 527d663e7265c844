Partial Class FrmSM
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Private WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents FrmPO_Fill_Panel As Panel
    Friend WithEvents GridSM As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents CMnProduk As ContextMenuStrip
    Friend WithEvents DSSM As DataSet
    Friend WithEvents DTSM As DataTable
    Friend WithEvents DataColumn1 As DataColumn
    Friend WithEvents DataColumn2 As DataColumn
    Friend WithEvents DataColumn3 As DataColumn
    Friend WithEvents DataColumn4 As DataColumn
    Friend WithEvents DataColumn5 As DataColumn
    Friend WithEvents DataColumn8 As DataColumn
    Friend WithEvents DataColumn9 As DataColumn
    Friend WithEvents DataColumn10 As DataColumn
    Friend WithEvents DataColumn13 As DataColumn
    Friend WithEvents DataColumn6 As DataColumn
    Friend WithEvents DataColumn11 As DataColumn
    Friend WithEvents DataColumn12 As DataColumn
    Friend WithEvents DataColumn14 As DataColumn
    Friend WithEvents DataColumn15 As DataColumn
    Friend WithEvents DataColumn16 As DataColumn
    Friend WithEvents DataColumn17 As DataColumn
    Friend WithEvents DataColumn18 As DataColumn
    Friend WithEvents DataColumn19 As DataColumn
    Friend WithEvents DataColumn20 As DataColumn
    Friend WithEvents DataColumn21 As DataColumn
    Friend WithEvents DataColumn7 As DataColumn
    Friend WithEvents DataColumn22 As DataColumn
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CBoJenis As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TBoxKet As TextBox
    Friend WithEvents TBoxSPK As MaskedTextBox
    Friend WithEvents TBoxCons1 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents CboLokasi As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents DtpTgl As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents TBoxNo As MaskedTextBox
    Friend WithEvents TBoxCons As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TTips As ToolTip
    Friend WithEvents ErrProv As ErrorProvider
End Class
