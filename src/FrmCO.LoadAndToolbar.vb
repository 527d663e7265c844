' Prepares the form on load and routes toolbar clicks. Load sets toolbar state and tooltips,
' builds four in-memory tables, and fills the customer and sales tables from MySQL. When no branch
' code is set, it also checks the branch table. It then binds the tables to the combos and to the
' detail grid's dropdown. The click handler maps the clicked tool's index through TBtn to
' clearing, one of two save calls, printing under the same MDI parent, or closing. Load must run
' first, since printing reads TBoxCons, which load fills.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

    Dim TKPG As New WELTEVIK
    Dim TKPGUser As New WELTEVIKUser
    Dim cfdeltra As Boolean
    Dim koneksi As MySqlConnection
    Dim strSQL As String
    Dim formname As String
    Dim mySQLCmd As MySqlCommand
    ''' <summary>
    ''' With As New, each of the four names gets its own DataTable; load adds their columns.
    ''' </summary>
    Dim dtCus, dtAddr, dtSales, dtInfo As New DataTable
    Dim UCSales As New UltraCombo
    Dim G_formprint As Integer = 1
    Dim G_Lang As String = ""
    Dim G_Jenis As Integer = 0

    ' The toolbar's tools, in the order the designer adds them.
    Enum TBtn
        Cancel
        New_
        Save
        Print
        Close
        Del
    End Enum

    ' Hidden lookup: the customer and sales queries are named only; read by name from the
    ' program's resources, none shipped, so each reads as Nothing.
    Private ReadOnly Property MyQryCus As String = My.Resources.ResourceManager.GetString("MyQryCus")
    Private ReadOnly Property MyQrySales As String = My.Resources.ResourceManager.GetString("MyQrySales")
    Private ReadOnly Property MyQryLang As String = My.Resources.ResourceManager.GetString("MyQryLang")

    Dim pkey, stredt, strket, strform, strsts, strbu, strcrt, strbuh, stros As String
    Dim dtsuf, dtsuj As Date
    Dim dblkbr, dblkub, dblcw, dblCP As Decimal
    Dim cekload As Integer

    Private Sub FrmCO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Rights are looked up for the current group under the name "FrmCO".
        TKPGUser.F_frmrights(Ps_Group, "FrmCO")


        ' rights
        TBarMgr.Tools(TBtn.Save).SharedProps.Enabled = False
        TBarMgr.Tools(TBtn.Cancel).SharedProps.Enabled = False
        If G_formprint = 1 Then TBarMgr.Tools(TBtn.Del).SharedProps.Enabled = False Else TBarMgr.Tools(TBtn.Del).SharedProps.Enabled = False

        ' tooltips
        TTips.SetToolTip(TBoxNo, "Nomor Penambahan Biaya")
        TTips.SetToolTip(CboCus, "Kode Customer")
        TTips.SetToolTip(CBoSales, "Kode Sales")
        TTips.SetToolTip(CBoJenis, "Jenis Biaya")

        cfdeltra = False


        formname = "FrmCO"
        Dim WELTEVIKTra As New WELTEVIKTra
        ' TBoxCons gets this form's code, and TBoxCons1 gets the code for "FrmCOD", the same name
        ' Save passes on.
        TBoxCons.Text = WELTEVIKTra.F_formcode(formname)
        TBoxCons1.Text = WELTEVIKTra.F_formcode("FrmCOD")

        ' delare datatable
        Dim datcol1 As New DataColumn
        Dim datcol2 As New DataColumn
        Dim datcol3 As New DataColumn
        Dim datcol4 As New DataColumn
        Dim datcol5 As New DataColumn
        Dim datcol6 As New DataColumn
        Dim datcol7 As New DataColumn
        Dim datcol8 As New DataColumn
        Dim datcol9 As New DataColumn
        Dim datcol10 As New DataColumn
        Dim datcol11 As New DataColumn
        Dim datcol12 As New DataColumn
        Dim datcol13 As New DataColumn
        Dim datcol14 As New DataColumn

        datcol1.Caption = "Addr"
        datcol2.Caption = "ID"
        datcol3.Caption = "Nama"
        datcol4.Caption = "Addr"
        datcol5.Caption = "ID"
        datcol6.Caption = "Sales"
        datcol7.Caption = "Inisial"
        datcol8.ColumnName = "Kode"
        datcol9.ColumnName = "IDCAB"
        datcol10.ColumnName = "Kdcab"
        datcol11.ColumnName = "NamaCab"
        datcol12.ColumnName = "KotaCab"
        datcol13.ColumnName = "AlamatCab"
        datcol14.ColumnName = "Addr"
        ' Only captions are set on these columns, not names, so the reader loops below fill rows
        ' by index. In dtCus, index 0 is the "ID" column because datcol2 is added first.
        dtCus.Columns.Add(datcol2)
        dtCus.Columns.Add(datcol1)
        dtCus.Columns.Add(datcol3)
        dtSales.Columns.Add(datcol5)
        dtSales.Columns.Add(datcol4)
        dtInfo.Columns.Add(datcol6)
        dtInfo.Columns.Add(datcol7)
        dtAddr.Columns.Add(datcol8)
        dtAddr.Columns.Add(datcol9)
        dtAddr.Columns.Add(datcol10)
        dtAddr.Columns.Add(datcol11)
        dtAddr.Columns.Add(datcol12)
        dtAddr.Columns.Add(datcol13)
        dtAddr.Columns.Add(datcol14)

        ' The connection is built from global settings and opened inside the Try, so a failed open
        ' reaches the catch.
        koneksi = TKPG.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Try
            koneksi.Open()
            'cus
            strSQL = MyQryCus & G_Lang & MyQryLang
            mySQLCmd = New MySqlCommand(strSQL, koneksi)
            Dim mySQLReader As MySqlDataReader = mySQLCmd.ExecuteReader

            While mySQLReader.Read

                Dim datrow As DataRow = dtCus.NewRow
                datrow.Item(2) = IIf(IsDBNull(mySQLReader("Nama")), "", mySQLReader("Nama"))
                datrow.Item(1) = IIf(IsDBNull(mySQLReader("Addr")), "", mySQLReader("Addr"))
                ' A NULL text value is stored as "" and a NULL ID as 0, so bound combos never show
                ' DBNull.
                datrow.Item(0) = IIf(IsDBNull(mySQLReader("ID")), 0, mySQLReader("ID"))
                dtCus.Rows.Add(datrow)

            End While

            mySQLReader.Close()
            'sales 
            strSQL = MyQrySales & G_Lang & MyQryLang
            mySQLCmd = New MySqlCommand(strSQL, koneksi)
            mySQLReader = mySQLCmd.ExecuteReader

            While mySQLReader.Read

                Dim datrow As DataRow = dtSales.NewRow
                ' Index 0 receives the reader's Nama value and index 1 its Addr value.
                datrow.Item(0) = IIf(IsDBNull(mySQLReader("Nama")), "", mySQLReader("Nama"))
                datrow.Item(1) = IIf(IsDBNull(mySQLReader("Addr")), "", mySQLReader("Addr"))
                dtSales.Rows.Add(datrow)

            End While
            mySQLReader.Close()

            ' The branch table is read only when KodeCabang is blank. Only its first row decides:
            ' an IDCab below 1, or NULL (read as 0), exits without showing "Choice"; any other
            ' value shows it. An empty table leaves "Choice" unchanged.
            If KodeCabang.Trim = "" Then

                strSQL = "select * from mcab"
                mySQLCmd = New MySqlCommand(strSQL, koneksi)
                mySQLReader = mySQLCmd.ExecuteReader

                While mySQLReader.Read
                    If CInt(IIf(IsDBNull(mySQLReader("IDCab")), 0, mySQLReader("IDCab"))) < 1 Then Exit While
                    TBarMgr.Tools("Choice").SharedProps.Visible = True
                    Exit While
                End While

                mySQLReader.Close()


                ' If "Choice" is still hidden, a message is shown, but loading carries on to the
                ' binding steps.
                If TBarMgr.Tools("Choice").SharedProps.Visible = False Then
                    koneksi.Close()
                    Dim fr As DialogResult = MessageBox.Show("Error Ubud, Please contact administrator.")
                End If

            End If

        Catch ex As Exception
            ' After any failure, loading still continues, so the tables may be empty or partly
            ' filled when they are bound.
            MessageBox.Show("Error Ubud, Error On loading DB: " & ex.Message)
        End Try
        koneksi.Close()

        ' data agen     
        CboCus.DataSource = dtCus
        ' Widths are set by index, matching dtCus's three columns.
        CboCus.DisplayLayout.Bands(0).Columns(0).Width = 225
        CboCus.DisplayLayout.Bands(0).Columns(1).Width = 68
        CboCus.DisplayLayout.Bands(0).Columns(2).Width = 44
        'data sales
        CBoSales.DataSource = dtSales
        CBoSales.DisplayLayout.Bands(0).Columns(0).Width = 75
        CBoSales.DisplayLayout.Bands(0).Columns(1).Width = 160

        'id brh
        UCSales.DataSource = dtInfo
        ' dtInfo gets no rows in this load, so the grid dropdown starts empty here.
        UCSales.DisplayLayout.Bands(0).Columns(0).Width = 150

        'Addr
        CboAddr.DataSource = dtAddr
        CboAddr.DisplayLayout.Bands(0).Columns(0).Width = 150
        CboAddr.DisplayLayout.Bands(0).Columns(1).Width = 150
        CboAddr.DisplayLayout.Bands(0).Columns(2).Width = 120
        CboAddr.DisplayLayout.Bands(0).Columns(3).Width = 150
        CboAddr.DisplayLayout.Bands(0).Columns(4).Width = 250
        ' Columns 5 and 6 of dtAddr are AlamatCab and Addr, which stay bound but hidden.
        CboAddr.DisplayLayout.Bands(0).Columns(5).Hidden = True
        CboAddr.DisplayLayout.Bands(0).Columns(6).Hidden = True

        ' detail grid
        GrdCO.DisplayLayout.Bands(0).Columns(0).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        ' DropDownList limits the grid's first column to values from UCSales.
        GrdCO.DisplayLayout.Bands(0).Columns(0).ValueList = UCSales

        ErrProv.Clear()

        strsts = ""
        strbu = ""
        strbuh = ""
        stros = ""
        strcrt = ""
        stredt = ""
        strket = ""
        ' Both dates reset to the current time, not to an empty date.
        dtsuf = Now
        dtsuj = Now
        strform = ""
        dblkbr = 0
        dblkub = 0
        dblcw = 0
        pkey = ""
        cekload = 0
        dblCP = 0
        BtnJadwal.Enabled = True
        ' G_Jenis starts at 0, so the schedule button stays enabled unless the value is 1 when
        ' Load runs.
        If G_Jenis = 1 Then
            BtnJadwal.Enabled = False
        End If

    End Sub

    Private Sub TBarMgr_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Tools whose index is outside 0 to 5 match no case and do nothing.
        Select Case e.Tool.Index
            Case TBtn.Cancel
                PClear()
            Case TBtn.New_
                ' New and Save share one handler and differ only in its argument: "" for New,
                ' "FrmCOD" for Save.
                BtnSave_Click("")
            Case TBtn.Save
                BtnSave_Click("FrmCOD")
            Case TBtn.Print
                Dim frm As New FrmCOPrint
                ' The MdiParent is converted to FrmMain, so the print form opens in the same MDI
                ' parent.
                Dim mdifrm As FrmMain = MdiParent

                ' The print form gets the form code set during load and the current print mode.
                frm.strcons = TBoxCons.Text
                frm.intfprint = G_formprint
                frm.MdiParent = mdifrm
                frm.Show()

            Case TBtn.Close
                Me.Close()
        End Select
    End Sub
End Class
