' Handles the product form's toolbar clicks and its New actions across the Produk, Kategori and
' Tipe tabs. Tools are dispatched by position: save and delete both call the active tab's save
' routine, with delete passing a " Delete='1'" fragment, and then reload that tab. Pclear and the
' three New buttons reset input controls and the matching cached fields, and set Baru to True.
' Pclear disables the New and Delete tools, while the New buttons enable them.
Imports MySql.Data.MySqlClient
Imports WELTEVIK.Modul
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class FrmProduk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every reset path below sets this to True.
    ''' </summary>
    Dim Baru As Boolean
    ' The designer's New and Delete tools.
    Const c_new As String = "Baru"
    Const c_delete As String = "Hapus"
    ''' <summary>
    ''' Each of these is reset to empty or zero together with its matching input control.
    ''' </summary>
    Dim c_pkategori, c_ptipe, c_pnama, c_pproduct, c_pstdu, c_pset, c_tkategori As String
    Dim c_kkategori As String
    Dim c_tipe As String
    Dim c_ctr As Integer
    Dim c_nmin As Decimal

    Private Sub TBarMgr_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBarMgr.ToolClick
        ' The Index of the clicked tool selects the case, so reordering the toolbar changes which
        ' action runs.
        Dim toolkey As Integer = e.Tool.Index
        Select Case toolkey
            Case 0  'tool new
                Pclear()

            Case 1
                Select Case TabCtrl.ActiveTab.Key
                    Case "Produk"
                        ' An empty fragment means a plain save.
                        SaveProduk("")
                        PRefresh()
                    Case "Kategori"
                        SaveKat("")
                        RefreshKat()
                    Case "Tipe"
                        SaveTipe("")
                        RefreshTipe()
                End Select
            Case 2  'tool delete
                Select Case TabCtrl.ActiveTab.Key
                    Case "Produk"
                        ' Deletion reuses the save routine with a Delete='1' fragment, then
                        ' reloads the tab.
                        SaveProduk(" Delete='1'")
                        PRefresh()
                    Case "Kategori"
                        SaveKat(" Delete='1'")
                        RefreshKat()
                    Case "Tipe"
                        SaveTipe(" Delete='1'")
                        RefreshTipe()
                End Select
            Case 3  'tool Print
                Dim MdiChild As New FrmProdukPrint
                MdiChild.MdiParent = CType(MdiParent, FrmMain)
                MdiChild.intfprint = 1
                MdiChild.MdiParent = Me.ParentForm
                MdiChild.Show()
            Case 4  'tool Exit
                Me.Close()
        End Select
    End Sub

    Public Sub Pclear()
        ' Only the Produk and Kategori tabs are reloaded and focused; on the Tipe tab the fields
        ' below are still cleared.
        Select Case TabCtrl.ActiveTab.Key
            Case "Produk"
                PRefresh()
                TBoxPProduct.Focus()
            Case "Kategori"
                RefreshKat()
                TBoxKKategori.Focus()
        End Select

        ' Both tools are looked up by key, not by the index used in the click handler.
        TBarMgr.Tools(c_new).SharedProps.Enabled = False
        TBarMgr.Tools(c_delete).SharedProps.Enabled = False
        ErrProv.Clear()
        Baru = True
        UpdatePrd = False

        TBoxPProduct.Text = ""
        TBoxPNama.Text = ""
        CBoxPKat.Text = ""
        CBoxPTipe.Text = ""
        TBoxPStdu.Text = ""
        TBoxMin.Value = 0
        CBoxSet.Checked = False
        CBoxPPN.Text = "0.00"

        TBoxKKategori.Text = ""
        c_kkategori = ""
        CBoxTKategori.Text = ""
        TBoxTTipe.Text = ""
        c_tkategori = ""
        c_tipe = ""

        c_pproduct = ""
        c_pnama = ""
        c_pkategori = ""
        c_ptipe = ""
        c_pstdu = ""
        c_pset = ""
        c_ctr = 0
        c_nmin = 0
    End Sub

    ''' <summary>
    ''' Clears only the product inputs, unlike Pclear, which also clears the category and type
    ''' inputs and resets c_ctr.
    ''' </summary>
    Private Sub BtnPNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPNew.Click
        Baru = True
        UpdatePrd = False
        TBoxPStdu.Text = ""
        TBoxPNama.Text = ""
        CBoxPTipe.Text = ""
        CBoxPKat.Text = ""
        TBoxMin.Value = 0
        CBoxPPN.Text = "0.00"

        c_pnama = ""
        c_pkategori = ""
        c_ptipe = ""
        c_pstdu = ""
        c_pset = ""
        c_pproduct = ""
        c_nmin = 0
        CBoxSet.Checked = False
        TBarMgr.Tools(c_new).SharedProps.Enabled = True
        TBarMgr.Tools(c_delete).SharedProps.Enabled = True
        ErrProv.Clear()
        TBoxPProduct.Text = ""
        TBoxPProduct.Focus()
    End Sub

    ''' <summary>
    ''' Resets only the category entry and leaves UpdatePrd unchanged.
    ''' </summary>
    Private Sub BtnKNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnKNew.Click
        Baru = True
        TBoxKKategori.Text = ""
        c_kkategori = ""
        TBarMgr.Tools(c_new).SharedProps.Enabled = True
        TBarMgr.Tools(c_delete).SharedProps.Enabled = True
        ErrProv.Clear()
        TBoxKKategori.Focus()
    End Sub

    ''' <summary>
    ''' Resets only the type name, so CBoxTKategori and c_tkategori keep their current values.
    ''' </summary>
    Private Sub BtnTNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTNew.Click
        Baru = True
        TBoxTTipe.Text = ""
        c_tipe = ""
        TBarMgr.Tools(c_new).SharedProps.Enabled = True
        TBarMgr.Tools(c_delete).SharedProps.Enabled = True
        ErrProv.Clear()
        TBoxTTipe.Focus()
    End Sub
End Class
