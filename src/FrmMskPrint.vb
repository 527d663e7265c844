' Lets the user pick a range of request numbers, loads the matching request rows into the DatReq
' table of a dataset, and shows them in a report viewer. Two text boxes hold the two ends of the
' range. F2 or a right click fills a box from a browse dialog, and F3 checks the value with CekNo1
' against masreqfrm before moving focus on. BtnPreview rejects a reversed range, runs one query on
' a connection from config, refills DSWH1 and binds it to RptFrmMasukPrint. Print and export
' depend on intfprint, which, like strpes and strcons, is public and not assigned in this form.
Option Strict Off
Option Explicit On

Imports MySql.Data.MySqlClient

Public Class FrmMskPrint
    Dim config As New WELTEVIK
    Dim WELTEVIKTra As New WELTEVIKTra
    ''' <summary>
    ''' strpes is the error text shown when the range is reversed; strcons is passed unchanged to
    ''' the report's KodeCfg parameter.
    ''' </summary>
    Public strpes, strcons As String
    ''' <summary>
    ''' Only the value 1 shows the viewer's print and export buttons; any other value hides them.
    ''' </summary>
    Public intfprint As Integer
    ''' <summary>
    ''' Holds the DatReq table that BtnPreview clears and refills before each report is bound.
    ''' </summary>
    Public DSWH1 As New DSWH
    ' No prefix before the request table's name.
    Dim DBPrefix As String = ""

    ''' <summary>
    ''' Runs on every activation, so focus returns to the first range box each time the form is
    ''' brought forward.
    ''' </summary>
    Private Sub FrmMskPrint_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxNo1.Focus()
    End Sub

    Private Sub FrmMskPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The cast assumes the form is opened as an MDI child of FrmMain; the width is capped at
        ' 499 or at the parent's width, whichever is smaller.
        Dim FrmUtama As FrmMain = MdiParent
        If FrmUtama.Width >= 499 Then
            Size = New Size(499, 387)
        Else
            Size = New Size(FrmUtama.Width, 387)
        End If
        TTips.SetToolTip(TBoxNo1, "Pilih Nilai")
        TTips.SetToolTip(TBoxNo2, "Pilih Nilai")
    End Sub

    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' The collapsed state is detected by an exact height of 71. Any other height takes the
        ' Else branch and resets the box to 71 with a padding of 36.
        If UltraGroupBox1.Height = 71 Then
            UltraGroupBox1.Height = 36
            LblMin.Text = "Maximise"
            CRptV.DockPadding.Top = 0
        Else
            LblMin.Text = "Minimize"
            UltraGroupBox1.Height = 71
            CRptV.DockPadding.Top = 36
        End If
    End Sub

    Private Sub TBoxNo1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Whatever the browse dialog returns replaces the box text.
            TBoxNo1.Text = FrmBrowse.FBrw("reqfmnoID", TBoxNo1.Text)
        End If
    End Sub

    Private Sub TBoxNo1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F2 Then
            TBoxNo1.Text = FrmBrowse.FBrw("reqfmnoID", TBoxNo1.Text)
        End If
        ' An empty box skips the lookup and only moves focus. A found number is copied into
        ' TBoxNo2, so pressing F3 once gives a one-number range, for example A001 to A001.
        If e.KeyCode = Keys.F3 Then
            If TBoxNo1.Text.Trim <> "" Then
                ' CekNo1 returns True when the number is NOT present, so this branch handles an
                ' unknown number.
                If CekNo1(TBoxNo1.Text) = True Then
                    ErrProv.SetError(TBoxNo1, "kode tidak ditemukan...")
                    TBoxNo1.Text = ""
                    TBoxNo1.Focus()
                    Exit Sub
                Else
                    ErrProv.SetError(TBoxNo1, "")
                    TBoxNo2.Text = TBoxNo1.Text
                End If
            End If
            TBoxNo2.Focus()
        End If

    End Sub
    Private Sub TBoxNo2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo2.Text = FrmBrowse.FBrw("reqfmnoID", TBoxNo2.Text)
        End If
    End Sub

    Private Sub TBoxNo2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.F2 Then
            TBoxNo2.Text = FrmBrowse.FBrw("reqfmnoID", TBoxNo2.Text)
        End If
        If e.KeyCode = Keys.F3 Then
            If TBoxNo2.Text.Trim <> "" Then
                ' Same lookup as the first box, but nothing is copied, and focus goes to
                ' BtnPreview on success.
                If CekNo1(TBoxNo2.Text) = True Then
                    ErrProv.SetError(TBoxNo2, "kode tidak ditemukan...")
                    TBoxNo2.Text = ""
                    TBoxNo2.Focus()
                    Exit Sub
                End If
                ErrProv.SetError(TBoxNo2, "")
            End If
            BtnPreview.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Returns True when COUNT finds no row with reqfmnoID equal to stX, and False when at least
    ''' one exists. If the query throws, the message is shown and HslCek stays 0, so the result is
    ''' also True.
    ''' </summary>
    Private Function CekNo1(ByVal stX As String) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim cn As New MySqlConnection
        cn = config.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim Strq, nCek As String
        Dim Ds As MySqlDataReader
        Dim HslCek As Integer = 0
        Dim HCek As Boolean = True
        Strq = "SELECT COUNT(reqfmnoID) FROM " & DBPrefix & "masreqfrm " & _
        "WHERE reqfmnoID=@No"
        Try
            cn.Open()
            Dim Cmd As New MySqlCommand(Strq, cn)
            Cmd.Parameters.AddWithValue("@No", stX)
            Ds = Cmd.ExecuteReader
            Do While Ds.Read
                ' The column is read by its unaliased expression name, so the SQL text and this
                ' key must match exactly.
                HslCek = IIf(IsDBNull(Ds.Item("COUNT(reqfmnoID)")) = True, 0, Ds.Item("COUNT(reqfmnoID)"))
            Loop
            Ds.Close()
        Catch ex As Exception
            MessageBox.Show("Error : " & ex.Message)
        End Try
        cn.Close()
        ' HCek starts True and flips to False only for a positive count.
        If HslCek > 0 Then HCek = False
        Me.Cursor = Cursors.Default
        Return HCek
    End Function

    Private Sub Btnexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' This is a string comparison, not a numeric one, so "9" sorts after "10". An empty
        ' TBoxNo2 with a non-empty TBoxNo1 also counts as reversed, which means the unfiltered
        ' query below runs only when TBoxNo1 is blank.
        If TBoxNo2.Text.Trim < TBoxNo1.Text Then
            ErrProv.SetError(TBoxNo1, strpes)
            TBoxNo1.Focus()
            Exit Sub
        End If
        Dim cn As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim Strq, StrF As String
        Dim Ds As MySqlDataReader
        Dim BN As DataRow
        StrF = ""
        cn = config.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            cn.Open()
            ' With either end blank, no range or Keterangan filter applies, and every joined
            ' request row is selected.
            If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                ' The three SELECTs are identical and joined with UNION, not UNION ALL, so the
                ' result is their distinct rows. The INNER JOINs drop requests that have no
                ' matching supplier, category or unit.
                StrF = "SELECT masreqfrm.*, fstkatbarang.barkat, fstsupplier.supkode, fstsupplier.supnama, fstsatuan.satkode, fstsatuan.satnama " & _
                "FROM " & DBPrefix & "masreqfrm INNER JOIN fstsupplier " & _
                "ON masreqfrm.suppokode=fstsupplier.supkode " & _
                "INNER JOIN fstkatbarang " & _
                "ON masreqfrm.reqfrmbarkat=fstkatbarang.barkode " & _
                "INNER JOIN fstsatuan " & _
                "ON masreqfrm.reqfrmsatkode=fstsatuan.satkode UNION "
                StrF = StrF & "SELECT masreqfrm.*, fstkatbarang.barkat, fstsupplier.supkode, fstsupplier.supnama, fstsatuan.satkode, fstsatuan.satnama " & _
                "FROM " & DBPrefix & "masreqfrm INNER JOIN fstsupplier " & _
                "ON masreqfrm.suppokode=fstsupplier.supkode " & _
                "INNER JOIN fstkatbarang " & _
                "ON masreqfrm.reqfrmbarkat=fstkatbarang.barkode " & _
                "INNER JOIN fstsatuan " & _
                "ON masreqfrm.reqfrmsatkode=fstsatuan.satkode UNION "
                StrF = StrF & "SELECT masreqfrm.*, fstkatbarang.barkat, fstsupplier.supkode, fstsupplier.supnama, fstsatuan.satkode, fstsatuan.satnama " & _
                "FROM " & DBPrefix & "masreqfrm INNER JOIN fstsupplier " & _
                "ON masreqfrm.suppokode=fstsupplier.supkode " & _
                "INNER JOIN fstkatbarang " & _
                "ON masreqfrm.reqfrmbarkat=fstkatbarang.barkode " & _
                "INNER JOIN fstsatuan " & _
                "ON masreqfrm.reqfrmsatkode=fstsatuan.satkode"
            Else
                ' BETWEEN is inclusive at both ends and compares the IDs as the column type does.
                ' Only rows with Keterangan='y' are kept in this branch.
                StrF = "SELECT masreqfrm.*, fstkatbarang.barkat, fstsupplier.supkode, fstsupplier.supnama, fstsatuan.satkode, fstsatuan.satnama " & _
                "FROM " & DBPrefix & "masreqfrm INNER JOIN fstsupplier " & _
                "ON masreqfrm.suppokode=fstsupplier.supkode " & _
                "INNER JOIN fstkatbarang " & _
                "ON masreqfrm.reqfrmbarkat=fstkatbarang.barkode " & _
                "INNER JOIN fstsatuan " & _
                "ON masreqfrm.reqfrmsatkode=fstsatuan.satkode " & _
                "WHERE masreqfrm.reqfmnoID BETWEEN @No1 AND @No2 AND masreqfrm.Keterangan='y' UNION "
                StrF = StrF & "SELECT masreqfrm.*, fstkatbarang.barkat, fstsupplier.supkode, fstsupplier.supnama, fstsatuan.satkode, fstsatuan.satnama " & _
                "FROM " & DBPrefix & "masreqfrm INNER JOIN fstsupplier " & _
                "ON masreqfrm.suppokode=fstsupplier.supkode " & _
                "INNER JOIN fstkatbarang " & _
                "ON masreqfrm.reqfrmbarkat=fstkatbarang.barkode " & _
                "INNER JOIN fstsatuan " & _
                "ON masreqfrm.reqfrmsatkode=fstsatuan.satkode " & _
                "WHERE masreqfrm.reqfmnoID BETWEEN @No1 AND @No2 AND masreqfrm.Keterangan='y' UNION "
                StrF = StrF & "SELECT masreqfrm.*, fstkatbarang.barkat, fstsupplier.supkode, fstsupplier.supnama, fstsatuan.satkode, fstsatuan.satnama " & _
                "FROM " & DBPrefix & "masreqfrm INNER JOIN fstsupplier " & _
                "ON masreqfrm.suppokode=fstsupplier.supkode " & _
                "INNER JOIN fstkatbarang " & _
                "ON masreqfrm.reqfrmbarkat=fstkatbarang.barkode " & _
                "INNER JOIN fstsatuan " & _
                "ON masreqfrm.reqfrmsatkode=fstsatuan.satkode " & _
                "WHERE masreqfrm.reqfmnoID BETWEEN @No1 AND @No2 AND masreqfrm.Keterangan='y'"
            End If

            Dim Cmd As New MySqlCommand(StrF, cn)
            ' Both parameters are added in every case. The unfiltered query does not reference
            ' them.
            Cmd.Parameters.AddWithValue("@No1", TBoxNo1.Text)
            Cmd.Parameters.AddWithValue("@No2", TBoxNo2.Text)
            Ds = Cmd.ExecuteReader
            ' Clearing first means rows from an earlier preview never mix with the new result, and
            ' a query that returns nothing leaves an empty report.
            DSWH1.Tables("DatReq").Clear()
            Do While Ds.Read
                BN = DSWH1.Tables("DatReq").NewRow
                ' The values are written by column position 0 to 14, so this order must match the
                ' DatReq schema the report uses. Nulls become "" except columns 11 and 13, which
                ' become 0.
                BN.Item(0) = IIf(IsDBNull(Ds.Item("reqfmnoID")) = True, "", Ds.Item("reqfmnoID"))
                ' This is the one field copied without a null check, so a DBNull date passes
                ' through as is.
                BN.Item(1) = Ds.Item("reqfrmtgl")
                BN.Item(2) = IIf(IsDBNull(Ds.Item("barnama")) = True, "", Ds.Item("barnama"))
                BN.Item(3) = IIf(IsDBNull(Ds.Item("reqfmjml")) = True, "", Ds.Item("reqfmjml"))
                BN.Item(4) = IIf(IsDBNull(Ds.Item("barberhgn")) = True, "", Ds.Item("barberhgn"))
                BN.Item(5) = IIf(IsDBNull(Ds.Item("barminsto")) = True, "", Ds.Item("barminsto"))
                BN.Item(6) = IIf(IsDBNull(Ds.Item("reqfrmjualdr")) = True, "", Ds.Item("reqfrmjualdr"))
                BN.Item(7) = IIf(IsDBNull(Ds.Item("reqfrmkemperun")) = True, "", Ds.Item("reqfrmkemperun"))
                BN.Item(8) = IIf(IsDBNull(Ds.Item("reqfrmhrgakh")) = True, "", Ds.Item("reqfrmhrgakh"))
                BN.Item(9) = IIf(IsDBNull(Ds.Item("barmaksto")) = True, "", Ds.Item("barmaksto"))
                BN.Item(10) = IIf(IsDBNull(Ds.Item("supnama")) = True, "", Ds.Item("supnama"))
                BN.Item(11) = IIf(IsDBNull(Ds.Item("reqhrgbeli")) = True, 0, Ds.Item("reqhrgbeli"))
                BN.Item(12) = IIf(IsDBNull(Ds.Item("barsatkode")) = True, "", Ds.Item("barsatkode"))
                BN.Item(13) = IIf(IsDBNull(Ds.Item("reqfrmharga")) = True, 0, Ds.Item("reqfrmharga"))
                BN.Item(14) = IIf(IsDBNull(Ds.Item("reqketerangan")) = True, "", Ds.Item("reqketerangan"))
                DSWH1.Tables("DatReq").Rows.Add(BN)
            Loop : Ds.Close()
        Catch ex As Exception
            ' On failure the report is not rebuilt, and the viewer keeps whatever it showed
            ' before.
            MessageBox.Show("Error : " & ex.Message)
            cn.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        cn.Close()
        Dim Rptdok As RptFrmMasukPrint = New RptFrmMasukPrint
        ' The date part is zero-padded to yyyyMMdd, and hours, minutes and seconds to two digits. For
        ' example, 09:05:07 on 3 March 2024 gives "20240303 | 090507".
        Dim tTeksPer As String = "DAFTAR PENERIMAAN BARANG MASUK | " &
            Ps_comID.ToUpper.Trim & " | " & Now.Year & Microsoft.VisualBasic.Right("00" & (Now.Month), 2) & Microsoft.VisualBasic.Right("00" & Now.Day, 2) & " | " & _
        Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("00" & Now.TimeOfDay.Seconds, 2)
        ' The binding happens after the connection is closed, because the report reads only the
        ' in-memory DSWH1.
        Rptdok.SetDataSource(DSWH1)
        Rptdok.SetParameterValue("NmPT", tTeksPer)
        Rptdok.SetParameterValue("KodeCfg", strcons)
        ' The report is bound and shown using the rows DatReq holds at that point.
        CRptV.Visible = True
        SetReportSource(CRptV, Rptdok)
        ' The flag is read on each preview, so changing intfprint takes effect the next time the
        ' report is built.
        If intfprint = 1 Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If
        Me.Cursor = Cursors.Default
    End Sub

End Class
