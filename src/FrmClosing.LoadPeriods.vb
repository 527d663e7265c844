' Loads the closing periods recorded for this application into the period picker when the form
' opens. FormLoad first builds the columns of DtPeriod, DtSetItemsev and DtBranch. It then fills
' DtPeriod from the sysparvar table and binds it to CboPeriode, so the columns must exist before
' the reader adds rows.
Imports MySql.Data.MySqlClient
Partial Public Class FrmClosing
    Inherits System.Windows.Forms.Form

    Private Sub FormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        TTips.SetToolTip(CboPeriode, "Pilih Periode")
        TTips.SetToolTip(BtnOk, "Tekan Tombol Ini Untuk Melakukan Tutup Buku")
        TTips.SetToolTip(BtnExit, "Tekan Tombol Ini Untuk Keluar")
        Dim cloumn1 As New DataColumn
        Dim cloumn2 As New DataColumn
        Dim cloumn3 As New DataColumn
        Dim cloumn4 As New DataColumn
        Dim cloumn5 As New DataColumn
        Dim cloumn6 As New DataColumn
        Dim cloumn7 As New DataColumn
        Dim cloumn8 As New DataColumn
        Dim cloumn9 As New DataColumn

        cloumn1.Caption = "ID Bulan"
        cloumn2.Caption = "Nama Bulan"
        cloumn3.Caption = "Tahun"
        cloumn4.Caption = "Bulan"
        ' Periode and Tahun hold integers; the other columns keep the DataColumn default type of
        ' String, so Kode, Qty, Start and End store their values as text.
        cloumn1.DataType = Type.GetType("System.Int32")
        cloumn5.Caption = "Tahun"
        cloumn2.DataType = Type.GetType("System.Int32")
        cloumn6.Caption = "Quarter"
        ' The names BtnOk reads the chosen period by (FrmClosing.RunClosing.vb).
        cloumn1.ColumnName = "Periode"
        cloumn2.ColumnName = "Tahun"
        cloumn3.ColumnName = "Kode"
        cloumn4.ColumnName = "Qty"
        cloumn5.ColumnName = "Start"
        cloumn6.ColumnName = "End"

        cloumn7.Caption = "Subject"
        cloumn8.Caption = "Kode Item"
        cloumn9.Caption = "BranID"

        DtPeriod.Columns.Add(cloumn1)
        DtPeriod.Columns.Add(cloumn2)
        DtPeriod.Columns.Add(cloumn3)
        DtPeriod.Columns.Add(cloumn4)
        DtPeriod.Columns.Add(cloumn5)
        DtPeriod.Columns.Add(cloumn6)

        DtSetItemsev.Columns.Add(cloumn7)
        DtSetItemsev.Columns.Add(cloumn8)

        DtBranch.Columns.Add(cloumn9)

        Dim CS As New WELTEVIK
        Dim SQLString As String
        Dim con As New MySqlConnection
        con = CS.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            con.Open()
            SQLString = "SELECT * FROM sysparvar "
            ' Only rows whose VarSystem equals this assembly's name are read, newest start date
            ' first, so the latest period is the first row in the picker.
            SQLString = SQLString & "WHERE VarSystem=@VarSystem order by TglAwal desc"
            Dim cmd As New MySqlCommand(SQLString, con)
            cmd.Parameters.AddWithValue("@VarSystem", My.Application.Info.AssemblyName)
            Dim DtRead As MySqlDataReader = cmd.ExecuteReader

            While DtRead.Read
                Dim TglAwal, TglAkhir As Date
                Dim Row As DataRow
                Row = DtPeriod.NewRow
                Row(0) = IIf(IsDBNull(DtRead.GetInt32("VarBln")), 0, DtRead.GetInt32("VarBln"))
                Row(1) = IIf(IsDBNull(DtRead.GetInt32("VarThn")), 0, DtRead.GetInt32("VarThn"))
                ' Both dates are converted with CDate, and only their date part is stored in Start
                ' and End.
                TglAwal = CDate(DtRead("TglAwal"))
                TglAkhir = CDate(DtRead("TglAkhir"))
                Row(4) = TglAwal.Date
                Row(5) = TglAkhir.Date
                Row(2) = IIf(IsDBNull(DtRead("VarSystem")), "", DtRead("VarSystem"))
                ' The label joins the year, a three-letter month cut from the packed name string,
                ' and the date range; month 3 starts at (3-1)*3+1 = 7, selecting "Mar".
                Row(3) = Row(1) & "-" & Mid("JanFebMarAprMeiJunJulAgsSepOktNovDec", (Row(0) - 1) * 3 + 1, 3) & _
                " ( " & TglAwal.Date & " sd. " & TglAkhir.Date & " )"
                DtPeriod.Rows.Add(Row)
            End While

            DtRead.Close()
        Catch ex As Exception

        End Try
        ' Any error while opening or reading is swallowed, so the picker shows only the rows added
        ' before the failure, possibly none; the connection is still closed here.
        con.Close()
        ' The shared strfilebackup value is cleared on every load.
        strfilebackup = ""
        CboPeriode.DataSource = DtPeriod
        ' Column 3 holds the long label and gets the extra width; the other columns are made
        ' visible.
        CboPeriode.DisplayLayout.Bands(0).Columns(3).Width = 250
        CboPeriode.DisplayLayout.Bands(0).Columns(0).Hidden = False
        CboPeriode.DisplayLayout.Bands(0).Columns(1).Hidden = False
        CboPeriode.DisplayLayout.Bands(0).Columns(2).Hidden = False
        CboPeriode.DisplayLayout.Bands(0).Columns(4).Hidden = False
        CboPeriode.DisplayLayout.Bands(0).Columns(5).Hidden = False

    End Sub

    ''' <summary>
    ''' Closes the form without running the closing.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

End Class
