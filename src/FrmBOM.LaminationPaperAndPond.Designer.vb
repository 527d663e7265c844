Partial Class FrmBOM
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChkBoxLS1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ChkBoxLF4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxLF3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxLF5 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxLF2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxLF1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents UltraGroupBox5 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents ChkBoxPB3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPB4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPB2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPB1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ChkBoxPL3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPL4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPL2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPL1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TBoxPLayer As System.Windows.Forms.TextBox
    Friend WithEvents TboxPKertasNm As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TBoxNoMC As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TboxPProses As System.Windows.Forms.TextBox
    Friend WithEvents TboxPKertas As System.Windows.Forms.TextBox
    Friend WithEvents TboxPPotong As System.Windows.Forms.TextBox
    Friend WithEvents TboxPPlano As System.Windows.Forms.TextBox
    Friend WithEvents TboxPSerat As System.Windows.Forms.TextBox
    Friend WithEvents TboxPUPotong As System.Windows.Forms.TextBox
End Class
