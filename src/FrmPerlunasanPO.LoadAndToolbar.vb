' Drives a PO payment form: on load it applies user rights to the toolbar, fills a
' supplier/reference combo with outstanding PO items from a MySQL procedure, and, when no PO
' number was handed in, checks the first PO row to decide whether the SHPS tool is shown. Toolbar
' clicks dispatch by tool index to clearing, processing, printing or closing. Pclear and the load
' routine reset the same StrParam/TglParam/DecParam state. FBrw blanks the shared browse slots,
' opens a modal browse dialog and takes back the chosen code.
Imports MySql.Data.MySqlClient

Partial Public Class FrmPerlunasanPO
    Inherits System.Windows.Forms.Form

    Dim MyKoneksi As New WELTEVIK
    Dim Keuser As New WELTEVIKUser
    ' The PO passed in and what the browse dialog leaves behind.
    Private Class WELTEVIKVarGlobal
        Friend Shared nopo As String = ""
        ''' <summary>
        ''' Shared slots filled by the browse dialog; they start as Nothing until FBrw blanks them,
        ''' so read them only after a FBrw call.
        ''' </summary>
        Friend Shared formkode, kodebarang, kodewarna, kodePriceLvl, namabarang, namawarna, satkode1, sat1, satkode2, sat2, satkode3, sat3jum1, sat3, satjum2, formnote As String
    End Class
    Dim FNewRec As Boolean
    Dim StrSqlStmt As String
    Dim StrSqlCon As String
    Dim MySqlcmd As MySqlCommand
    Dim DtOutstanding As New DataTable
    Dim StrParam1, StrParam2, StrParam3 As String
    Dim TglParam As DateTime
    Dim DecParam As Decimal
    Dim StrParam4 As String

    Private Sub FrmPerlunasanPO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Keuser.F_frmrights(Ps_Group, Me.Name)

        ' Any nonzero Kedit enables SMPN; only zero disables it.
        TbarM.Tools.Item("SMPN").SharedProps.Enabled = IIf(Kedit = 0, False, True)
        TbarM.Tools.Item("SHPS").SharedProps.Enabled = IIf(Kdel = 0, False, True)

        ' Ps_ap11 of zero disables SHPS whatever Kdel allows; otherwise Kdel decides as above.
        If Ps_ap11 = 0 Then
            TbarM.Tools.Item("SHPS").SharedProps.Enabled = False
        Else
            TbarM.Tools.Item("SHPS").SharedProps.Enabled = IIf(Kdel = 0, False, True)
        End If

        TTips.SetToolTip(TBoxNo, "Nomor Pembayaran Nota")

        FNewRec = False
        StrSqlStmt = "pnPOBayar_browse"

        Dim getKwitansi As New WELTEVIKTra

        ' The consumer code box gets whatever F_formcode returns for the "pnPOBayar_browse" key.
        Me.TBoxCons.Text = getKwitansi.F_formcode(StrSqlStmt)

        Dim col1 As New DataColumn
        Dim col2 As New DataColumn
        col1.ColumnName = "noreff"
        col2.ColumnName = "namasup"
        ' namasup is added before noreff, so column 0 of the bound combo is the supplier name and
        ' column 1 the reference, which the widths below follow.
        DtOutstanding.Columns.Add(col2)
        DtOutstanding.Columns.Add(col1)
        Dim MyCmd As New MySqlConnection
        MyCmd = MyKoneksi.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try

            MyCmd.Open()

            'Isi Combobox PO yang Outstanding
            StrSqlCon = "CALL pnARoutstanding_browse(" & "'" & "PO" & "'" & ")"

            MySqlcmd = New MySqlCommand(StrSqlCon, MyCmd)

            Dim MyAdapter As MySqlDataReader = MySqlcmd.ExecuteReader

            While MyAdapter.Read
                Dim drow As DataRow = DtOutstanding.NewRow

                ' DBNull values become empty strings so the combo never shows nulls.
                drow.Item("noreff") = IIf(IsDBNull(MyAdapter.Item("noreff")), "", MyAdapter.Item("noreff"))
                drow.Item("namasup") = IIf(IsDBNull(MyAdapter.Item("namasup")), "", MyAdapter.Item("namasup"))
                DtOutstanding.Rows.Add(drow)
            End While
            MyAdapter.Close()

            ' The open-state check runs only when nopo is blank, which is its starting value.
            If WELTEVIKVarGlobal.nopo.Trim = "" Then
                StrSqlCon = "CALL pnDtPO_browse()"
                MySqlcmd = New MySqlCommand(StrSqlCon, MyCmd)

                MyAdapter = MySqlcmd.ExecuteReader

                While MyAdapter.Read
                    ' Only the first row is looked at: a null ISOpen counts as 1, and a value
                    ' below 2 makes SHPS visible, while 2 or more leaves the visibility as it was.
                    ' Both branches leave the loop after one row.
                    If CInt(IIf(IsDBNull(MyAdapter.Item("ISOpen")), 1, MyAdapter.Item("ISOpen"))) >= 2 Then
                        Exit While
                    Else
                        TbarM.Tools.Item("SHPS").SharedProps.Visible = True
                    End If
                    Exit While
                End While
                MyAdapter.Close()

                ' SHPS still hidden after the check means the PO is treated as closed for payment,
                ' so the user is told.
                If TbarM.Tools.Item("SHPS").SharedProps.Visible = False Then
                    MyCmd.Close()
                    Dim result = MessageBox.Show("PO telah di close Pembayaran")
                End If
            End If

        Catch ex As Exception
            ' A failure anywhere in the block only shows a message; the close below still runs and
            ' the combo is still bound to whatever rows were read.
            Dim results As DialogResult = MessageBox.Show("Connection Failure :" & ex.Message)
        End Try

        MyCmd.Close()
        ErrProv.Clear()

        ' Clears the parameter state that later processing reads, the same reset Pclear does.
        StrParam1 = ""
        StrParam2 = ""
        StrParam3 = ""
        TglParam = Now
        DecParam = 0
        StrParam4 = ""
        CboSup.DataSource = DtOutstanding
        CboSup.DisplayLayout.Bands(0).Columns(0).Width = 120
        CboSup.DisplayLayout.Bands(0).Columns(1).Width = 180

    End Sub

    Private Sub TbarM_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TbarM.ToolClick
        Dim I As Integer

        I = e.Tool.Index

        ' Tool order decides the action: 0 clears, 1 processes with an empty mode, 2 processes
        ' with "BARUU" after a Yes confirmation that defaults to No, 3 opens the print form, 4
        ' closes.
        Select Case I
            Case 0
                Call Pclear()
            Case 1
                Call prosesTrx("")
            Case 2
                If MessageBox.Show("Delete data ?", "PELENGKAP DATA", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Call prosesTrx("BARUU")
                End If
            Case 3
                Dim FrmPembayaranPur As New FrmPerlunasanPOPrint
                Dim FrmMain As FrmMain
                FrmMain = Me.MdiParent
                ' The print form gets the current consumer code and the Ps_ap11 flag and opens
                ' inside the same MDI parent.
                FrmPembayaranPur.strcons = TBoxCons.Text
                FrmPembayaranPur.intfprint = Ps_ap11
                FrmPembayaranPur.MdiParent = FrmMain
                FrmPembayaranPur.Show()
            Case 4
                Me.Close()
        End Select
    End Sub

    Sub Pclear()
        Me.TbarM.Tools.Item("UBHD").SharedProps.Enabled = True
        Me.TbarM.Tools.Item("BALK").SharedProps.Enabled = False
        Me.ErrProv.Clear()
        FNewRec = False
        TBoxNo.Text = ""
        DTPTgl.Value = Now
        TBoxRem.Text = ""
        CboSup.Text = ""
        CEdtBayar.Value = 0
        GrdAR.Visible = False
        CEdtBayar.Enabled = True

        StrParam1 = ""
        StrParam2 = ""
        StrParam3 = ""
        TglParam = Now
        DecParam = 0
        StrParam4 = ""
        ' Rows of DtAr are dropped, not its columns, so the grid can be refilled with the same
        ' layout.
        DtAr.Rows.Clear()
        Dim focusToForm As Boolean
        focusToForm = TBoxNo.Focus()

    End Sub

    ''' <summary>
    ''' Shared browse results are blanked first so a code left by an earlier browse is not taken
    ''' as this one's pick. nilai comes back unchanged unless "browse" is requested in any
    ''' letter case and a code is chosen.
    ''' </summary>
    Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        WELTEVIKVarGlobal.formkode = ""
        WELTEVIKVarGlobal.kodebarang = ""
        WELTEVIKVarGlobal.kodewarna = ""
        WELTEVIKVarGlobal.kodePriceLvl = ""
        WELTEVIKVarGlobal.namabarang = ""
        WELTEVIKVarGlobal.namawarna = ""
        WELTEVIKVarGlobal.satkode1 = ""
        WELTEVIKVarGlobal.sat1 = ""
        WELTEVIKVarGlobal.satkode2 = ""
        WELTEVIKVarGlobal.sat2 = ""
        WELTEVIKVarGlobal.satkode3 = ""
        WELTEVIKVarGlobal.sat3jum1 = ""
        WELTEVIKVarGlobal.sat3 = ""
        WELTEVIKVarGlobal.satjum2 = ""
        WELTEVIKVarGlobal.formnote = ""
        Dim dsbrw As DataSet
        dsbrw = New DataSet()
        Select Case LCase(jenis)
            Case "browse"
                Dim frmbrw As FrmBrowse1
                frmbrw = New FrmBrowse1
                ' The dialog is told which transaction to list; after it closes, formkode is
                ' non-empty only if something set it during the dialog, since it was blanked
                ' above.
                frmbrw.strtransaksi = "pnPOBayar_browse"
                frmbrw.ShowDialog()
                frmbrw.Dispose()
                If WELTEVIKVarGlobal.formkode <> "" Then
                    nilai = WELTEVIKVarGlobal.formkode
                End If
        End Select
        Return nilai
    End Function

End Class
