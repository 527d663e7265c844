' Drives a purchase-order form: on load it sets toolbar tool states, fills a two-column supplier
' table for the supplier combo, and, when KodeCabang is blank, checks the first branch row.
' Toolbar clicks are routed by tool index to clearing, saving, a confirmed delete (BtnSave_Click
' with "D3"), opening a print form, or closing. Pclear puts the form back into the same new-record
' toolbar state that load sets. FBrw blanks the mstrpa fields before showing a browse dialog, so a
' non-empty mstrpa1 afterwards must have been set while that dialog was open.
Imports MySql.Data.MySqlClient
Partial Public Class FrmTTPO
    Inherits System.Windows.Forms.Form

    Dim DKP As New WELTEVIK
    Dim objuser As New WELTEVIKUser
    ' No extra supplier condition; what the browse dialog leaves behind.
    Dim mstrkondisi As String = ""
    ''' <summary>
    ''' Cleared at the start of every FBrw call; only mstrpa1 is read back in this form.
    ''' </summary>
    Dim mstrpa1, mstrpa2, mstrpa3, mstrpa4, mstrpa5, mstrpa6, mstrpa7, mstrpa8, mstrpa9, mstrpa10, mstrpa11, mstrpa12, mstrpa13, mstrpa14, mstrpa15 As String
    Dim pudian As Boolean
    Dim m_SQL As String
    Dim msg As String
    Dim MSQLCmd As MySqlCommand
    ''' <summary>
    ''' Filled once during load and bound to CboSup: column 0 holds supkode and column 1 holds
    ''' supinisial.
    ''' </summary>
    Dim DTSup As New DataTable
    Dim mstrnmr, mstrtgl, mstrsup, mstrnmrfak As String
    Dim mdtetgl As Date

    Private Sub FrmTTPO_Load(ByVal eventSender As System.Object, ByVal eventArgs As _
System.EventArgs) Handles MyBase.Load
        Dim ITfakcari, ITfaknota As DataColumn
        Dim myrow As DataRow

        objuser.F_frmrights(Ps_Group, "FrmTTPO")
        ' Save is enabled and delete disabled at start, the same state Pclear restores.
        TBarMgr.Tools(1).SharedProps.Enabled = True
        TBarMgr.Tools(2).SharedProps.Enabled = False

        ' Print is allowed only when Ps_ap11 is 1, and the same value is passed to the print form
        ' as intfprint.
        If Ps_ap11 = 1 Then
            TBarMgr.Tools(3).SharedProps.Enabled = True
        Else
            TBarMgr.Tools(3).SharedProps.Enabled = False
        End If

        TTips.SetToolTip(TBoxNo, "Double klik untuk cari nomor PO")

        pudian = False

        msg = "FrmTTPO"
        Dim objcon As WELTEVIKTra = New WELTEVIKTra
        ' The form code shown in TBoxCons is later handed to the print form as strcons.
        TBoxCons.Text = objcon.F_formcode(msg)

        ITfakcari = New DataColumn()
        ITfaknota = New DataColumn()
        ITfakcari.ColumnName = "ITNo"
        ITfaknota.ColumnName = "ITNoFak"

        DTSup.Columns.Add(ITfaknota)
        DTSup.Columns.Add(ITfakcari)


        Dim mycon As New MySqlConnection
        mycon = DKP.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try

            mycon.Open()
            ' mstrkondisi is joined straight after supaktif='Y', so any non-empty value must begin
            ' with a space and a joining word to keep the SQL valid.
            m_SQL = "select supkode,supinisial from `m-supplier` where supaktif='Y'" & mstrkondisi & " order by supinisial"
            MSQLCmd = New MySqlCommand(m_SQL, mycon)
            Dim rd As MySqlDataReader = MSQLCmd.ExecuteReader

            Do While rd.Read()

                myrow = DTSup.NewRow
                ' Null codes or initials are stored as empty strings rather than DBNull.
                myrow(0) = IIf(IsDBNull(rd("supkode")) = True, "", rd("supkode"))
                myrow(1) = IIf(IsDBNull(rd("supinisial")) = True, "", rd("supinisial"))
                DTSup.Rows.Add(myrow)
            Loop
            rd.Close()
            ' The branch check runs only when KodeCabang is blank.
            If KodeCabang.Trim() = "" Then
                m_SQL = "select * from `m-cabang`"
                MSQLCmd = New MySqlCommand(m_SQL, mycon)
                rd = MSQLCmd.ExecuteReader
                ' Exit Do means only the first row is read; a null cabkode counts as 0 and leaves
                ' tool 2 as it was.
                Do While rd.Read
                    If CInt(IIf(IsDBNull(rd("cabkode")) = True, 0, rd("cabkode"))) >= 1 Then
                        TBarMgr.Tools(2).SharedProps.Visible = True
                    End If
                    Exit Do
                Loop
                rd.Close()
                ' Tool 2 is made visible only in the loop above, so this message appears when the
                ' first branch row did not do so.
                If TBarMgr.Tools(2).SharedProps.Visible = False Then
                    ' The connection is closed again after the Try, which does nothing on a
                    ' MySqlConnection that is already closed.
                    mycon.Close()
                    MessageBox.Show("Master Cabang Tidak Ada Cabang Utama")
                End If
            End If
        Catch ex As Exception
            ' Any failure only shows a message; loading continues and the combo is bound with
            ' whatever rows were read before the error.
            Dim x As DialogResult = MessageBox.Show("Gagal Ambil Data" & vbCrLf & ex.Message)
        End Try
        mycon.Close()

        ErrProv.Clear()
        mstrnmr = ""
        mstrtgl = ""
        mstrsup = ""
        mdtetgl = Now
        mstrnmrfak = ""

        ' The combo is bound only after DTSup has been filled, so it shows the loaded suppliers.
        CboSup.DataSource = DTSup
        CboSup.DisplayLayout.Bands(0).Columns(0).Width = 0
        CboSup.DisplayLayout.Bands(0).Columns(1).Width = 150
    End Sub

    Private Sub TBarMgr_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' Tool index 0 clears, 1 saves with an empty code, 2 deletes after confirmation, 3 opens
        ' printing, 4 closes the form.
        Select Case e.Tool.Index
            Case 0
                Pclear()
            Case 1
                BtnSave_Click((""))
            Case 2
                Dim msgboxanswer As DialogResult
                ' Button2 is the default, so pressing Enter answers No and nothing is deleted.
                msgboxanswer = MessageBox.Show("Anda yakin menghapus data ini?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If msgboxanswer = vbYes Then BtnSave_Click(("D3"))
            Case 3
                Dim frprint As New FrmTTPOPrint
                Dim MDI As FrmMain = CType(Me.MdiParent, FrmMain)
                frprint.strcons = TBoxCons.Text
                frprint.intfprint = Ps_ap11
                frprint.MdiParent = MDI
                frprint.Show()
            Case 4
                Me.Close()
        End Select

    End Sub
    Public Sub Pclear()
        TBarMgr.Tools(1).SharedProps.Enabled = True
        TBarMgr.Tools(2).SharedProps.Enabled = False
        ErrProv.Clear()
        pudian = False

        TBoxNo.Text = ""
        DtpTgl.Value = Now
        ' The start number is reset to 1.
        TBoxDari.Text = "1"
        CboSup.Text = ""

        GridFak.Visible = True

        mstrnmr = ""
        mstrtgl = ""
        mstrsup = ""
        mdtetgl = Now
        mstrnmrfak = ""

        DTFak.Rows.Clear()
        TBoxNo.Focus()
    End Sub

    Public Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        mstrpa1 = ""
        mstrpa2 = ""
        mstrpa3 = ""
        mstrpa4 = ""
        mstrpa5 = ""
        mstrpa6 = ""
        mstrpa7 = ""
        mstrpa8 = ""
        mstrpa9 = ""
        mstrpa10 = ""
        mstrpa11 = ""
        mstrpa12 = ""
        mstrpa13 = ""
        mstrpa14 = ""
        mstrpa15 = ""

        Dim mydtrbrw As New DataSet
        'jenis kodetransaksi
        Select Case LCase(jenis)
            Case "po"
                Dim FrBw As New FrmBrowse1
                FrBw.strtransaksi = "PO"
                FrBw.ShowDialog()
                FrBw.Dispose()
                If mstrpa1 <> "" Then nilai = mstrpa1
            Case Else

        End Select
        ' nilai comes back unchanged when the kind is not "po" or nothing was picked.
        Return nilai
    End Function

End Class
