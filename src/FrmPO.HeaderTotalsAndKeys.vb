' Computes a purchase order's total, discount, VAT and payable amount, writes the discount and
' payable back to the master row, and drives focus moves and Save-tool enabling across the header
' fields. PsimpanHeader first sums the grid's line amounts into the total box. It then reads the
' master row's tax flag, discount type and discount percent, and when the flag is set it rebuilds
' the total from the detail rows and applies discount and VAT. The key handlers combine the mode
' flags Kedit and Kadd with the user group to decide when Save becomes enabled, and move focus
' from number to date to type to duration or delivery date.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb

Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigned a new connection on each PsimpanHeader call and closed at its end.
    ''' </summary>
    Dim cn As MySqlConnection
    Dim SQL As String
    ' PO master and detail with their number, company, discount and payable columns; the grid's
    ' item code and line amount keys.
    Dim v_POt_m As String = "po", v_POt_d As String = "po_order", F_NoTrans As String = "po_no", F_kd_comp As String = "comp_cd"
    Dim F_TXTDisc As String = "po_disc_amount", F_TXTBayar As String = "po_pay_total"
    Dim C_kd As String = "KodeItem", C_jml_brs As String = "GTotal"
    ''' <summary>
    ''' Converted to Boolean as the tax flag's starting value, so with "0" the flag is False unless
    ''' the master row sets it.
    ''' </summary>
    Dim FXPPN As String = "0"
    ' Form state of the key handlers: messages and names they compare, the Save tool's key.
    Dim F_Empty As String = "", DefaultD As Date, pedit As Boolean
    Dim FC_Administrator As String = "Administrator", CbSave As String = "", FC_Save As String = "", FC_CTax As String, FC_Ijin As String
    Dim F_Save As String = "BtAktif"

#Region "Auto Komputasi"
    ''' <summary>
    ''' Grid rows with an empty item code are left out of the first total, which is replaced later
    ''' if the master row's tax flag is set.
    ''' </summary>
    Sub PsimpanHeader(ByVal strtrno As String)
        Me.Cursor = Cursors.WaitCursor
        Dim drow As UltraGridRow
        Dim jbrutto, jbersih, jbperc, jbaperc As Decimal

        'hitung total
        For Each drow In GrdPO.Rows
            If drow.Cells(C_kd).Value <> "" Then
                jbrutto = jbrutto + drow.Cells(C_jml_brs).Value
            End If
        Next
        CEdtTotal.Value = jbrutto

        'hitung discount dan ppn
        phitung(v_POt_m)
        Dim FRS_po As MySqlDataReader
        cn = KPGM.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        SQL = "select * from " & v_POt_m & " where " & _
              F_NoTrans & "= @notrans and " & _
              F_kd_comp & " = @kdcomp"

        ' The master row values read below overwrite these defaults.
        Dim FXp As Boolean = Trim(FXPPN)
        Dim FTypeDisc As String = ""
        Dim jdisc, jdiscA, jgbayar As Decimal
        jdisc = 0
        jdiscA = 0
        jgbayar = 0
        jbrutto = 0
        Try

            cn.Open()
            cmd = New MySqlCommand(SQL, cn)
            cmd.Parameters.AddWithValue("@notrans", strtrno)
            cmd.Parameters.AddWithValue("@kdcomp", Ps_comID)
            FRS_po = cmd.ExecuteReader()
            ' Master columns are read by position: 29 is the tax flag (any nonzero integer is
            ' True), 30 the discount type and 34 the discount percent. If several rows match, the
            ' last one wins.
            Do While FRS_po.Read()
                FXp = FRS_po.GetInt32(29)
                FTypeDisc = IIf(IsDBNull(FRS_po(30)), "", FRS_po(30))
                jdisc = IIf(IsDBNull(FRS_po(34)), 0, FRS_po(34))
            Loop
            FRS_po.Close()

            If FXp = True Then
                SQL = "select * from " & v_POt_d & " where " & _
                      F_NoTrans & "= @notrans and " & _
                      F_kd_comp & " = @kdcomp"
                cmd = New MySqlCommand(SQL, cn)
                cmd.Parameters.AddWithValue("@notrans", strtrno)
                cmd.Parameters.AddWithValue("@kdcomp", Ps_comID)
                FRS_po = cmd.ExecuteReader()
                Do While FRS_po.Read()
                    ' Each detail line adds its amount at column 23 less its line discount at
                    ' column 48, with nulls counted as zero.
                    Dim jttl As Decimal = IIf(IsDBNull(FRS_po(23)), 0, FRS_po(23))
                    Dim jdis As Decimal = IIf(IsDBNull(FRS_po(48)), 0, FRS_po(48))
                    Dim jbers As Decimal = jttl - jdis
                    jbrutto = jbrutto + jbers
                Loop
                FRS_po.Close()
                CEdtTotal.Value = jbrutto

                'discount...
                If jdisc > 0 And jbrutto > 0 Then
                    jdiscA = jbrutto * (jdisc / 100)
                    CEdtDisc.Value = jdisc
                    CEdtDiscA.Value = jdiscA

                    jbrutto = jbrutto - jdiscA
                    CEdtGTotal.Value = jbrutto
                End If

                'grand total
                jgbayar = jbrutto

                CEdtBayar.Value = jgbayar

                'ppn
                If FTypeDisc = "P" Then
                    Dim jppn As Decimal
                    ' The rate is chosen by the form's date picker: 11 percent on or after this
                    ' cutoff, 10 percent before it.
                    If DtpTgl.Value.Date >= New Date(2022, 4, 1) Then
                        jppn = (jbrutto * 11) / 100
                    Else
                        jppn = (jbrutto * 10) / 100
                    End If

                    CEdtPPN.Value = jppn
                    jgbayar = jgbayar + jppn

                    CEdtBayar.Value = jgbayar
                End If
            End If

            'update master footer
            SQL = "update " & v_POt_m & "  set " & _
          F_TXTDisc & " = @disc , " & _
          F_TXTBayar & "= @bayar  where " & _
          F_NoTrans & " = @notrans and " & _
          F_kd_comp & " = @kdcomp"
            Dim cmdCek As New MySqlCommand(SQL, cn)
            cmdCek.Parameters.AddWithValue("@disc", jdiscA)
            cmdCek.Parameters.AddWithValue("@bayar", jgbayar)
            cmdCek.Parameters.AddWithValue("@notrans", strtrno)
            cmdCek.Parameters.AddWithValue("@kdcomp", Ps_comID)
            Dim q4 As Integer = cmdCek.ExecuteNonQuery()


        Catch ex As Exception
            MessageBox.Show("Ada kesalahan sewaktu menghitung total, discount, ppn, ...? :" & ex.Message.ToString)
        End Try
        ' Runs after success or a caught error, so the connection opened above is always closed
        ' here.
        cn.Close()
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Close Form"
    Private Sub BtnCLose_Click(sender As Object, e As EventArgs) Handles BtnCLose.Click
        Dim frmCancel As New FrmPOClose
        Dim mdiUtama As FrmMain = CType(MdiParent, FrmMain)
        frmCancel.MdiParent = mdiUtama
        frmCancel.Show()
    End Sub
#End Region

#Region "TAB KYBRD"
    Private Sub TBoxNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxNo.KeyUp
        ' F1 and right-click both open the browse for master records, and its result replaces the
        ' typed number.
        If e.KeyCode = Keys.F1 Then
            TBoxNo.Text = FBrw(v_POt_m, TBoxNo.Text)
        End If

        If e.KeyCode = Keys.Enter Then
            If TBoxNo.Text.Trim <> "" Then
                ' An unknown number shows the error marker, clears the form and keeps focus on the
                ' number box, so the date is never reached.
                If FTampil1(TBoxNo.Text) = False Then
                    ErrProv.SetError(TBoxNo, F_Empty)
                    PClear()
                    TBoxNo.Focus()
                    Exit Sub
                End If

            ElseIf Kedit = True And pedit = False Then
                TBarMgr.Tools(F_Save).SharedProps.Enabled = True
            End If
            DtpTgl.Focus()
        End If
    End Sub

    Private Sub TBoxNo_MouseDown(sender As Object, e As MouseEventArgs) Handles TBoxNo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TBoxNo.Text = FBrw(v_POt_m, TBoxNo.Text)
        End If
    End Sub

    Private Sub DtpTgl_KeyUp(sender As Object, e As KeyEventArgs) Handles DtpTgl.KeyUp
        If e.KeyCode = Keys.Enter Then
            CBoJenis.Focus()

        ElseIf DtpTgl.Value.ToString <> DefaultD.ToString Then
            If Kedit = True Then
                If Ps_Group <> FC_Administrator Then
                    TBarMgr.Tools(F_Save).SharedProps.Enabled = True
                End If
            ElseIf Kadd = True Or Kadd = True And String.Compare(CbSave, FC_Save) > 0 Then
                TBarMgr.Tools(F_Save).SharedProps.Enabled = True
            End If
        End If
    End Sub

    Private Sub CBoJenis_TabIndexChanged(sender As Object, e As EventArgs) Handles CBoJenis.TabIndexChanged
        ' When the lowercased type matches FC_CTax or FC_Ijin, the duration resets to 1 and
        ' becomes editable. Any other type disables it.
        If CBoJenis.Text <> F_Empty Then
            Select Case CBoJenis.Text.ToLower
                Case FC_CTax, FC_Ijin
                    NUDLama.Value = 1
                    NUDLama.Enabled = True
                Case Else
                    NUDLama.Enabled = False
            End Select

            If Kedit = True Then
                If Ps_Group <> FC_Administrator Then
                    TBarMgr.Tools(F_Save).SharedProps.Enabled = True
                End If
            ElseIf Kadd = True Or Kadd = False And String.Compare(CbSave, FC_Save) > 0 Then
                TBarMgr.Tools(F_Save).SharedProps.Enabled = True
            End If
        End If
    End Sub

    Private Sub CBoJenis_KeyUp(sender As Object, e As KeyEventArgs) Handles CBoJenis.KeyUp
        ' Errors from setting the duration control are swallowed so the focus move and Save logic
        ' below still run.
        Try
            Select Case CBoJenis.Text.ToLower
                Case FC_CTax, FC_Ijin
                    NUDLama.Value = 1
                    NUDLama.Enabled = True
                Case Else
                    NUDLama.Enabled = False
            End Select
        Catch ex As Exception
        End Try

        ' Enter goes to the duration only while it is enabled, otherwise straight to the delivery
        ' date.
        If e.KeyCode = Keys.Enter Then
            If NUDLama.Enabled = True Then
                NUDLama.Focus()
            Else
                DtpDel.Focus()
            End If
        ElseIf CBoJenis.Text <> F_Empty Then
            If Kedit = True Then
                If Ps_Group <> FC_Administrator Then
                    TBarMgr.Tools(F_Save).SharedProps.Enabled = True
                End If
            ElseIf Kadd = True Or Kadd = False And String.Compare(CbSave, FC_Save) > 0 Then
                TBarMgr.Tools(F_Save).SharedProps.Enabled = True
            End If
        End If
    End Sub

    Private Sub NUDLama_KeyUp(sender As Object, e As KeyEventArgs) Handles NUDLama.KeyUp
        ' NumPad0, not Enter, moves on to the next field, and any other key with a nonzero
        ' duration applies the same Save-enabling rules as the other fields.
        If e.KeyCode = Keys.NumPad0 Then
            TBoxSPK.Focus()

        ElseIf NUDLama.Value <> 0 Then
            If Kedit = True Then
                If Ps_Group <> FC_Administrator Then
                    TBarMgr.Tools(F_Save).SharedProps.Enabled = True
                End If
            ElseIf Kadd = True Or Kadd = False And String.Compare(CbSave, FC_Save) > 0 Then
                TBarMgr.Tools(F_Save).SharedProps.Enabled = True
            End If
        End If
    End Sub
#End Region
End Class
