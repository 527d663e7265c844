Partial Class FrmSample
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChkBoxD3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxD2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxD1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ChkBoxT2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxT1 As System.Windows.Forms.CheckBox
    Friend WithEvents TBoxKeterangan As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TboxPeraturan As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TboxMasalah As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TBoxKelengkapan As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TBoxWarna As System.Windows.Forms.TextBox
    Friend WithEvents ChkBoxJ4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxJ5 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxJ3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxJ2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxJ1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ChkBoxFlute6 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxFlute5 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxFlute4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxFlute3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxFlute2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxFlute1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CBoxProses As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TBoxJlh As System.Windows.Forms.TextBox
    Friend WithEvents TBoxProdukNama As System.Windows.Forms.TextBox
    Friend WithEvents CboCus As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
End Class
