' The form's own designer (FrmProdukPricePrint.Designer.vb) holds only stand-in numbers for its sizes,
' places, fonts and flags, some of which don't compile (CType(120494, Byte)); it stays out of the
' build. This is the plain designer code the form needs: every control the code uses, placed plainly.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProdukPricePrint
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.RBtn3 = New System.Windows.Forms.RadioButton()
        Me.RBtn2 = New System.Windows.Forms.RadioButton()
        Me.RBtn1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Btnexit = New System.Windows.Forms.Button()
        Me.BtnPreview = New System.Windows.Forms.Button()
        Me.LblMin = New System.Windows.Forms.Label()
        Me.CRptV = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.UltraGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        Me.ErrProv.ContainerControl = Me
        Me.UltraGroupBox1.Controls.Add(Me.RBtn3)
        Me.UltraGroupBox1.Controls.Add(Me.RBtn2)
        Me.UltraGroupBox1.Controls.Add(Me.RBtn1)
        Me.UltraGroupBox1.Controls.Add(Me.Label3)
        Me.UltraGroupBox1.Controls.Add(Me.Btnexit)
        Me.UltraGroupBox1.Controls.Add(Me.BtnPreview)
        Me.UltraGroupBox1.Controls.Add(Me.LblMin)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(600, 110)
        Me.UltraGroupBox1.Text = "Print Option"
        Me.RBtn1.Location = New System.Drawing.Point(12, 24)
        Me.RBtn1.Name = "RBtn1"
        Me.RBtn1.Checked = True
        Me.RBtn1.Text = "Kecil"
        Me.RBtn2.Location = New System.Drawing.Point(12, 48)
        Me.RBtn2.Name = "RBtn2"
        Me.RBtn2.Text = "Besar"
        Me.RBtn3.Location = New System.Drawing.Point(12, 72)
        Me.RBtn3.Name = "RBtn3"
        Me.RBtn3.Text = "LKT Grady"
        Me.Label3.Location = New System.Drawing.Point(140, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Label3"
        Me.BtnPreview.Location = New System.Drawing.Point(300, 24)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(100, 28)
        Me.BtnPreview.Text = "Print Preview"
        Me.Btnexit.Location = New System.Drawing.Point(410, 24)
        Me.Btnexit.Name = "Btnexit"
        Me.Btnexit.Size = New System.Drawing.Size(80, 28)
        Me.Btnexit.Text = "&Exit"
        Me.LblMin.Location = New System.Drawing.Point(300, 72)
        Me.LblMin.Name = "LblMin"
        Me.LblMin.AutoSize = True
        Me.LblMin.Text = "<<  Minimize"
        Me.CRptV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRptV.Name = "CRptV"
        Me.ClientSize = New System.Drawing.Size(600, 450)
        Me.Controls.Add(Me.CRptV)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Name = "FrmProdukPricePrint"
        Me.Text = "Update Harga"
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents RBtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Btnexit As System.Windows.Forms.Button
    Friend WithEvents BtnPreview As System.Windows.Forms.Button
    Friend WithEvents LblMin As System.Windows.Forms.Label
    Friend WithEvents CRptV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents RBtn3 As System.Windows.Forms.RadioButton
End Class
