' Returns the form to an empty entry state, clearing errors, grid rows, inputs, dates, amounts and
' the cached item and supplier fields, then sets several toggles and fNew from G_SettingDefault.
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    Dim fNew As Boolean
    ' The form's default settings (none stored: each reads as 0) and the Save and Delete tool indexes.
    Dim G_SettingDefault(61) As String
    Dim NUAm As Integer = 1, NDel As Integer = 2

    ''' <summary>
    ''' Cached values for the current item and supplier, all of which PClear blanks.
    ''' </summary>
    Dim KodeBrg As String
    Dim KodeSup As String
    Dim NamaSup As String
    Dim Almt As String
    Dim NamaBrg As String
    Dim Spek As String
    Dim Satuan As String
    Dim Merk As String
    Dim Tgl1 As Date
    Dim Tgl2 As Date
    Dim QtyMin As Decimal
    Dim QtyMax As Decimal
    Dim CurBrg As Integer

    Sub PClear()
        ErrProv.Clear()
        DTPO.Rows.Clear()
        ' Val turns the setting text into a number, and any nonzero value becomes True here, so a
        ' setting of 0 leaves the button unchecked.
        RBtn2.Checked = Val(G_SettingDefault(39))
        TBoxNo.Text = ""
        DtpTgl.Value = Now()
        CBoSup.Text = ""
        CBoAddr.Text = ""
        TBoxSPK.Text = ""
        TBoxKet.Text = ""
        DtpDel.Value = Now()
        NUDLama.Text = Val(G_SettingDefault(43))
        CBoJenis.Text = ""
        CEdtDisc.Value = 0
        CEdtDiscA.Value = 0
        CEdtTotal.Value = 0
        CEdtPPN.Value = 0
        CEdtBayar.Value = 0
        KodeSup = ""
        NamaSup = ""
        Almt = ""
        NamaBrg = ""
        Spek = ""
        Satuan = ""
        Merk = ""
        Tgl1 = Now()
        Tgl2 = Now()
        QtyMin = 0
        QtyMax = 0
        KodeBrg = ""
        CurBrg = 0
        ' Same conversion as above: each tool stays disabled unless its setting is nonzero.
        TBarMgr.Tools(NUAm).SharedProps.Enabled = Val(G_SettingDefault(45))
        TBarMgr.Tools(NDel).SharedProps.Enabled = Val(G_SettingDefault(49))
        Me.GrdPO.DisplayLayout.Bands(0).Override.RowSelectors = Val(G_SettingDefault(57))
        fNew = Val(G_SettingDefault(61))
        ' Focus is set last, so typing starts in TBoxNo once every field has been reset.
        TBoxNo.Focus()
    End Sub

End Class
