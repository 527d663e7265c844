' Opens application windows from the main toolbar by matching the clicked tool's key against a
' fixed set of string keys. Most keys create a fresh form, attach it as an MDI child of this
' window and show it without blocking. Key "ML10" reuses an already open instance instead of
' creating a second one. Key "MSU3" shows a modal dialog that is disposed once it closes, and
' "MSHP2" closes this window itself.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for every tool click on TBarM and dispatches on e.Tool.Key alone, so the keys here must
    ''' match the keys set on the toolbar tools exactly. A key with no Case does nothing, with no
    ''' error or message.
    ''' </summary>
    Private Sub utamaTbar_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarM.ToolClick
        Select Case e.Tool.Key
            Case "MSTS"
                ' Each click builds a new instance, so clicking the same tool twice opens two
                ' copies. Setting MdiParent before Show places the form inside this window, which
                ' requires this form to be an MDI container or the assignment throws.
                Dim frm As New FrmPO
                frm.MdiParent = Me
                frm.Show()
            Case "MSTH"
                Dim frm As New FrmPOR
                frm.MdiParent = Me
                frm.Show()
            Case "MSTC" 'Tutup Pembelian
                Dim frm As New FrmPerlunasanPO
                frm.MdiParent = Me
                frm.Show()
            Case "MSTP"
                Dim frm As New FrmTTPO
                frm.MdiParent = Me
                frm.Show()
            ' This key has no "btn" prefix, and it must stay that way to match its tool.
            Case "P1"
                Dim frm As New FrmMsk
                frm.MdiParent = Me
                frm.Show()
            Case "P2"
                Dim frm As New FrmKeluar
                frm.MdiParent = Me
                frm.Show()
            Case "MLM10"
                Dim frm As New FrmCO
                frm.MdiParent = Me
                frm.Show()
            Case "ML10"
                ' This is the only branch that keeps a single instance: a second click brings the
                ' open window forward rather than opening another.
                Dim collection As FormCollection = Application.OpenForms
                ' OpenForms lists every open form in the application, MDI child or not, so a FrmSJ
                ' opened elsewhere also counts.
                If collection.OfType(Of FrmSJ)().Any Then
                    ' The type check uses the class, but this lookup uses the form's Name
                    ' property, so it finds the form only while an open FrmSJ still has the name
                    ' "FrmSJ".
                    Dim openForm As Form = collection.Item("FrmSJ")
                    openForm.Activate()
                Else
                    ' Reached when no FrmSJ is open, including after an earlier one was closed,
                    ' since closed forms leave OpenForms.
                    Dim frm As New FrmSJ
                    frm.MdiParent = Me
                    frm.Show()
                End If
            Case "MLB10"
                Dim frm As New FrmFaktur
                frm.MdiParent = Me
                frm.Show()
            Case "MLJ10" ' Perlunasan Faktur
                Dim frm As New FrmPerlunasanFaktur
                frm.MdiParent = Me
                frm.Show()
            Case "MLK10"
                Dim frm As New FrmTT
                frm.MdiParent = Me
                frm.Show()
            Case "MSTIN"
                Dim frm As New FrmSample
                frm.MdiParent = Me
                frm.Show()
            Case "MSTOU"
                Dim frm As New FrmSPK
                frm.MdiParent = Me
                frm.Show()
            Case "PRMS"
                Dim frm As New FrmSM
                frm.MdiParent = Me
                frm.Show()
            Case "PRPP" 'Pemakaian Hasil
                Dim frm As New FrmPH
                frm.MdiParent = Me
                frm.Show()
            Case "MSU2"
                Dim frm As New FrmUser
                frm.MdiParent = Me
                frm.Show()
            Case "MSU10"
                Dim frm As New FrmGroup
                frm.MdiParent = Me
                frm.Show()
            Case "MSID1" ' CV
                Dim frm As New FrmCompany
                frm.MdiParent = Me
                frm.Show()
            Case "MSID2" 'Cabang
                Dim frm As New FrmCab
                frm.MdiParent = Me
                frm.Show()
            Case "MSID3"
                Dim frm As New FrmLokasi
                frm.MdiParent = Me
                frm.Show()
            Case "MSID4"
                Dim frm As New FrmSales
                frm.MdiParent = Me
                frm.Show()
            Case "MSPL"
                Dim frm As New FrmCust
                frm.MdiParent = Me
                frm.Show()
            Case "MSSP"
                Dim frm As New FrmSupplier
                frm.MdiParent = Me
                frm.Show()
            Case "MSB1"
                Dim frm As New FrmProduk
                frm.MdiParent = Me
                frm.Show()
            Case "MSB2"
                Dim frm As New FrmProdukUnit
                frm.MdiParent = Me
                frm.Show()
            Case "MSB3"
                Dim frm As New FrmProdukPrice
                frm.MdiParent = Me
                frm.Show()
            Case "MSB4"
                Dim frm As New FrmBOM
                frm.MdiParent = Me
                frm.Show()
            Case "MSB5"
                Dim frm As New FrmProdukSet
                frm.MdiParent = Me
                frm.Show()

            ' The remaining keys follow the same create, attach and show pattern. Case order has
            ' no effect because every key is distinct and only the first match runs.
            Case "LAP42"
                Dim frm As New FrmLapPembelianPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP11"
                Dim frm As New FrmLapReturPembelianPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP21"
                Dim frm As New FrmLapOutSPembelianPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP34"
                Dim frm As New FrmLapHutangPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP12"
                Dim frm As New FrmLapPemasukkanPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP13"
                Dim frm As New FrmLapPengeluaranPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP45"
                Dim frm As New FrmLapPersediaanPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP22"
                Dim frm As New FrmLapPenjualanPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP33"
                Dim frm As New FrmLapCOPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP47"
                Dim frm As New FrmLapSJPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP35"
                Dim frm As New FrmLapPiutangPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP23"
                Dim frm As New FrmLapARAging
                frm.MdiParent = Me
                frm.Show()
            Case "LAP41"
                Dim frm As New FrmLapSPKPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP43"
                Dim frm As New FrmLapSupplyMaterialPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP31"
                Dim frm As New FrmLapPengeluaranMaterialPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP32"
                Dim frm As New FrmLapPemakaianMaterialPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP14"
                Dim frm As New FrmLapProduksiHarianPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP44"
                Dim frm As New FrmLapOutStandingProduksiPrint
                frm.MdiParent = Me
                frm.Show()
            Case "LAP46"
                Dim frm As New FrmLapPemakaianToolsPrint
                frm.MdiParent = Me
                frm.Show()
            Case "MSHP1"
                Dim frm As New FrmBackupRestore
                frm.MdiParent = Me
                frm.Show()
            Case "MSHP3"
                Dim frm As New FrmClosing
                frm.MdiParent = Me
                frm.Show()
            Case "MSU3"
                ' This dialog is not attached to the MDI parent, so it floats above the main
                ' window.
                Dim frm As New FrmLoginC
                ' The label is filled before the dialog opens, so it shows Ps_User as it stands at
                ' the moment of the click.
                frm.LblUser.Text = Ps_User
                ' ShowDialog blocks this handler until the dialog closes, keeping the rest of the
                ' main window unusable meanwhile.
                frm.ShowDialog()
                ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is
                ' released here once the call returns.
                frm.Dispose()
            Case "MSHP2"
                ' Closing the MDI parent first raises closing events on its open child forms; if
                ' any child cancels, this window stays open too.
                Me.Close()
        End Select
    End Sub
End Class
