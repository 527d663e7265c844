' Holds the state of one entry form and returns it to a blank state. PClear re-enables the
' commands and inputs, empties the row table and cached values, fetches a new number and restores
' the grid's editable layout.
Imports MySql.Data.MySqlClient
Imports Usefull
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmMsk
    Inherits System.Windows.Forms.Form

    Dim st As Boolean
    ''' <summary>
    ''' These keys look up buttons in TBarMgr.Tools, so they must match the keys of tools defined on
    ''' that toolbar.
    ''' </summary>
    Dim Cmd_New As String = "Cari", Cmd_save As String = "Save"
    ''' <summary>
    ''' These cached names and codes are all reset to empty strings by PClear.
    ''' </summary>
    Dim nama_part As String
    Dim namaproyek As String
    Dim namaleveransir As String
    Dim sat_masuk As String
    Dim kode_lev As String
    Dim kode_part As String
    Dim kode_proyek As String

    Sub PClear()
        TBarMgr.Tools(Cmd_New).SharedProps.Enabled = True
        TBarMgr.Tools(Cmd_save).SharedProps.Enabled = True

        ErrProv.Clear()
        st = True
        DTMasuk.Rows.Clear()
        CboLokasi.Enabled = True
        CBoJenis.Enabled = True
        CBoDari1.Enabled = True
        CBoDari.Enabled = True
        TBoxNo1.Enabled = True
        Label3.Visible = True
        TBoxCons1.Visible = True
        TBoxNo1.Visible = True
        Label16.Visible = True
        TBoxSPK.Visible = True

        ' A new number is fetched on every clear, so the previously shown number is replaced.
        TBoxNo.Text = F_tra.F_Generate("hmasuk", "0")
        DtpTgl.Value = Now
        CboLokasi.Text = ""
        CBoJenis.Text = "Proyek"
        CBoDari1.Text = "SupplierTentangMasuk"
        CBoDari.Text = ""
        TBoxNo1.Text = ""
        TBoxSj.Text = ""
        TBoxKet.Text = ""
        TBoxSPK.Text = ""
        namaproyek = ""
        namaleveransir = ""
        sat_masuk = ""
        kode_proyek = ""
        kode_part = ""
        nama_part = ""
        kode_lev = ""

        ' The column keys must exist in bands 0 and 1, because qty is made editable again and
        ' No_BM stays hidden.
        With GridMasuk.DisplayLayout
            .Bands(0).Override.RowSelectors = DefaultableBoolean.True
            .Bands(0).Columns("R").Hidden = False
            .Bands(1).Columns("R").Hidden = False
            .Bands(1).Columns("No_BM").Hidden = True
            .Bands(1).Columns("qty").CellActivation = Activation.AllowEdit
        End With
        TBoxNo.Focus()
    End Sub

End Class
