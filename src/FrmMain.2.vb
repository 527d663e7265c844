Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each Case string must equal the Key of a tool in utamaTbar exactly, case included. A key
    ''' with no matching Case falls through the Select and the click does nothing.
    ''' </summary>
    Private Sub utamaTbar_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles utamaTbar.ToolClick
        Select Case e.Tool.Key
            Case "btnPO"
                Dim frm As New FrmPO
                ' MdiParent must be set before Show so the window opens inside the main window.
                ' Setting it requires this form to be an MDI container, otherwise an
                ' ArgumentException is thrown.
                frm.MdiParent = Me
                frm.Show()
            Case "btnPOR"
                Dim frm As New FrmPOR
                frm.MdiParent = Me
                frm.Show()
            Case "btnPSL" 'Tutup Pembelian
                Dim frm As New FrmPerlunasanPO
                frm.MdiParent = Me
                frm.Show()
            Case "btnTTPO"
                Dim frm As New FrmTTPO
                frm.MdiParent = Me
                frm.Show()
            ' This key has a space and no "btn" prefix, and it must stay that way to match its
            ' tool.
            Case "Stock Check"
                Dim frm As New FrmMsk
                frm.MdiParent = Me
                frm.Show()
            Case "btnBarangKeluar"
                Dim frm As New FrmKeluar
                frm.MdiParent = Me
                frm.Show()
            Case "btnCO"
                Dim frm As New FrmCO
                frm.MdiParent = Me
                frm.Show()
            Case "btnSJ"
                ' Application.OpenForms lists every open form in the application, not only this
                ' window's children, so a FrmSJ shown anywhere counts as already open.
                Dim collection As FormCollection = Application.OpenForms
                ' FrmSJ is the only window kept to a single instance. Every other case creates a
                ' new one on each click.
                If collection.OfType(Of FrmSJ)().Any Then
                    ' The lookup goes by the form's Name, not its type, so it finds the window
                    ' only while FrmSJ keeps the Name "FrmSJ". The type check above does not
                    ' guarantee that.
                    Dim openForm As Form = collection.Item("FrmSJ")
                    ' Activate only brings the existing window to the front. Its fields and state
                    ' stay as the user left them.
                    openForm.Activate()
                Else
                    Dim frm As New FrmSJ
                    frm.MdiParent = Me
                    frm.Show()
                End If
            Case "btnInvoice"
                Dim frm As New FrmFaktur
                frm.MdiParent = Me
                frm.Show()
            Case "btnPSI" ' Perlunasan Faktur
                Dim frm As New FrmPerlunasanFaktur
                frm.MdiParent = Me
                frm.Show()
            Case "btnTT"
                Dim frm As New FrmTT
                frm.MdiParent = Me
                frm.Show()
            Case "btnSample"
                Dim frm As New FrmSample
                frm.MdiParent = Me
                frm.Show()
            Case "btnPC"
                Dim frm As New FrmSPK
                frm.MdiParent = Me
                frm.Show()
            Case "btnSupplyMaterial"
                Dim frm As New FrmSM
                frm.MdiParent = Me
                frm.Show()
            Case "btnPH" 'Pemakaian Hasil
                Dim frm As New FrmPH
                frm.MdiParent = Me
                frm.Show()
            Case "btnUser"
                Dim frm As New FrmUser
                frm.MdiParent = Me
                frm.Show()
            Case "btnGroupUser"
                Dim frm As New FrmGroup
                frm.MdiParent = Me
                frm.Show()
            Case "btnCompany" ' CV
                Dim frm As New FrmCompany
                frm.MdiParent = Me
                frm.Show()
            Case "btnBranch" 'Cabang
                Dim frm As New FrmCab
                frm.MdiParent = Me
                frm.Show()
            Case "btnDepartement"
                Dim frm As New FrmLokasi
                frm.MdiParent = Me
                frm.Show()
            Case "btnSales"
                Dim frm As New FrmSales
                frm.MdiParent = Me
                frm.Show()
            Case "btnCust"
                Dim frm As New FrmCust
                frm.MdiParent = Me
                frm.Show()
            Case "btnSupplier"
                Dim frm As New FrmSupplier
                frm.MdiParent = Me
                frm.Show()
            Case "btnProduk"
                Dim frm As New FrmProduk
                frm.MdiParent = Me
                frm.Show()
            Case "btnPU"
                Dim frm As New FrmProdukUnit
                frm.MdiParent = Me
                frm.Show()
            Case "btnPH2"
                Dim frm As New FrmProdukPrice
                frm.MdiParent = Me
                frm.Show()
            Case "btnBOM"
                Dim frm As New FrmBOM
                frm.MdiParent = Me
                frm.Show()
            Case "btnPS"
                Dim frm As New FrmProdukSet
                frm.MdiParent = Me
                frm.Show()

            Case "btnLaporanPembelian"
                Dim frm As New FrmLapPembelianPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanReturPembelian"
                Dim frm As New FrmLapReturPembelianPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanOutSPembelian"
                Dim frm As New FrmLapOutSPembelianPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanSupplier"
                Dim frm As New FrmLapHutangPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanBarangMasuk"
                Dim frm As New FrmLapPemasukkanPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanBarangKeluar"
                Dim frm As New FrmLapPengeluaranPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanStock"
                Dim frm As New FrmLapPersediaanPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanPenjualan"
                Dim frm As New FrmLapPenjualanPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanARCO"
                Dim frm As New FrmLapCOPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanARSJ"
                Dim frm As New FrmLapSJPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanARInvoice"
                Dim frm As New FrmLapPiutangPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanARAging"
                Dim frm As New FrmLapARAging
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanPengontrolanProduksi"
                Dim frm As New FrmLapSPKPrint
                frm.MdiParent = Me
                frm.Show()
            ' From here on, the report opened is fixed by the form created in each case, not by
            ' the wording of its key. Change a key and its toolbar tool together.
            Case "btnLaporanPengikatanPolis"
                Dim frm As New FrmLapSupplyMaterialPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanKeputusanPenerimaanProduksi"
                Dim frm As New FrmLapPengeluaranMaterialPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanPenyerahanBuktiPolis"
                Dim frm As New FrmLapPemakaianMaterialPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanPengirimanPolis"
                Dim frm As New FrmLapProduksiHarianPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnLaporanPemberianPolis"
                Dim frm As New FrmLapOutStandingProduksiPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnPemakaianTools"
                Dim frm As New FrmLapPemakaianToolsPrint
                frm.MdiParent = Me
                frm.Show()
            Case "btnBackupDB"
                Dim frm As New FrmBackupRestore
                frm.MdiParent = Me
                frm.Show()
            Case "btnClosing"
                Dim frm As New FrmClosing
                frm.MdiParent = Me
                frm.Show()
        End Select
    End Sub
End Class
