Partial Class FrmBOM
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChkBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CboAddr As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChkBoxOW2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxOW1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents GrdOffsetW As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DtOffset As System.Data.DataTable
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents TabC As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ChkBoxOv4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxOv3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxOv2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxOv1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ChkBoxOv8 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxOv5 As System.Windows.Forms.CheckBox
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ChkBoxPE As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxP3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxP2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxP1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChkBoxLS3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxLS5 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxLS2 As System.Windows.Forms.CheckBox
End Class
