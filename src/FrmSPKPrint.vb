' Lets the user pick a range of Co_No values, checks each typed number against spk_produksi, and
' previews the matching rows of the spk_produksitemp tables as a report. The two text boxes are
' checked by F_CekNo when Enter is pressed and bound by F_Cmd as @No1 and @No2 at preview time;
' when either box is blank, every temp row is loaded instead. BtnPreview_Click fills the SPK_TEMP
' table of the shared DSProduksi1 dataset from the main temp table. When that gives rows, it
' overlays sub-product, composition and material text onto them from one further query, plus three
' more when ChkBoxKosong is clear, all on one open connection. ChkBoxKosong also decides which of
' two report classes is bound to CRptV.
Imports MySql.Data.MySqlClient

Public Class FrmSPKPrint
    ''' <summary>
    ''' Used only for F_Con, which builds the MySQL connection from the shared server, user,
    ''' password and database values that every query here uses.
    ''' </summary>
    Dim ClsFunc As New WELTEVIK
    ''' <summary>
    ''' Used only for F_FormCode; its result for "DEF_FORMPRINTOUT" becomes the formprintout report
    ''' parameter.
    ''' </summary>
    Dim ClsTra As New WELTEVIKTra
    ''' <summary>
    ''' Error text shown on TBoxNo1 when the preview range is reversed; set from outside the form.
    ''' </summary>
    Public strpes As String
    ''' <summary>
    ''' Passed unchanged to both reports as the DispCons parameter.
    ''' </summary>
    Public strcons As String
    ''' <summary>
    ''' Read only when the viewer's buttons are set up, and print and export are shown whatever it
    ''' holds.
    ''' </summary>
    Public intfprint As Integer
    ''' <summary>
    ''' Shared between the loading code and the report: BtnPreview_Click clears and refills its
    ''' SPK_TEMP table, then binds the whole dataset to the report.
    ''' </summary>
    Public DSProduksi1 As New DSProduksi
    ''' <summary>
    ''' Runs on every activation, not only the first, so returning to this MDI child always puts the
    ''' cursor back in the first number box.
    ''' </summary>
    Private Sub FrmSPKPrint_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxNo1.Focus()
    End Sub

    ''' <summary>
    ''' The form must be an MDI child of FrmMain, because MdiParent is cast to it and its Width is
    ''' read straight away. With no such parent, mdiform is Nothing and the Width read throws.
    ''' </summary>
    Private Sub FrmSPKPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim mdiform As FrmMain = MdiParent
        ' Caps the width at 1100 and otherwise matches the parent; the height 87 matches the
        ' collapsed group box height used by LblMin_Click.
        If mdiform.Width >= 1100 Then
            Me.Size = New Size(1100, 87)
        Else
            Me.Size = New Size(mdiform.Width, 87)
        End If
        Me.TTips.SetToolTip(Me.TBoxNo1, "Enter Untuk Cari ..")
        Me.TTips.SetToolTip(Me.TBoxNo2, "Enter Untuk Cari ..")
    End Sub

    ''' <summary>
    ''' Toggles the filter panel between 87 and 125 pixels. CRptV's top dock padding is kept equal
    ''' to the panel height so the viewer always starts just below it. Any height other than 87
    ''' counts as expanded and collapses back to 87.
    ''' </summary>
    Private Sub LblMin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMin.Click
        If UltraGroupBox1.Height = 87 Then
            UltraGroupBox1.Height = 125
            LblMin.Text = "(-)"
            CRptV.DockPadding.Top = 125
        Else
            LblMin.Text = "(+)"
            UltraGroupBox1.Height = 87
            CRptV.DockPadding.Top = 87
        End If
    End Sub
    ''' <summary>
    ''' A right-click opens the shared browse form for Co_No, seeded with the current text; its
    ''' return value replaces the box text, even when it is empty.
    ''' </summary>
    Private Sub TBoxNo1_MouseDown(sender As Object, e As MouseEventArgs) Handles TBoxNo1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("Co_No", TBoxNo1.Text)
        End If

    End Sub
    ''' <summary>
    ''' F1 and right-click both open the browse form. Enter checks the number only when it is not
    ''' blank. An unknown number is cleared and flagged, and focus stays here. A known number is
    ''' also copied into TBoxNo2, so a single number previews by default. A blank box skips the
    ''' check and moves on.
    ''' </summary>
    Private Sub TBoxNo1_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxNo1.KeyUp
        If e.KeyCode = Keys.F1 Then
            TBoxNo1.Text = My.Forms.FrmBrowse.FBrw("Co_No", TBoxNo1.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If Not TBoxNo1.Text.Trim = "" Then
                If Not F_CekNo(TBoxNo1.Text) Then
                    ErrProv.SetError(TBoxNo1, "Not Found.")
                    TBoxNo1.Text = ""
                    TBoxNo1.Focus()
                    Exit Sub
                Else
                    ErrProv.SetError(TBoxNo1, "")
                    TBoxNo2.Text = TBoxNo1.Text
                End If
            End If
            ' Reached for a blank box or a valid number; only the failing case exits before moving
            ' focus on.
            TBoxNo2.Focus()

        End If

    End Sub
    ''' <summary>
    ''' Same browse lookup as TBoxNo1, for the upper end of the range.
    ''' </summary>
    Private Sub TBoxno2_MouseDown(sender As Object, e As MouseEventArgs) Handles TBoxNo2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("Co_No", TBoxNo2.Text)
        End If

    End Sub
    ''' <summary>
    ''' Unlike TBoxNo1, a valid number here is not copied anywhere; Enter only validates it and
    ''' moves focus to BtnPreview.
    ''' </summary>
    Private Sub TBoxNo2_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxNo2.KeyUp
        If e.KeyCode = Keys.F1 Then
            TBoxNo2.Text = My.Forms.FrmBrowse.FBrw("Co_No", TBoxNo2.Text)
        End If
        If e.KeyCode = Keys.Enter Then
            If Not TBoxNo2.Text.Trim = "" Then
                If Not F_CekNo(TBoxNo2.Text) Then
                    ErrProv.SetError(TBoxNo2, "Not Found.")
                    TBoxNo2.Text = ""
                    TBoxNo2.Focus()
                    Exit Sub
                End If
                ' Clears any earlier "Not Found." mark once the number is confirmed.
                ErrProv.SetError(TBoxNo2, "")
            End If
            BtnPreview.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when spk_produksi holds this Co_No (text, as the masked box shows it). A
    ''' database error is shown in a message box and gives False. The preview itself reads
    ''' spk_produksitemp, so a number that passes this check can still print nothing.
    ''' </summary>
    Private Function F_CekNo(ByVal Notemp As String) As Boolean
        ' The wait cursor is reset at the end in every path, because the Catch does not leave the
        ' function.
        Me.Cursor = Cursors.WaitCursor
        Dim Mysql As New MySql.Data.MySqlClient.MySqlConnection
        Dim MyData As MySql.Data.MySqlClient.MySqlDataReader
        Mysql = ClsFunc.F_Con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim sqlSelect As String = ""
        ' The number is bound as a parameter, while the database name is joined into the text from
        ' SvrDB_.
        sqlSelect = "SELECT  spk_produksi.Co_No FROM " & SvrDB_ & ".spk_produksi WHERE spk_produksi.Co_No=@Notemp"
        Dim intresult As String = ""
        ' Stays False unless a non-empty Co_No comes back. A null Co_No reads as "" and so also
        ' counts as not found.
        F_CekNo = False
        Try
            Mysql.Open()
            Dim Cmd As New MySqlCommand(sqlSelect, Mysql)
            Cmd.Parameters.AddWithValue("@Notemp", Notemp)
            MyData = Cmd.ExecuteReader
            ' When several rows match, each overwrites intresult, so the last one read decides.
            ' Any non-empty value gives True.
            Do While MyData.Read
                intresult = IIf(IsDBNull(MyData("Co_No")), "", MyData("Co_No"))
            Loop
            MyData.Close()

        Catch ex As Exception
            MessageBox.Show("Error Message : " + ex.Message)
        End Try
        ' Sits outside the Try, so the connection is closed after a caught error too.
        Mysql.Close()
        If intresult <> "" Then F_CekNo = True
        Me.Cursor = Cursors.Default
    End Function
    Private Function F_Cmd(ByVal strSql As String, ByVal Con As MySqlConnection) As MySqlCommand
        Dim Cmd As New MySqlCommand(strSql, Con)
        If strSql.Contains("@No1") Then
            Cmd.Parameters.AddWithValue("@No1", TBoxNo1.Text)
            Cmd.Parameters.AddWithValue("@No2", TBoxNo2.Text)
        End If
        Return Cmd
    End Function
    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the selected range into SPK_TEMP, enriches it, then binds one of two reports. Because
    ''' the report code sits after the Try, a caught error still shows a report built from whatever
    ''' rows were loaded before the failure.
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        ' This is a string comparison, trimmed on TBoxNo2 only, so ordering goes by characters:
        ' "A10" counts as lower than "A9". With TBoxNo1 "X" and TBoxNo2 blank, "" < "X" holds and
        ' the preview stops. With TBoxNo1 blank nothing is lower, so it goes on to the unfiltered
        ' query.
        If TBoxNo2.Text.Trim < TBoxNo1.Text Then
            ErrProv.SetError(TBoxNo1, strpes)
            TBoxNo1.Focus()
            Exit Sub
        End If

        Dim Mysql As New MySql.Data.MySqlClient.MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim MyData As MySql.Data.MySqlClient.MySqlDataReader
        Dim sqlselect As String
        Dim strTemp As String = ClsTra.F_FormCode("SPK_PRODUKSI")
        sqlselect = ""
        ' Fetched before the connection opens; it is used only by the ChkBoxKosong report, as
        ' "code-".
        Dim strTemp2 As String = ClsTra.F_FormCode("DEF_FORMPRINTOUT")


        ' The connection stays open for all the readers below. Each reader is closed before the
        ' next ExecuteReader, since one connection carries one open reader at a time.
        Mysql = ClsFunc.F_Con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            Mysql.Open()
            ' Either box blank means no WHERE clause, so every row of spk_produksitemp is loaded.
            ' BETWEEN is inclusive at both ends, so equal boxes select a single number.
            If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                sqlselect = "SELECT spk_produksitemp.*,spk_produksitemp.Co_No as SPKNo,spk_produksitemp.Pro_Name as hasil FROM " & SvrDB_ & ".spk_produksitemp "
            Else
                sqlselect = "SELECT spk_produksitemp.*,spk_produksitemp.Co_No as SPKNo,spk_produksitemp.Pro_Name as hasil FROM " & SvrDB_ & ".spk_produksitemp where spk_produksitemp.Co_No between @No1 and @No2"
            End If


            MyData = F_Cmd(sqlselect, Mysql).ExecuteReader
            ' Cleared before filling because DSProduksi1 lives as long as the form. Without this,
            ' each preview would add its rows to the previous ones.
            DSProduksi1.Tables("SPK_TEMP").Clear()
            Do While MyData.Read
                Dim rowitem As DataRow
                Dim x As Date

                rowitem = DSProduksi1.Tables("SPK_TEMP").NewRow
                ' A null Co_No is stored as 0. Later passes find rows by matching Co_No or NAMA as
                ' quoted text, so such rows only meet sub rows whose own Co_No is null or 0.
                rowitem("Co_No") = IIf(IsDBNull(MyData("Co_No")), 0, MyData("Co_No"))
                rowitem("No_SO") = MyData("No_SO")
                rowitem("No_PO") = IIf(IsDBNull(MyData("No_PO")), "", MyData("No_PO"))
                rowitem("No_SPK") = IIf(IsDBNull(MyData("No_SPK")), "", MyData("No_SPK"))
                rowitem("No_Historybom") = IIf(IsDBNull(MyData("No_Historybom")), "", MyData("No_Historybom"))
                ' Tanggal is converted to Date with no null check, so a null date throws, ends the
                ' loop and goes to the outer Catch. Rows already added stay. The table stores the
                ' date as dd/MM/yyyy text.
                x = MyData("Tanggal")
                rowitem("Tanggal") = x.ToString("dd/MM/yyyy")
                rowitem("Nama_Customer") = IIf(IsDBNull(MyData("Nama_Customer")), "", MyData("Nama_Customer"))
                rowitem("Pro_Code") = IIf(IsDBNull(MyData("Pro_Code")), 0, MyData("Pro_Code"))
                rowitem("Pro_Name") = IIf(IsDBNull(MyData("Pro_Name")), "", MyData("Pro_Name"))
                rowitem("Co_Status") = IIf(IsDBNull(MyData("Co_Status")), "", MyData("Co_Status"))
                ' Status "0" or "1" overwrites No_PO with a fixed label, and any other status
                ' keeps the PO read above. The sub-product pass further down can overwrite No_PO
                ' again with No_SO.
                Select Case rowitem("Co_Status")
                    Case "0"
                        rowitem("No_PO") = "S undefined"
                    Case "1"
                        rowitem("No_PO") = "C undefined"
                End Select
                rowitem("BS_No") = IIf(IsDBNull(MyData("BS_No")), "", MyData("BS_No"))
                ' Builds "width / length", so 150 and 200 give "150 / 200". If both are null it
                ' still prints " / ".
                rowitem("PRO") = (IIf(IsDBNull(MyData("LebarBahan")), "", MyData("LebarBahan")) & " " & "/" & " " & IIf(IsDBNull(MyData("PjgBahan")), "", MyData("PjgBahan")))
                rowitem("Qty") = IIf(IsDBNull(MyData("Qty")), "", MyData("Qty"))
                ' These columns are blanked here because the later passes append to or test some
                ' of them against "", such as Tipe_Komposisi, Unit_Name and Sub_PCode.
                rowitem("Unit_Name") = ""
                rowitem("Sub_PCode") = ""
                rowitem("Sub_PName") = ""
                rowitem("Sub_Qty") = ""
                rowitem("Sub_Unit") = ""
                rowitem("Sub_MatCode") = ""
                rowitem("Sub_MatName") = ""
                rowitem("Sub_ToMat") = ""
                rowitem("Sub_Unit_Mat") = ""
                rowitem("Tipe_Komposisi") = ""
                rowitem("Panel") = ""

                rowitem("Jml_Lapisan") = IIf(IsDBNull(MyData("RevisiJmlLapisan")), "", MyData("RevisiJmlLapisan"))
                ' The revised layer count "6" is printed as "0"; every other value is kept as
                ' read.
                If rowitem("Jml_Lapisan") = "6" Then rowitem("Jml_Lapisan") = "0"

                ' Joins up to three colours with ", " by checking the text built so far. Trace:
                ' "A", null, null gives "A, " then "A" stays, then "A, " and the end result is "A,
                ' ". A null first colour with "B" and "C" gives "B, C". All three null give "".
                rowitem("Warna") = IIf(IsDBNull(MyData("Warna")), "", MyData("Warna"))
                If Not rowitem("Warna") = "" Then
                    rowitem("Warna") = rowitem("Warna") & ", "
                End If
                rowitem("Warna") = rowitem("Warna") & IIf(IsDBNull(MyData("Warna2")), "", MyData("Warna2"))
                If Not rowitem("Warna") = "" Then
                    rowitem("Warna") = rowitem("Warna") & ", "
                End If
                rowitem("Warna") = rowitem("Warna") & IIf(IsDBNull(MyData("Warna3")), "", MyData("Warna3"))
                rowitem("PjgGelas") = ""
                rowitem("LbrGelas") = ""
                rowitem("Infuse") = ""
                rowitem("Absorbsi") = ""
                rowitem("Spcsheet") = ""
                rowitem("IHeatTbl") = ""
                rowitem("IHeatTblDepan") = ""
                rowitem("LiningDepan") = ""
                rowitem("Cat_Lain") = ""
                rowitem("Stitching") = ""
                rowitem("Handle") = ""
                ' Keeps the raw GantungBahan code here so the Select Case below can turn it into a
                ' label.
                rowitem("Sts_Gantung") = IIf(IsDBNull(MyData("GantungBahan")), "", MyData("GantungBahan"))
                rowitem("QtyBahan") = IIf(IsDBNull(MyData("QtyBahan")), "", MyData("QtyBahan"))
                ' Gives "name , result", then adds " / width" only when QtyBahan is not empty,
                ' then adds the raw gantung code. Example: N, H, qty 5, width 150, code Y gives "N
                ' , H / 150Y". Because this happens before the mapping below, the raw code stays
                ' in NamaBahan.
                rowitem("NamaBahan") = IIf(IsDBNull(MyData("NamaBahan")), "", MyData("NamaBahan")) & " , " & IIf(IsDBNull(MyData("HasilBahan")), "", MyData("HasilBahan"))
                If Not rowitem("QtyBahan") = "" Then
                    rowitem("NamaBahan") = rowitem("NamaBahan") & " / " & IIf(IsDBNull(MyData("LebarBahan")), "", MyData("LebarBahan"))
                End If
                rowitem("NamaBahan") = rowitem("NamaBahan") & IIf(IsDBNull(MyData("GantungBahan")), "", MyData("GantungBahan"))

                ' Only "Y" and "S" become labels; any other code, including "", stays as read.
                Select Case rowitem("Sts_Gantung")
                    Case "Y"
                        rowitem("Sts_Gantung") = " - Different Gantung"
                    Case "S"
                        rowitem("Sts_Gantung") = " - Same Gantung"
                End Select

                rowitem("FurBahan") = IIf(IsDBNull(MyData("FurBahan")), "", MyData("FurBahan"))
                rowitem("Cat_Pesanan") = IIf(IsDBNull(MyData("Cat_Pesanan")), "", MyData("Cat_Pesanan"))
                rowitem("Ket_Ctk1") = ""
                rowitem("Ket_Ctk2") = ""
                rowitem("Ket_Ctk3") = ""
                rowitem("Ket_Ctk4") = ""
                rowitem("Ket_Ctk5") = ""

                rowitem("Mtr_Bahan") = IIf(IsDBNull(MyData("PJGBahanproduksi")), "", MyData("PJGBahanproduksi"))
                rowitem("Opsi_Bahan") = IIf(IsDBNull(MyData("OpsiBahan")), "", MyData("OpsiBahan"))
                ' NAMA copies Co_No and is the key for the "SM" sub-material pass, which filters
                ' with LIKE on it.
                rowitem("NAMA") = rowitem("Co_No")
                rowitem("Sub_Material") = ""
                rowitem("HasilBahan") = IIf(IsDBNull(MyData("HasilBahan")), "", MyData("HasilBahan"))

                DSProduksi1.Tables("SPK_TEMP").Rows.Add(rowitem)
            Loop
            MyData.Close()
            ' All enrichment queries run only when the main query returned at least one row.
            If DSProduksi1.Tables("SPK_TEMP").Rows.Count > 0 Then

                ' Same range rule as the main query: a blank box loads every sub row.
                If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                    sqlselect = "SELECT spk_produksitempsub.Co_No,spk_produksitempsub.No,spk_produksitempsub.No_SO,spk_produksitempsub.ProCode as SubProCode,spk_produksitempsub.ProName as SubNamaProduk ,spk_produksitempsub.Qty as SubQty,spk_produksitempsub.Unit as SubUnitProduk,spk_produksitempsub.Itm_Mat_Code as SubItemCode,spk_produksitempsub.Itm_Mat_Name as SubItemName,spk_produksitempsub.ToMat as SubToMat,spk_produksitempsub.Unit_Mat as SubToUnit FROM " & SvrDB_ & ".spk_produksitempsub"
                Else
                    sqlselect = "SELECT spk_produksitempsub.Co_No,spk_produksitempsub.No,spk_produksitempsub.No_SO,spk_produksitempsub.ProCode as SubProCode,spk_produksitempsub.ProName as SubNamaProduk ,spk_produksitempsub.Qty as SubQty,spk_produksitempsub.Unit as SubUnitProduk,spk_produksitempsub.Itm_Mat_Code as SubItemCode,spk_produksitempsub.Itm_Mat_Name as SubItemName,spk_produksitempsub.ToMat as SubToMat,spk_produksitempsub.Unit_Mat as SubToUnit FROM " & SvrDB_ & ".spk_produksitempsub where Co_No between @No1 and @No2"
                End If

                MyData = F_Cmd(sqlselect, Mysql).ExecuteReader
                Dim intII As String
                Dim strSubPCode As String
                Do While MyData.Read
                    ' Co_No is kept as text for the DataTable filter; a null becomes "0".
                    intII = IIf(IsDBNull(MyData("Co_No")), 0, MyData("Co_No"))
                    strSubPCode = IIf(IsDBNull(MyData("SubProCode")), "", MyData("SubProCode"))
                    ' A quoted filter on Co_No. Since every branch below exits the For, each sub
                    ' row touches only the first matching SPK_TEMP row. When several sub rows
                    ' share a Co_No, the last one read decides No_PO, Unit_name and any non-empty
                    ' Sub_PCode.
                    Dim RowP() As DataRow = DSProduksi1.Tables("SPK_TEMP").Select("Co_No= '" & intII & "'", "")
                    For intZ As Integer = 0 To RowP.Length - 1
                        Dim Rowd As DataRow = RowP(intZ)
                        ' No_PO is replaced with the sub row's No_SO without a null check, which
                        ' also overrides the status labels set earlier.
                        Rowd("No_PO") = MyData("No_SO")
                        Rowd("Unit_name") = IIf(IsDBNull(MyData("SubUnitProduk")), "", MyData("SubUnitProduk"))
                        If strSubPCode = "" Then
                            Exit For
                        Else
                            Rowd("Sub_PCode") = strSubPCode
                            Exit For
                        End If
                    Next

                Loop
                MyData.Close()
                ' With ChkBoxKosong checked, the composition, sub-material and material passes are
                ' skipped, and the second report is used further down.
                If Not ChkBoxKosong.Checked Then
                    If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                        ' Reads composition materials per Co_No; the Mat_Code decides which label
                        ' is appended to Tipe_Komposisi.
                        sqlselect = "Select spk_produksitempSubMat.Co_No,spk_produksitempSubMat.Mat_Code,spk_produksitempSubMat.Mat_Name,spk_produksitempSubMat.Qty as SubMatQty" _
                        & " From " & SvrDB_ & ".spk_produksitempSubMat"
                    Else
                        sqlselect = "Select spk_produksitempSubMat.Co_No,spk_produksitempSubMat.Mat_Code,spk_produksitempSubMat.Mat_Name,spk_produksitempSubMat.Qty as SubMatQty" _
                        & " From " & SvrDB_ & ".spk_produksitempSubMat Where  spk_produksitempsubmat.Co_No between @No1 and @No2"
                    End If
                    MyData = F_Cmd(sqlselect, Mysql).ExecuteReader
                    intII = 0
                    Do While MyData.Read
                        intII = IIf(IsDBNull(MyData("Co_No")), 0, MyData("Co_No"))
                        Dim strItemCode As String = IIf(IsDBNull(MyData("Mat_Code")), "", MyData("Mat_Code"))
                        ' As in the sub-product pass, only the first matching row is updated,
                        ' because every listed case ends with Exit For.
                        Dim RowL() As DataRow = DSProduksi1.Tables("SPK_TEMP").Select("Co_No= '" & intII & "'", "")
                        For intZ As Integer = 0 To RowL.Length - 1
                            Dim Rowd As DataRow = RowL(intZ)
                            ' Each known material code appends its label, ", " and the quantity to
                            ' Tipe_Komposisi, and codes not listed are ignored. Both branches of
                            ' each case produce the same text: the first entry gives "L1, 2". A
                            ' second entry is added with no separator, so "L1, 2" then "L2, 3"
                            ' gives "L1, 2L2, 3". VB takes the first Case that matches, so if two
                            ' codes were equal, the earlier label would win.
                            Select Case strItemCode
                                Case ClsRes.ClsCode.GlueEva
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strGlueEva & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strGlueEva & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case ClsRes.ClsCode.Aditive
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strAditive & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strAditive & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case ClsRes.ClsCode.Gelembung
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strGelembung & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strGelembung & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case ClsRes.ClsCode.HeatTransfer
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strHeatTransfer & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strHeatTransfer & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case ClsRes.ClsCode.Jahit
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strJahit & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strJahit & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case ClsRes.ClsCode.Keding
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strKeding & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strKeding & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case ClsRes.ClsCode.Lem
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strLem & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strLem & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case ClsRes.ClsCode.RubberSheets
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strRubberSheets & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strRubberSheets & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case ClsRes.ClsCode.ODSealer
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strODSealer & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strODSealer & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case ClsRes.ClsCode.Oven
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strOven & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strOven & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case ClsRes.ClsCode.Plastik
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strPlastik & ", "
                                        Rowd("Tipe_komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strPlastik & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case ClsRes.ClsCode.Potong
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strPotong & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strPotong & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case ClsRes.ClsCode.Screen
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strScreen & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strScreen & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case ClsRes.ClsCode.Steeples
                                    If Rowd("Tipe_Komposisi") = "" Then
                                        Rowd("Tipe_komposisi") = strSteeples & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    Else
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & strSteeples & ", "
                                        Rowd("Tipe_Komposisi") = Rowd("Tipe_Komposisi") & IIf(IsDBNull(MyData("SubMatQty")), "", MyData("SubMatQty"))
                                        Exit For
                                    End If
                                Case Else
                            End Select
                        Next
                    Loop
                    MyData.Close()

                    ' Joins each sub product to its materials on both sub number and Co_No, so
                    ' each output line is one material of one sub product.
                    If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                        sqlselect = "Select spk_produksiTempsub.co_no,spk_produksiTempsub.No,spk_produksiTempsub.ProCode,spk_produksiTempsub.ProName,spk_produksiTempsub.Qty as subQty,spk_produksiTempsub.Unit,spk_produksiTempMat.Itm_Mat_Code,spk_produksiTempMat.Itm_Mat_Name,spk_produksiTempMat.Toitem as SubToitem,spk_produksiTempMat.UnitItem as SubUnititem From " & SvrDB_ & ".spk_produksiTempsub Join " & SvrDB_ & ".spk_produksiTempMat ON spk_produksiTempMat.No_Sub=spk_produksiTempSub.No and spk_produksiTempMat.Co_No=spk_produksiTempSub.Co_No"
                    Else
                        sqlselect = "Select spk_produksiTempsub.co_no,spk_produksiTempsub.No,spk_produksiTempsub.ProCode,spk_produksiTempsub.ProName,spk_produksiTempsub.Qty as subQty,spk_produksiTempsub.Unit,spk_produksiTempMat.Itm_Mat_Code,spk_produksiTempMat.Itm_Mat_Name,spk_produksiTempMat.Toitem as SubToitem,spk_produksiTempMat.UnitItem as SubUnititem From " & SvrDB_ & ".spk_produksiTempsub Join " & SvrDB_ & ".spk_produksiTempMat ON spk_produksiTempMat.No_Sub=spk_produksiTempSub.No and spk_produksiTempMat.Co_No=spk_produksiTempSub.Co_No Where spk_produksiTempsub.Co_No between @No1 and @No2"
                    End If

                    MyData = F_Cmd(sqlselect, Mysql).ExecuteReader
                    intII = 0
                    Do While MyData.Read
                        intII = IIf(IsDBNull(MyData("Co_No")), 0, MyData("Co_No"))
                        Dim strSubNo As String = IIf(IsDBNull(MyData("ProCode")), "", MyData("ProCode"))
                        ' SubQty is converted to Integer and Unit is read as text. A non-numeric
                        ' SubQty throws, which the outer Catch reports, and the remaining queries
                        ' for this preview are then skipped.
                        Dim strSubQty As Integer = IIf(IsDBNull(MyData("SubQty")), 0, MyData("SubQty"))
                        Dim strSubUnit As String = IIf(IsDBNull(MyData("Unit")), "", MyData("Unit"))
                        Dim strItemCode As String = IIf(IsDBNull(MyData("Itm_Mat_Code")), "", MyData("Itm_Mat_Code"))
                        Dim strToItem As String = IIf(IsDBNull(MyData("SubToitem")), "", MyData("SubToitem"))
                        Dim strUnitItem As String = IIf(IsDBNull(MyData("SubUnititem")), "", MyData("SubUnititem"))

                        ' LIKE with no wildcard in the value behaves as an equality match on NAMA,
                        ' which holds Co_No, and the result is sorted by NAMA. Only the first
                        ' match is used.
                        Dim RowA() As DataRow = DSProduksi1.Tables("SPK_TEMP").Select("[NAMA] like '" & intII & "'", "[NAMA]")

                        For intZ As Integer = 0 To RowA.Length - 1
                            Dim Rowb As DataRow = RowA(intZ)

                            ' Only the material code "SM" adds to Sub_Material; every other code
                            ' is skipped. Example: ProCode P1, quantity 3, unit PCS and ToItem 2
                            ' give "P1 - 3 PCS2". Further entries are added directly after the
                            ' previous one with no separator.
                            Select Case strItemCode
                                Case "SM"
                                    If Rowb("Sub_Material") = "" Then
                                        Rowb("Sub_Material") = strSubNo & " - " & strSubQty & " " & strUnitItem & strToItem
                                        Exit For
                                    Else
                                        Rowb("Sub_Material") = Rowb("Sub_Material") & strSubNo & " - " & strSubQty & " " & strUnitItem & strToItem
                                        Exit For
                                    End If
                                Case Else
                            End Select
                        Next
                    Loop
                    MyData.Close()

                    ' Joins the main temp rows to their materials on Co_No only. Pro_Name comes
                    ' back under the alias Unit, and Tanggal is read for the Kaen Face text.
                    If TBoxNo1.Text.Trim = "" Or TBoxNo2.Text.Trim = "" Then
                        sqlselect = "Select spk_produksitemp.co_no,spk_produksitemp.No,spk_produksitemp.Pro_Code,spk_produksitemp.Pro_Name Unit,spk_produksitemp.Tanggal,spk_produksiTempMat.Itm_Mat_Code,spk_produksiTempMat.Itm_Mat_Name,spk_produksiTempMat.ToItem,spk_produksiTempMat.UnitItem " _
                            & "From " & SvrDB_ & ".spk_produksiTempMat Join " & SvrDB_ & ".spk_produksitemp ON spk_produksiTempMat.Co_No=spk_produksiTemp.Co_No"
                    Else
                        sqlselect = "Select spk_produksitemp.co_no,spk_produksitemp.No,spk_produksitemp.Pro_Code,spk_produksitemp.Pro_Name Unit,spk_produksitemp.Tanggal,spk_produksiTempMat.Itm_Mat_Code,spk_produksiTempMat.Itm_Mat_Name,spk_produksiTempMat.ToItem,spk_produksiTempMat.UnitItem " _
                            & "From " & SvrDB_ & ".spk_produksiTempMat Join " & SvrDB_ & ".spk_produksitemp ON spk_produksiTempMat.Co_No=spk_produksiTemp.Co_No " _
                            & "Where spk_produksitemp.Co_No between @No1 and @No2"
                    End If

                    MyData = F_Cmd(sqlselect, Mysql).ExecuteReader
                    intII = 0
                    Do While MyData.Read
                        intII = IIf(IsDBNull(MyData("Co_No")), 0, MyData("Co_No"))
                        Dim strItemCode As String = IIf(IsDBNull(MyData("Itm_Mat_Code")), "", MyData("Itm_Mat_Code"))
                        Dim strToItem As String = IIf(IsDBNull(MyData("ToItem")), "", MyData("ToItem"))
                        Dim strUnitItem As String = IIf(IsDBNull(MyData("UnitItem")), "", MyData("UnitItem"))
                        Dim strMaterial As String = IIf(IsDBNull(MyData("Itm_Mat_Name")), "", MyData("Itm_Mat_Name"))
                        ' The Date conversion happens outside the inner Try, so a null Tanggal
                        ' goes to the outer Catch. The inner Try covers only the formatting and
                        ' leaves tgl empty if it fails.
                        Dim dtglSPK As Date = MyData("Tanggal")
                        Dim tgl As String = ""
                        Try
                            tgl = dtglSPK.ToString("dd/MM/yyyy")
                        Catch ex As Exception

                        End Try

                        ' Every path in the Select below ends the For, so each material row
                        ' updates at most the first SPK_TEMP row with that Co_No.
                        Dim RowD() As DataRow = DSProduksi1.Tables("SPK_TEMP").Select("Co_No= '" & intII & "'", "")
                        For intZ As Integer = 0 To RowD.Length - 1
                            Dim Rowe As DataRow = RowD(intZ)
                            ' The material name picks a group and the item code picks the target
                            ' column. The text is mostly "code - amount unit", added after what
                            ' the column already holds, so ToItem 10 and unit M under "AL" add "AL
                            ' - 10 M". Unknown names or codes change nothing.
                            Select Case strMaterial
                                Case "Kaen Face"
                                    Select Case strItemCode
                                        Case "KF"
                                            ' VB applies + before &, so the current Kaen_Face and
                                            ' HasilBahan are combined first. The date, code,
                                            ' amount and unit follow, giving for example "H" +
                                            ' "dd/MM/yyyy KF - 10 M".
                                            Rowe("Kaen_Face") = Rowe("Kaen_Face") + Rowe("HasilBahan") & tgl & " " & strItemCode & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For
                                        Case "SP"
                                            ' The SP code writes the material name, not the code,
                                            ' before the amount. The same applies to the SvcBahan
                                            ' group below.
                                            Rowe("Kaen_Face") = Rowe("Kaen_Face") & strMaterial & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For
                                        Case Else

                                            Exit For
                                    End Select
                                Case "OpsiBahan"
                                    Select Case strItemCode
                                        Case "AL"
                                            Rowe("AL") = Rowe("AL") & strItemCode & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For

                                        Case "SC"
                                            Rowe("SC") = Rowe("SC") & strItemCode & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For

                                        Case "MI"
                                            Rowe("MI") = Rowe("MI") & strItemCode & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For
                                        Case "MC"
                                            Rowe("MC") = Rowe("MC") & strItemCode & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For

                                        Case "Hanger"
                                            Rowe("Hanger") = Rowe("Hanger") & strItemCode & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For
                                        Case Else
                                            Exit For
                                    End Select
                                Case "Overdeck Bahan"
                                    Select Case strItemCode
                                        Case "OD"
                                            Rowe("Overdeck_Bahan") = Rowe("Overdeck_Bahan") & strItemCode & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For
                                        Case "ET"
                                            Rowe("ET") = Rowe("ET") & strItemCode & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For
                                        Case "TL"
                                            Rowe("TL") = Rowe("TL") & strItemCode & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For
                                        Case "Webbing"
                                            Rowe("Webbing") = Rowe("Webbing") & strItemCode & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For
                                        Case Else
                                            Exit For
                                    End Select
                                Case "SvcBahan"
                                    Select Case strItemCode
                                        Case "Sablon"
                                            Rowe("Sablon") = Rowe("Sablon") & strMaterial & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For
                                        Case "Bordir"
                                            Rowe("Bordir") = Rowe("Bordir") & strMaterial & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For
                                        Case "Press"
                                            Rowe("Press") = Rowe("Press") & strMaterial & " " & "-" & " " & strToItem & " " & strUnitItem
                                            Exit For
                                        Case Else
                                            Exit For
                                    End Select
                                Case Else
                                    Exit For
                            End Select

                        Next
                    Loop
                    MyData.Close()
                End If

            End If


        Catch ex As Exception
            MessageBox.Show("Error Message : " + ex.Message)

        End Try
        ' Outside the Try, so the connection is closed whether or not a query failed.
        Mysql.Close()

        ' The report is chosen from ChkBoxKosong as it stands at this point, so it matches which
        ' passes ran only if the box has not changed while loading.
        If Not ChkBoxKosong.Checked Then
            Dim rptTotal As New RptFrmSPKPrintNew
            ' The Cby stamp pads month and day to two digits and hours, minutes and seconds too, so
            ' 09:05:07 prints as 090507 and the time part has a fixed width.
            Dim strTgl As String = "WH. " + ClsRes.ClsNmPerush.ToUpper.Trim & ", " & Now.Year & Microsoft.VisualBasic.Right("0" & Now.Month, 2) & Microsoft.VisualBasic.Right("0" & Now.Day, 2) & ", " & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)
            ' Binds the whole dataset, so the report reads SPK_TEMP as filled above. Cby carries
            ' the company and time stamp, and DispCons carries strcons.
            rptTotal.SetDataSource(DSProduksi1)
            rptTotal.SetParameterValue("Cby", strTgl)
            rptTotal.SetParameterValue("DispCons", strcons)
            CRptV.Visible = True
            SetReportSource(CRptV, rptTotal)
            ' Both values of intfprint show the print and export buttons.
            If intfprint = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            End If
        End If
        ' A separate If rather than Else, but since Checked is a Boolean exactly one of the two
        ' reports is built. This report gets SPK_TEMP without the composition and material text.
        If ChkBoxKosong.Checked = True Then
            Dim rptTotal2 As New RptFrmSPKPrintNew2

            Dim strTgl As String = "WH. " + ClsRes.ClsNmPerush.ToUpper.Trim & ", " & Now.Year & Microsoft.VisualBasic.Right("0" & Now.Month, 2) & Microsoft.VisualBasic.Right("0" & Now.Day, 2) & ", " & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Hours, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Minutes, 2) & Microsoft.VisualBasic.Right("0" & Now.TimeOfDay.Seconds, 2)

            rptTotal2.SetDataSource(DSProduksi1)
            rptTotal2.SetParameterValue("Cby", strTgl)
            rptTotal2.SetParameterValue("DispCons", strcons)
            ' The form code is passed with "-" added, so a code "F" prints as "F-". An empty code
            ' still prints "-".
            rptTotal2.SetParameterValue("formprintout", strTemp2 & "-")

            CRptV.Visible = True
            SetReportSource(CRptV, rptTotal2)
            If intfprint = 1 Then
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            Else
                CRptV.ShowPrintButton = True
                CRptV.ShowExportButton = True
            End If

        End If

        ' Reached on every path, including after a caught error, so the wait cursor never stays on
        ' after a preview.
        Me.Cursor = Cursors.Default

    End Sub

End Class
