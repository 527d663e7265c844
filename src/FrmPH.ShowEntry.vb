' Loads one production transaction by its NoTrans into the form. A first pass over the matching
' tbph rows fills the header controls and module fields. Only when at least one row exists, a
' second ordered pass over the same rows rebuilds the DTPH detail table. Both passes share one
' open connection and the same parameterised filter, with sSQL appended as extra condition text.
' The result is True when no row matched; in that case the header inputs are locked and saving can
' come back on only when Actived is 5.
Imports System.Drawing.Color
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.OleDb

Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class FrmPH
    ''' <summary>
    ''' Each query is built from mDBPrefix (empty by default) followed by DBName(3). kode_group is
    ''' reused as the edit check at the end of FTampil1.
    ''' </summary>
    Dim Xsql As String, mDBPrefix As String = "", DBName() As String = {"", "", "", "tbph"}, rs As MySqlCommand, kode_group As String, MskKeyPress As Boolean
    ''' <summary>
    ''' These hold the header values of the loaded transaction. Each pass of the first read loop
    ''' overwrites them, so when several rows match, the last row read wins.
    ''' </summary>
    Dim mNoTrans, mJenis, mKdMesin, mKdShift, mSPK, mNmMesin, mOperator, mKet, mJam1, mJam2, mJmlTge, mStoptime As String, mTgl As Date, mTotal, mBagus, mReject As Decimal
    ''' <summary>
    ''' DtLok is searched by Kode to turn the machine code into the Nama shown in CBoLok1.
    ''' </summary>
    Dim DtLok As New DataTable, Actived As Integer
    Function FTampil1(ByVal strtrno As String)
        Dim nUrut As Integer
        ' Both tools start disabled. Only the no-match branch below can turn Add | Save back on,
        ' and Delete stays off either way.
        TBarMgr.Tools("Add | Save").SharedProps.Enabled = False
        TBarMgr.Tools("Delete").SharedProps.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        conn = ClsWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' The number goes in as a parameter, but sSQL is joined as raw text. It must be empty or
        ' start with a valid continuation such as an AND clause.
        Xsql = "Select * From " + mDBPrefix + DBName(3) + " Where NoTrans = @NoTrans " + sSQL
        ' Reset so a value left from an earlier entry is not used by the edit check below.
        kode_group = ""

        Dim myReader As MySqlDataReader
        ' This stays True until a row is read, so True on return means the number was not found.
        Dim Flag As Boolean = True
        Try
            conn.Open()
            rs = New MySqlCommand(Xsql, conn)
            rs.Parameters.AddWithValue("@NoTrans", strtrno)
            myReader = rs.ExecuteReader()
            Do While myReader.Read

                Flag = False
                MskKeyPress = False
                ' Proses1 overwrites this at the end of the same pass, so "D" only remains if
                ' reading Proses1 throws.
                kode_group = "D"
                mNoTrans = strtrno
                mTgl = myReader("Tgl")
                ' Null columns fall back to an empty string here, and numeric ones below fall back
                ' to zero.
                mJenis = IIf(IsDBNull(myReader("NmBarang")) = True, "", myReader("NmBarang"))
                CboProses.Text = IIf(IsDBNull(myReader("Nama")) = True, "", myReader("Nama"))
                mKdMesin = IIf(IsDBNull(myReader("Mesin")) = True, "", myReader("Mesin"))
                mKdShift = IIf(IsDBNull(myReader("Shift")) = True, "", myReader("Shift"))
                mSPK = IIf(IsDBNull(myReader("NoSPK")) = True, "", myReader("NoSPK"))
                mNmMesin = IIf(IsDBNull(myReader("NmMesin")) = True, "", myReader("NmMesin"))
                mOperator = IIf(IsDBNull(myReader("Operator")) = True, "", myReader("Operator"))
                TBoxProduct.Text = IIf(IsDBNull(myReader("Barang")) = True, "", myReader("Barang"))
                TBoxColli.Text = IIf(IsDBNull(myReader("Colli")) = True, "", myReader("Colli"))
                mTotal = IIf(IsDBNull(myReader("Total")) = True, 0, myReader("Total"))
                mBagus = IIf(IsDBNull(myReader("Jumlah")) = True, 0, myReader("Jumlah"))
                mReject = IIf(IsDBNull(myReader("Reject")) = True, 0, myReader("Reject"))
                TBoxStdu.Text = IIf(IsDBNull(myReader("Satuan")) = True, "", myReader("Satuan"))
                mKet = IIf(IsDBNull(myReader("Keterangan")) = True, "", myReader("Keterangan"))
                mJam1 = IIf(IsDBNull(myReader("Jam1")) = True, "", myReader("Jam1"))
                mJam2 = IIf(IsDBNull(myReader("Jam2")) = True, "", myReader("Jam2"))
                mJmlTge = IIf(IsDBNull(myReader("JmlTge")) = True, "", myReader("JmlTge"))
                mStoptime = IIf(IsDBNull(myReader("Stoptime")) = True, "", myReader("Stoptime"))
                DtpTgl.Value = mTgl
                TBoxKet.Text = mKet
                TboxSPK.Text = mSPK
                CBoMesin.Text = mNmMesin
                CBoOperator.Text = mOperator
                CBoJenis.Text = mJenis
                TBoxTotal.Value = mTotal
                TBoxBagus.Value = mBagus
                TBoxReject.Value = mReject
                TboxJ1.Text = mJam1
                TboxJ2.Text = mJam2
                TboxJT.Text = mJmlTge
                TboxJS.Text = mStoptime
                ' The code is quoted straight into the filter expression, and only the first match
                ' is used. For example, machine code M01 with one Kode = M01 row shows that row's
                ' Nama; no match leaves CBoLok1 unchanged.
                Dim MySSelect As DataRow() = DtLok.Select("Kode='" _
                                 + mKdMesin + "'", "kode")
                For Each Dtr As DataRow In MySSelect
                    CBoLok1.Text = Dtr.Item("Nama")
                    Exit For
                Next
                ' This is the same first-match lookup, against DtLok2, turning the shift code into
                ' the text of CBoLok2.
                Dim MySSelect1 As DataRow() = DtLok2.Select("Kode='" _
                                 + mKdShift + "'", "kode")
                For Each Dtr1 As DataRow In MySSelect1
                    CBoLok2.Text = Dtr1.Item("Nama")
                    Exit For
                Next
                kode_group = IIf(IsDBNull(myReader("Proses1")) = True, "", myReader("Proses1"))
            Loop
            myReader.Close()
            If Flag = False Then
                ' This query runs only when the first one found rows. It is ordered by No so the
                ' grid follows the stored order.
                Xsql = "Select * From " + mDBPrefix + DBName(3) + " Where NoTrans = @NoTrans " + sSQL + " order by No"
                rs = New MySqlCommand(Xsql, conn)
                rs.Parameters.AddWithValue("@NoTrans", strtrno)
                myReader = rs.ExecuteReader()
                ' The table is cleared first so rows from a previously shown transaction do not
                ' remain.
                DTPH.Rows.Clear()
                Do While myReader.Read
                    ' Display numbering restarts at 1 on each load. For example, three stored rows
                    ' become 1, 2, 3 whatever their stored No values.
                    nUrut = nUrut + 1
                    Dim DtRow As DataRow = DTPH.NewRow
                    DtRow("No") = nUrut
                    DtRow("Barang") = IIf(IsDBNull(myReader("Barang")) = True, "", myReader("Barang"))
                    DtRow("Mesin") = IIf(IsDBNull(myReader("Mesin")) = True, "", myReader("Mesin"))
                    DtRow("Colli") = IIf(IsDBNull(myReader("Colli")) = True, "", myReader("Colli"))
                    ' Total goes into the Jumlah column, and the stored Jumlah goes into Jumlah_b.
                    DtRow("Jumlah") = IIf(IsDBNull(myReader("Total")) = True, 0, myReader("Total"))
                    DtRow("Jumlah_b") = IIf(IsDBNull(myReader("Jumlah")) = True, 0, myReader("Jumlah"))
                    DtRow("Reject") = IIf(IsDBNull(myReader("Reject")) = True, "", myReader("Reject"))
                    DtRow("Satuan") = IIf(IsDBNull(myReader("Satuan")) = True, "", myReader("Satuan"))
                    DtRow("jam1") = DtRow(14)
                    DtRow("jam2") = DtRow(15)
                    DtRow("jmltge") = DtRow(16)
                    DtRow("stoptime") = DtRow(17)
                    DtRow(12) = DtRow(18)
                    DtRow(13) = DtRow(19)
                    DtRow(18) = 0
                    DtRow(19) = 0
                    DtRow(20) = IIf(IsDBNull(myReader("Stoptime")) = True, 0, myReader("Stoptime"))
                    DtRow(21) = IIf(IsDBNull(myReader("Cuci_Mesin")) = True, 0, myReader("Cuci_Mesin"))
                    DtRow(22) = IIf(IsDBNull(myReader("Proses")) = True, 0, myReader("Proses"))
                    ' Column 23 starts as a copy of the Proses value in column 22.
                    DtRow(23) = DtRow(22)
                    DTPH.Rows.Add(DtRow)
                Loop
                myReader.Close()
            End If
        Catch myerror As Exception
            ' The error is shown but not rethrown. Flag keeps the value it had when the error
            ' occurred, and the connection is still closed below.
            MessageBox.Show("Terjadi Masalah Pada Penampilan Data" + myerror.Message.ToString)
        End Try
        conn.Close()

        ' When no rows were read, kode_group is still the empty string from the reset, so the
        ' check below depends only on Actived being 5.
        If Flag = True Then
            CBoJenis.Enabled = False
            CboProses.Enabled = False
            CBoLok1.Enabled = False
            CBoLok2.Enabled = False
            TboxSPK.Enabled = False
            TBoxTotal.Enabled = False
            TBoxBagus.Enabled = False
            TBoxReject.Enabled = False
            If kode_group <> "D" And Actived = 5 Then
                TBarMgr.Tools("Add | Save").SharedProps.Enabled = True
                GridPH.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            Else
                GridPH.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
            End If
        End If
        Me.Cursor = Cursors.Default
        ' Callers get True when the number was not found and False when it was loaded.
        Return (Flag)
    End Function
End Class
