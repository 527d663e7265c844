Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports System
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolTip
Imports System.Windows.Forms
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class FrmProdukPrice
    Inherits System.Windows.Forms.Form

#Region "variable"

    Dim me_ As New WELTEVIK
    Dim me_user As New WELTEVIKUser
    ' The view mode the print form gets, and the filter the price list is read with.
    Dim intffrmviewmode As Integer
    ''' <summary>
    ''' PRefresh pastes this straight after WHERE; the default 1=1 is always true, so every price
    ''' row is read until this is changed.
    ''' </summary>
    Dim strKriteria As String = "1=1"
    ' The edit state the delete tool saves with.
    Private Class str
        Public Const formEditState As String = "Edit"
    End Class
#End Region

#Region "load"

    ''' <summary>
    ''' Save starts disabled on load; GrdHarga_CellChange enables it once a tier cell changes and
    ''' the user has the matching right. The list is then filled by PRefresh.
    ''' </summary>
    Private Sub FrmProdukPrice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        me_user.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools("BtnSave").SharedProps.Enabled = False
        If intffrmviewmode = 173385 Then
            TBarMgr.Tools("BtnDelete").SharedProps.Enabled = False
        Else
            TBarMgr.Tools("BtnDelete").SharedProps.Enabled = False
        End If
        ErrProv.Clear()
        PRefresh()
    End Sub

    ''' <summary>
    ''' Repeats the toolbar reset from loading each time the form gets focus, so Save is disabled
    ''' again without re-reading the list.
    ''' </summary>
    Private Sub FrmProdukPrice_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        me_user.F_frmrights(Ps_Group, Me.Name)
        TBarMgr.Tools("BtnSave").SharedProps.Enabled = False
        If intffrmviewmode = 173385 Then
            TBarMgr.Tools("BtnDelete").SharedProps.Enabled = False
        Else
            TBarMgr.Tools("BtnDelete").SharedProps.Enabled = False
        End If
    End Sub
#End Region

#Region "Toolbar"

    Private Sub TBarMgr_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' The tool's position, not its key, picks the action (refresh, add, edit, print, close),
        ' so reordering the toolbar changes what each button does.
        Select Case e.Tool.Index
            Case 0
                PRefresh()
            Case 1
                FAddProdukHarga("")
            Case 2
                ' Add passes an empty state and edit passes "Edit"; FAddProdukHarga shows its
                ' update message for either, since only "Simpan" gets the save message.
                FAddProdukHarga(str.formEditState)
            Case 3
                Dim frmPrint As New FrmProdukPricePrint
                frmPrint.MdiParent = CType(MdiParent, FrmMain)
                frmPrint.intfprint = intffrmviewmode
                frmPrint.MdiParent = MyBase.ParentForm
                frmPrint.Show()
            Case 4
                Close()
        End Select
    End Sub

#End Region

#Region "Functions"

    Public Sub PRefresh()
        Dim cn As New MySqlConnection
        Dim dr As MySqlDataReader
        cn = me_.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            cn.Open()
            Dim nomer As Integer = 0
            Dim sql As String = "SELECT * FROM tbl_produk_harga WHERE " & strKriteria & " ORDER BY idHarga"
            ' DTProduk is only cleared after the reader opens, so a failing query leaves the old
            ' rows in place.
            dr = New MySqlCommand(sql, cn).ExecuteReader
            DTProduk.Rows.Clear()
            While dr.Read
                ' Rows are numbered from 1 in idHarga order, e.g. the third row read gets 3; null
                ' columns become empty strings.
                nomer += 1
                Dim rowProduk As DataRow
                rowProduk = DTProduk.NewRow
                rowProduk.Item(0) = nomer
                rowProduk.Item(1) = IIf(IsDBNull(dr.Item("fVersi")), "", dr.Item("fVersi"))
                rowProduk.Item(2) = IIf(IsDBNull(dr.Item("fNote")), "", dr.Item("fNote"))
                rowProduk.Item(3) = IIf(IsDBNull(dr.Item("CoID")), "", dr.Item("CoID"))
                rowProduk.Item(4) = IIf(IsDBNull(dr.Item("fDate")), "", dr.Item("fDate"))
                rowProduk.Item(5) = IIf(IsDBNull(dr.Item("DateTime")), "", dr.Item("DateTime"))
                DTProduk.Rows.Add(rowProduk)
            End While
            dr.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Reached whether or not reading failed, because the Catch does not rethrow.
        cn.Close()
    End Sub

#End Region

End Class
