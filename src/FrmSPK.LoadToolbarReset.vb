' Prepares the SPK form when it opens, handles its toolbar, and resets it to a blank entry state.
' On load it applies group rights, resets the shared fields and adds columns to DtProses and
' DtBom. It then opens one MySQL connection to fill DtSJ and DtProd from the formcode and product
' tables, and finishes by calling PClear. PClear empties every data table, DtSJ and DtProd
' included, and rebuilds the default process rows. Toolbar clicks go by the tool's position to
' PClear, PGrid, ProsesData, a print form or closing.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win

Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

    Private Sub FrmSPK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Group rights are applied first; the lines after it then force Tdel off and turn Tprint
        ' on only when otority is exactly "ADMIN".
        Call clWELTEVIKUsr.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools.Item("Tdel").SharedProps.Enabled = False
        If otority = "ADMIN" Then TBarMgr.Tools.Item("Tprint").SharedProps.Enabled = True Else TBarMgr.Tools.Item("Tprint").SharedProps.Enabled = False

        TTips.SetToolTip(TBoxNo, "F12 untuk window cari")

        p_FSPK = True
        formlevel = "SPK"
        ' kodecab is the form code for this branch; TBoxCons1 gets the code for "00" the same way.
        kodecab = clWELTEVIKTra.F_formcode(KodeCabang)
        TBoxCons.Text = kodecab
        TBoxCons1.Text = clWELTEVIKTra.F_formcode("00")

        ErrProv.Clear()
        pilkode = "" : pil_pic = ""
        tgl_input = ""
        no_spk = "" : no_sjual = "" : no_so = "" : no_kons = "" : tgl_spk = "" : tgl_jawal = "" : tgl_kirim = ""
        tot_item = 0 : jlh_total = 0
        urut_no = Now : kode_item = "" : pake_so = 0
        no_nomc = ""
        no_batch = ""

        ' Only these columns are added here, yet PClear also writes proses, ket, stsaktif and
        ' idmc, so those must already exist on DTProses.
        DtProses.Columns.Add("no_urut")
        DtProses.Columns.Add("kode")
        DtBom.Columns.Add("no_urut")
        DtBom.Columns.Add("kode")
        DtBom.Columns.Add("ukuran")

        conk = clWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            conk.Open()

            ' The branch code is passed as a parameter, and the newest kodek comes first; each row
            ' copies the same value into both kodek and sjc, with NULL becoming "".
            lanjutan = "select kodek from formcode where cab=@cab and formcode.`form`='SJ' order by kodek DESC"
            cmdk = New MySqlCommand(lanjutan, conk)
            cmdk.Parameters.AddWithValue("@cab", kodecab)
            readerk = cmdk.ExecuteReader
            While readerk.Read
                Dim Dtabel = DtSJ.NewRow()
                Dtabel("kodek") = IIf(IsDBNull(readerk.Item("kodek")), "", readerk.Item("kodek"))
                Dtabel("sjc") = IIf(IsDBNull(readerk.Item("kodek")), "", readerk.Item("kodek"))
                DtSJ.Rows.Add(Dtabel)
            End While
            readerk.Close()


            ' Lists active product codes in the 'Bahan Isi' category whose name contains 'Barang
            ' Selongsong', in code order.
            lanjutan = "SELECT kode as kodek FROM product where cat='Bahan Isi' and nama like '%Barang Selongsong%' and diskontinyu='N' order by kode"
            cmdk = New MySqlCommand(lanjutan, conk)
            readerk = cmdk.ExecuteReader
            While readerk.Read
                Dim Dtabel = DtProd.NewRow()
                Dtabel("kodep") = IIf(IsDBNull(readerk.Item("kodek")), "", readerk.Item("kodek"))
                DtProd.Rows.Add(Dtabel)
            End While
            readerk.Close()

            ' Runs when TBoxmcf has text, or when the user is not "admin" and namahead is not
            ' "kepala bagian". Both checks ignore case and spaces, so user " Admin" with empty
            ' TBoxmcf skips this query.
            If TBoxmcf.Text.Trim <> "" Or (Ps_User.ToLower.Trim <> "admin" And namahead.ToLower.Trim <> "kepala bagian") = True Then
                ' The WHERE on notif.stsaktif keeps only products that have an active notif row,
                ' newest notif first; codes may repeat ones already added, and no NULL check is
                ' made here.
                lanjutan = "select product.kode as kodeb from product left join notif on product.kode=notif.kodeb where product.cat='Bahan Isi' and product.diskontinyu='N' and notif.stsaktif='Y' order by notif.id desc"
                cmdp = New MySqlCommand(lanjutan, conk)
                readerp = cmdp.ExecuteReader
                While readerp.Read
                    Dim Dtabel = DtProd.NewRow()
                    Dtabel("kodep") = readerp.Item("kodeb")
                    DtProd.Rows.Add(Dtabel)
                End While
                readerp.Close()

            End If


        Catch ex As Exception
            ' A failed query only shows its message; loading goes on, and the connection is closed
            ' after the Try either way.
            MessageBox.Show("Error : " & ex.Message)

        End Try

        conk.Close()
        Call PClear()

    End Sub

    Private Sub TBarMgr_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Branches on the tool's index in the toolbar collection, so reordering tools changes
        ' which action runs.
        Select Case e.Tool.Index
            Case 0 ' Cancel
                PClear()
            Case 1 ' refresh
                Call PGrid("")
            Case 2 ' Pencarian
                ' The search passes an extra SQL condition to PGrid; refresh passes none.
                Call PGrid("and (spk.no_spk like '%%' or spk.no_costing='' or spk.poc='')")
            Case 3 ' Print
                ' The print form opens as a child of the same MDI parent, with the current form
                ' code and Ps_ap11.
                Dim fFSOPrint As New FrmSPKPrint
                Dim fc As FrmMain = Me.MdiParent
                fFSOPrint.strcons = TBoxCons.Text
                fFSOPrint.intfprint = Ps_ap11
                fFSOPrint.MdiParent = fc
                fFSOPrint.Show()
            Case 4 'Close
                Me.Close()
            Case 5 ' Save
                Call ProsesData("")
        End Select
    End Sub

    ''' <summary>
    ''' Puts the form back into an empty entry state: save and delete are disabled, all four tables
    ''' are emptied, and the fields and shared variables are blanked.
    ''' </summary>
    Sub PClear()
        TBarMgr.Tools.Item("Tsave").SharedProps.Enabled = False
        TBarMgr.Tools.Item("Tdel").SharedProps.Enabled = False

        ErrProv.Clear()
        FlgIns = True
        DTProses.Rows.Clear()
        DtBom.Rows.Clear()
        DtProd.Rows.Clear()
        DtSJ.Rows.Clear()

        ' Builds eleven fixed process rows, where no_urut and idmc are y + 1, so y = 4 gives row 5
        ' "5 SEALER"; every row starts active with "Y" and an empty ket.
        For y = 0 To 10
            Dim Dtabel = DTProses.NewRow()
            Dtabel("no_urut") = y + 1
            If y = 0 Then
                Dtabel("proses") = "1 WFT SCREEN"
            ElseIf y = 1 Then
                Dtabel("proses") = "2 SETTING"
            ElseIf y = 2 Then
                Dtabel("proses") = "3 CUTTING"
            ElseIf y = 3 Then
                Dtabel("proses") = "4 SLITTER"
            ElseIf y = 4 Then
                Dtabel("proses") = "5 SEALER"
            ElseIf y = 5 Then
                Dtabel("proses") = "6 PRINTING"
            ElseIf y = 6 Then
                Dtabel("proses") = "7 EMBOSSING INITIAL"
            ElseIf y = 7 Then
                Dtabel("proses") = "8 EMBOSSING FINAL"
            ElseIf y = 8 Then
                Dtabel("proses") = "9 LAMINATING"
            ElseIf y = 9 Then
                Dtabel("proses") = "10 SCORING"
            ElseIf y = 10 Then
                Dtabel("proses") = "11 PACKING"
            End If
            Dtabel("ket") = ""
            Dtabel("stsaktif") = "Y"
            Dtabel("idmc") = y + 1
            DTProses.Rows.Add(Dtabel)
        Next

        TBoxNo.Text = ""
        DtpTgl.Value = Now
        RBtnJ1.Checked = True

        TBoxCO.Text = ""
        DtpKirim.Value = Now
        TBoxProduct.Text = ""
        TBoxNama.Text = ""
        TBoxTipe.Text = ""
        TBoxStok.Value = 0
        TBoxStdu.Text = ""
        TBoxUkuran.Text = ""
        TBoxNoMC.Text = ""
        RBtn1.Checked = True
        TBoxJlh.Value = 0
        TboxJlhCO.Value = 0
        TboxPelanggan.Text = ""
        TBoxAlamat.Text = ""
        TBoxSF.Text = ""
        TBoxSFJ.Text = ""
        TBoxJP1.Text = ""
        TBoxUJ1.Text = ""
        TBoxUP.Text = ""
        TBoxUP1.Text = ""
        TBoxJP.Text = ""
        TBoxProduk1.Text = ""
        TBoxNama1.Text = ""
        TBoxCruise.Text = ""
        TboxProses.Text = ""
        TBoxKet.Text = ""
        TBoxCO.Enabled = True
        TBoxProduct.Enabled = True
        TBoxProduct.Enabled = True
        TBoxUJ1.Enabled = True
        TBoxUP1.Enabled = True
        TBoxKDesign.Text = ""
        TBoxKFilm.Text = ""
        TBoxKPisau.Text = ""

        pilkode = "" : pil_pic = ""
        no_spk = "" : no_sjual = "" : no_so = "" : no_kons = "" : tgl_spk = "" : tgl_jawal = "" : tgl_kirim = ""
        status_rs = "" : status_edit = "" : statuscetak = ""
        tot_item = 0 : jlh_total = 0
        urut_no = Now : kode_item = "" : pake_so = 0
        no_nomc = ""
        no_batch = "" : kdao = "" : nokalkulasi = ""
        tglkali = Now : tglspk = Now
        sisaqty = 0
        lanjutan = ""
        TBoxKdPro.Text = ""
        TBoxNmaProv.Text = ""
        TBoxNmaKota.Text = ""
        no_kons = "" : nokalkulasi = "" : statusproses = "" : flag_ulang = ""
        c1ps = 0
        c2ps = 0


        ' Any error while hiding the row selectors of both grids is ignored, so the reset still
        ' finishes.
        Try
            GrdBahan.DisplayLayout.Bands(0).Override.RowSelectors = DefaultableBoolean.False
            GrdBahanUlang.DisplayLayout.Bands(0).Override.RowSelectors = DefaultableBoolean.False
        Catch ex As Exception

        End Try

        ' Focus returns to the number box, where F12 opens the search window.
        TBoxNo.Focus()


    End Sub

End Class
