' Handles the bill-of-materials form's toolbar commands, its full reset, product-code entry and
' two lookups. Toolbar clicks are dispatched by tool position to the reset, to SimpanData with
' either an empty argument or AccEdit, to opening the print form for the current company, or to
' closing the form. PClear returns the toolbar to add mode, empties the inputs and the offset
' table, and zeroes the form-level BomNum and BomStr values before focusing the product box. The
' product box takes a code by right-click or F7 through FBrw, or confirms it on Enter through
' FTampil. FNoUrut reads the offset table and FTampilProduk reads the ITEM table.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cases follow the tool's index in the toolbar collection, so reordering tools in the designer
    ''' changes which action each button runs. Cases 1 and 2 differ only in the argument passed to
    ''' SimpanData.
    ''' </summary>
    Private Sub TBarMgr_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        Select Case e.Tool.Index
            Case 0
                PClear()
            Case 1
                SimpanData("")
            Case 2
                SimpanData(AccEdit)
            Case 3
                Dim CetakPriBOM As New FrmBOMPrint
                ' MdiParent is converted to FrmMain on assignment, so a parent that is not a
                ' FrmMain raises an InvalidCastException here. The print form gets the company id
                ' through intfprint and opens under the same MDI parent.
                Dim MDIfrm As FrmMain = Me.MdiParent
                CetakPriBOM.intfprint = Ps_comID
                CetakPriBOM.MdiParent = MDIfrm
                CetakPriBOM.Show()

            Case 4
                Me.Close()
        End Select
    End Sub

    Public Sub PClear()
        ' This puts the toolbar back in add mode. Delete stays disabled until SecDel is set again
        ' and a key is typed in the product box, as KeyUp below requires.
        TBarMgr.Tools(AddNew).SharedProps.Enabled = True
        TBarMgr.Tools(DelAct).SharedProps.Enabled = False
        ErrProv.Clear()
        SecDel = False
        TBoxProduk.Text = ""
        TBoxNama.Text = ""
        TBoxTIpe.Text = ""
        TBoxStdu.Text = ""
        DtpTgl.Value = Now
        TBoxNoMC.Text = ""
        CBoSales.Text = ""
        CboCus.Text = ""
        CboAddr.Text = ""
        ChkBox1.Checked = False
        ChkBox2.Checked = False
        ChkBox3.Checked = False
        ChkBox4.Checked = False
        ChkBox5.Checked = False
        ChkBox6.Checked = False
        ChkBox7.Checked = False
        ChkBox8.Checked = False
        ChkBox9.Checked = False
        ChkBox10.Checked = False
        ChkBox11.Checked = False

        TboxPDimensi.Text = ""
        TboxPCruise.Text = ""
        TboxPUp.Text = ""
        TboxPKertas.Text = ""
        TboxPKertasNm.Text = ""
        TboxPProses.Text = ""
        TboxPUPotong.Text = ""
        TboxPSerat.Text = ""
        TboxPPlano.Text = ""
        TboxPPotong.Text = ""
        TBoxPP.Text = ""
        ChkBoxOW1.Checked = False
        ChkBoxOW2.Checked = False
        TBoxOFilm.Text = ""
        TBoxOMesin.Text = ""
        ChkBoxOv1.Checked = False
        ChkBoxOv2.Checked = False
        ChkBoxOv3.Checked = False
        ChkBoxOv4.Checked = False
        ChkBoxOv5.Checked = False
        ChkBoxOv6.Checked = False
        ChkBoxOv7.Checked = False
        ChkBoxOv8.Checked = False
        ChkBoxOv9.Checked = False
        TBoxOVL.Text = ""
        ' Once DtOffset is empty, FNoUrut returns 1, so numbering of offset rows restarts for the
        ' next record.
        DtOffset.Rows.Clear()

        ChkBoxP1.Checked = False
        ChkBoxP2.Checked = False
        ChkBoxP3.Checked = False
        TBoxPL.Text = ""
        ChkBoxPE.Checked = False
        TBoxPPE.Text = ""

        ChkBoxLF1.Checked = False
        ChkBoxLF2.Checked = False
        ChkBoxLF3.Checked = False
        ChkBoxLF4.Checked = False
        ChkBoxLF5.Checked = False
        TBoxLF.Text = ""
        ChkBoxLS1.Checked = False
        ChkBoxLS2.Checked = False
        ChkBoxLS3.Checked = False
        ChkBoxLS4.Checked = False
        ChkBoxLS5.Checked = False
        TBoxLS.Text = ""
        TboxLSF.Text = ""
        TboxLSheet.Text = ""
        TboxLDuplex.Text = ""
        TBoxPPond.Text = ""
        TBoxPpisau.Text = ""
        ChkBoxPL1.Checked = False
        ChkBoxPL2.Checked = False
        ChkBoxPL3.Checked = False
        ChkBoxPL4.Checked = False
        TBoxPL.Text = ""
        ChkBoxPB1.Checked = False
        ChkBoxPB2.Checked = False
        ChkBoxPB3.Checked = False
        ChkBoxPB4.Checked = False
        TBoxPJumlah.Text = ""
        TBoxPLayer.Text = ""

        ' These Face and numbered BomNum/BomStr values live outside the controls. They are reset
        ' here so nothing from the previous record survives the clear.
        FaceCalt = ""
        FaceCaltTgl = Now
        FaceCustId = ""
        FaceCustN = ""
        FaceNoFP = ""
        BomNum1 = 0
        BomNum2 = 0
        BomNum3 = 0
        BomNum4 = 0
        BomNum5 = 0
        BomNum6 = 0
        BomNum7 = 0
        BomNum8 = 0
        BomNum9 = 0
        BomNum10 = 0
        BomNum11 = 0
        BomNum12 = 0
        BomStr1 = ""
        BomStr2 = ""
        BomStr3 = ""
        BomStr4 = ""
        BomStr5 = ""
        BomStr6 = ""
        BomStr7 = ""
        BomStr8 = ""
        BomStr9 = ""
        BomNum13 = 0
        BomNum14 = 0
        BomNum15 = 0
        BomNum16 = 0
        BomNum17 = 0
        BomNum18 = 0
        BomNum19 = 0
        BomNum20 = 0
        BomNum21 = 0
        BomNum22 = 0
        BomNum23 = 0
        BomStr10 = ""
        BomStr11 = ""
        BomStr12 = ""
        BomNum24 = 0
        BomNum25 = 0
        BomNum26 = 0
        BomNum27 = 0
        BomStr13 = ""
        BomStr14 = ""
        BomNum28 = 0
        BomNum29 = 0
        BomNum30 = 0
        BomNum31 = 0
        BomNum32 = 0
        BomNum33 = 0
        BomNum34 = 0
        BomNum35 = 0
        BomNum36 = 0
        BomNum37 = 0
        BomStr15 = ""
        BomStr16 = ""
        BomStr17 = ""
        BomStr18 = ""
        BomStr19 = ""
        BomStr20 = ""
        BomStr21 = ""
        BomStr22 = ""
        BomNum38 = 0
        BomNum39 = 0
        BomNum40 = 0
        BomNum41 = 0
        BomNum42 = 0
        BomNum43 = 0
        BomNum44 = 0
        BomNum45 = 0
        BomNum46 = 0
        BomStr23 = ""
        BomStr24 = ""

        ' Focus goes back to the product box, where entry of the next record starts.
        TBoxProduk.Focus()
    End Sub

    Private Sub TBoxProduk_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxProduk.MouseDown
        ' A right-click runs the same browse as F7. FBrw receives AccProduk and the current text,
        ' and its result replaces the box contents.
        If e.Button = MouseButtons.Right Then
            TBoxProduk.Text = FBrw(AccProduk, TBoxProduk.Text)
        End If

    End Sub

    Private Sub TBoxProduk_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxProduk.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' When FTampil reports False, the code is wiped and focus stays in the product
                ' box. On success, focus moves on to the date picker.
                If FTampil() = False Then
                    TBoxProduk.Text = ""
                    Exit Sub
                End If
                DtpTgl.Focus()
            Case Keys.F7
                TBoxProduk.Text = FBrw(AccProduk, TBoxProduk.Text)

            Case Else
                ' Any other key enables delete, but only when SecDel is set and RightsVar.Kdel
                ' is True.
                If SecDel = True Then
                    If RightsVar.Kdel Then
                        TBarMgr.Tools(DelAct).SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns the next Urutan to use: one above the highest existing value, or 1 when there is
    ''' none. For example, Urutan values 1, 3 and 2 sort with 3 first, giving 4.
    ''' </summary>
    Public Function FNoUrut() As Integer
        Dim NoUrut As Integer
        NoUrut = 0
        ' The guard checks the grid's row count, while the values come from DtOffset. If the grid
        ' is empty, the result is 1 whatever DtOffset holds.
        If GrdOffsetW.Rows.Count > 0 Then
            Dim RowOff() As DataRow
            ' The rows are sorted descending and only the first is read, so NoUrut takes the highest
            ' Urutan.
            RowOff = DtOffset.Select("", "Urutan DESC")
            For I = 0 To RowOff.Length - 1
                NoUrut = RowOff(I)("Urutan")
                Exit For
            Next
        End If
        NoUrut = NoUrut + 1
        Return NoUrut
    End Function

    ''' <summary>
    ''' Looks up the product name for item code stritem within the current company. It returns an
    ''' empty string when no row matches, when the column is NULL, or when the query fails.
    ''' </summary>
    Function FTampilProduk(ByVal stritem As String) As String
        Me.Cursor = Cursors.WaitCursor
        ' A new connection is built on each call and closed after the Try block. Because the Catch
        ' swallows errors, the close and the cursor reset still run when opening or querying
        ' throws.
        ConMsSql = c.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        strcmd = "select ITM_PRD_N from ITEM where ITM_ID=@ITM_ID and ITM_CMP=@ITM_CMP"
        Dim dtr As MySqlDataReader
        Dim itemName = ""
        Try
            ConMsSql.Open()
            Com = New MySqlCommand(strcmd, ConMsSql)
            Com.Parameters.AddWithValue("@ITM_ID", stritem)
            Com.Parameters.AddWithValue("@ITM_CMP", Ps_comID)
            dtr = Com.ExecuteReader
            ' Each returned row overwrites itemName, so if several rows match, the last one read
            ' wins.
            While dtr.Read
                itemName = IIf(IsDBNull(dtr.Item("ITM_PRD_N")), "", dtr.Item("ITM_PRD_N"))
            End While
            dtr.Close()
        Catch ex As Exception
            ' The error is shown to the user and not rethrown. The caller then receives whatever
            ' itemName held, which is empty unless a row had already been read.
            MessageBox.Show("Gagal menampilkan data :" & ex.Message)

        End Try
        ConMsSql.Close()
        Me.Cursor = Cursors.Default
        Return itemName
    End Function
End Class
