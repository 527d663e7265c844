' Returns the sample form to a blank entry state: PClear empties or unchecks each input control,
' resets the cached string, date and integer fields, disables the Update and Print toolbar tools,
' clears Merge and focuses the number box.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmSample
    Inherits System.Windows.Forms.Form

    Dim Merge As Boolean
    Dim _No As String
    Dim _Tgl As String
    Dim _Jenis As String
    Dim _Cus As String
    Dim _Dtl As String
    Dim _Prod As String
    Dim _ProdNm As String
    Dim _Mat As String
    Dim _MatNm As String
    Dim _Uk As String
    Dim _Jlh As String
    Dim _Del As String
    Dim _Proses As String

    ''' <summary>
    ''' Date fields cannot be blank, so PClear resets these, like the two date pickers, to the
    ''' current time rather than to an empty value.
    ''' </summary>
    Dim _Tgl1, _Del1 As Date

    ''' <summary>
    ''' PClear zeroes all of these in the same pass that unchecks the form's check boxes.
    ''' </summary>
    Dim _T1, _T2, _D1, _D2, _D3, _D4, _D5, _D6, _D7, _D8, _F1, _F2, _F3, _F4, _F5, _F6, _J1, _J2, _J3, _J4, _J5 As Integer

    Public Sub PClear()
        ' Clearing the error provider first removes validation markers left by the previous entry,
        ' so the blanked fields show no stale errors.
        ErrProv.Clear()
        TBoxNo.Text = ""
        DtpTgl.Value = Now
        DtpDel.Value = Now
        TBoxJlh.Text = ""
        ChkBoxT1.Checked = False
        ChkBoxT2.Checked = False
        ChkBoxD1.Checked = False
        ChkBoxD2.Checked = False
        ChkBoxD3.Checked = False
        ChkBoxD4.Checked = False
        ChkBoxD5.Checked = False
        ChkBoxD6.Checked = False
        ChkBoxD7.Checked = False
        ChkBoxD8.Checked = False
        CBoJenis.Text = ""
        CboCus.Text = ""
        TBoxProduk.Text = ""
        TBoxProdukNama.Text = ""
        TBoxMaterialNama.Text = ""
        TBoxMaterial.Text = ""
        TBoxUkuran.Text = ""
        CBoxProses.Text = ""
        ChkBoxFlute1.Checked = False
        ChkBoxFlute2.Checked = False
        ChkBoxFlute3.Checked = False
        ChkBoxFlute4.Checked = False
        ChkBoxFlute5.Checked = False
        ChkBoxFlute6.Checked = False
        ChkBoxJ1.Checked = False
        ChkBoxJ2.Checked = False
        ChkBoxJ3.Checked = False
        ChkBoxJ4.Checked = False
        ChkBoxJ5.Checked = False
        TBoxWarna.Text = ""
        TBoxKelengkapan.Text = ""
        TboxMasalah.Text = ""
        TboxPeraturan.Text = ""
        TBoxKeterangan.Text = ""

        _No = ""
        _Tgl = ""
        _Jenis = ""
        _Cus = ""
        _Dtl = ""
        _Prod = ""
        _ProdNm = ""
        _Mat = ""
        _MatNm = ""
        _Uk = ""
        _Jlh = ""
        _Del = ""
        _Proses = ""

        _Tgl1 = Now
        _Del1 = Now

        _T1 = 0
        _T2 = 0
        _D1 = 0
        _D2 = 0
        _D3 = 0
        _D4 = 0
        _D5 = 0
        _D6 = 0
        _D7 = 0
        _D8 = 0
        _F1 = 0
        _F2 = 0
        _F3 = 0
        _F4 = 0
        _F5 = 0
        _F6 = 0
        _J1 = 0
        _J2 = 0
        _J3 = 0
        _J4 = 0
        _J5 = 0

        ' Tools are looked up by key, so these strings must match the keys defined in TBarMgr;
        ' both tools stay disabled until other code enables them.
        TBarMgr.Tools("TbUpdate").SharedProps.Enabled = False
        TBarMgr.Tools("TbPrint").SharedProps.Enabled = False
        Merge = False
        ' Focus is set last, after every reset, so the cursor lands in the number box ready for a
        ' new entry.
        TBoxNo.Focus()
    End Sub

End Class
