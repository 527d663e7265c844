' Loads one transaction by its trno into the form and returns True when the header table has no
' row for it. The header query reads the table named by mutasi; a hit fills the header controls
' from that row and from the Ds2, Ds8 or Ds9 lookups, and leaves the grid as it was. A miss reads
' item lines from the same table with an "_ok" suffix into DTKeluar. For the pembelian or
' pengadaan paths it then overlays quantities from the transaction named by cno1. The final block
' sets grid and toolbar state from Fbaru, path, cket and Ufull.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AddB and AddD are tool keys in TBarMgr. asesor is spliced into each SELECT column list and
    ''' mutasi is the base table name. Fbacahdata and FormCaption are set only when a header row is
    ''' found.
    ''' </summary>
    Dim AddB As String = "save", AddD As String = "delete", asesor As String = "asesor", mutasi As String = "mutasi", Fbacahdata As Boolean, FormCaption As String = ""
    ''' <summary>
    ''' Ds2, Ds8 and Ds9 each get their own new DataTable. They are searched by NICK prefix to fill
    ''' CboKe. path, cket and cno1 persist between calls, so a miss sees the previous call's values.
    ''' </summary>
    Dim Ntrno As String, path As String = "", cket, cno1, KokB As String, Tgllalu As Date, Ds2, Ds8, Ds9 As New DataTable, Ufull As Boolean

    Function FTampil1(ByVal strtrno As String)
        Dim Fbaru As Boolean
        Dim nmr As Integer

        ' Both tools are enabled and columns 21 and 22 hidden on every call. The final block
        ' re-shows those columns only for a miss outside pembelian or pengadaan.
        TBarMgr.Tools(AddB).SharedProps.Enabled = True
        TBarMgr.Tools(AddD).SharedProps.Enabled = True
        GridKeluar.DisplayLayout.Bands(0).Columns(22).Hidden = True
        GridKeluar.DisplayLayout.Bands(0).Columns(21).Hidden = True

        Me.Cursor = Cursors.WaitCursor
        con = DCO.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        strsql = "Select " & asesor & ",INPUTUSER,tgl_trkeluar,koreksi,ket,no1,jkeluar,no2,trno,`path`,keke,ke1 from " & mutasi & " where trno=@trno"

        Dim dr As MySqlDataReader
        Fbaru = True
        ' Column 18 is reset to editable here, so an earlier ActivateOnly lock does not carry into
        ' this load.
        GridKeluar.DisplayLayout.Bands(0).Columns(18).CellActivation = Activation.AllowEdit
        Try
            con.Open()
            cmd = New MySqlCommand(strsql, con)
            cmd.Parameters.AddWithValue("@trno", strtrno)
            dr = cmd.ExecuteReader
            Do While dr.Read
                Fbaru = False
                Fbacahdata = True
                FormCaption = "Cari Data"
                Ntrno = strtrno
                ' CDate throws on a NULL date. The Catch below reports it, and the remaining
                ' fields stay unread.
                Tgllalu = CDate(dr.Item("tgl_trkeluar"))
                path = IIf(IsDBNull(dr.Item("path")), "", dr.Item("path"))
                cket = IIf(IsDBNull(dr.Item("ket")), "", dr.Item("ket"))
                cno1 = IIf(IsDBNull(dr.Item("no1")), "", dr.Item("no1"))
                TBoxPO.Text = IIf(IsDBNull(dr.Item("no2")), "", dr.Item("no2"))
                DtpTgl.Value = Tgllalu
                TBoxKet.Text = cket
                TBoxNo1.Text = cno1

                For idx As Integer = 0 To CBoJenis.Items.Count - 1
                    ' Matches the first item whose trimmed text starts with the trimmed path. For
                    ' example, path "abc" matches item "abcde" because Left takes three
                    ' characters. An empty path compares zero characters and so picks the first
                    ' item.
                    If Microsoft.VisualBasic.Left(CBoJenis.Items(idx).ToString().Trim, path.Trim.Length) = path.Trim Then
                        CBoJenis.Text = CBoJenis.Items(idx).ToString()
                        Exit For
                    End If
                Next

                ' inputuser chooses both the title text and the lookup table. Exit Select keeps
                ' only the first NICK that starts with cno1. Any other inputuser value leaves both
                ' combos unchanged.
                Select Case dr.Item("inputuser")
                    Case "ke2"
                        CBoKe1.Text = "Kepala Seksi Umum"
                        For Each row In Ds2.Select("NICK like '" & cno1.Trim & "%'")
                            CboKe.Text = row.Item("firstname")
                            Exit Select
                        Next
                    Case "ke8"
                        CBoKe1.Text = "Kepala Produksi"
                        For Each row In Ds8.Select("NICK like '" & cno1.Trim & "%'")
                            CboKe.Text = row.Item("firstname")
                            Exit Select
                        Next
                    Case "ke9"
                        CBoKe1.Text = "Kepala Bagian PM"
                        For Each row In Ds9.Select("NICK like '" & cno1.Trim & "%'")
                            CboKe.Text = row.Item("firstname")
                            Exit Select
                        Next
                End Select
                KokB = IIf(IsDBNull(dr.Item("koreksi")), "", dr.Item("koreksi"))
            Loop
            dr.Close()
            If Fbaru = True Then
                ' Reached only on a miss, with the header reader already closed, because one
                ' connection cannot hold two open readers.
                strsql = "Select " & asesor & ",INPUTUSER,tgl_trkeluar,koreksi,ket,no1,jkeluar,no2,trno,`path`,keke,ke1 from " & mutasi + "_ok where trno=@trno"
                cmd = New MySqlCommand(strsql, con)
                cmd.Parameters.AddWithValue("@trno", strtrno)
                dr = cmd.ExecuteReader
                ' The grid table is cleared only on this branch, so a found header keeps whatever
                ' rows DTKeluar already held.
                DTKeluar.Rows.Clear()
                Do While dr.Read
                    nmr = nmr + 1
                    Dim userrow As DataRow = DTKeluar.NewRow()
                    ' noselect is a 1-based running count of the rows read, independent of the
                    ' stored nmr.
                    userrow("noselect") = nmr
                    userrow("nmr") = IIf(IsDBNull(dr.Item("nmr")), "", dr.Item("nmr"))
                    userrow("kdbrg") = IIf(IsDBNull(dr.Item("kdbrg")), "", dr.Item("kdbrg"))
                    userrow("nmbrg") = IIf(IsDBNull(dr.Item("nmbrg")), "", dr.Item("nmbrg"))
                    userrow("qty") = IIf(IsDBNull(dr.Item("qty")), 0, dr.Item("qty"))
                    userrow("harga") = IIf(IsDBNull(dr.GetDecimal("harga")), 0, dr.GetDecimal("harga"))
                    userrow("nmsat") = IIf(IsDBNull(dr.Item("nmsat")), "", dr.Item("nmsat"))
                    userrow("qout") = IIf(IsDBNull(dr.Item("qty")), 0, dr.Item("qty"))
                    userrow("qxout") = userrow("qty")
                    userrow("kdrak") = userrow("kdrak")
                    userrow("qty1") = userrow("qty")
                    userrow("qty2") = userrow("qty")
                    userrow("qty3") = userrow("qty")
                    userrow("qty0") = userrow("qty")
                    userrow("jumlah") = IIf(IsDBNull(dr.GetDecimal("jumlah")), 0, dr.GetDecimal("jumlah"))
                    userrow("harga_r") = IIf(IsDBNull(dr.Item("harga_r")), "", dr.Item("harga_r"))
                    userrow("masa") = IIf(IsDBNull(dr.GetDecimal("masa")), 0, dr.GetDecimal("masa"))
                    ' The value is masa times qty. For example, masa 12 and qty 3 give 36.
                    userrow("nilai_r") = userrow("masa") * userrow("qty")
                    DTKeluar.Rows.Add(userrow)
                Loop
                dr.Close()

                If path.ToLower = "pembelian" Or path.ToLower.ToLower = "pengadaan" Then
                    If path.ToLower = "pembelian" Then
                        strsql = "Select " & asesor & ",INPUTUSER,tgl_trkeluar,koreksi,ket,no1,jkeluar,no2,trno,`path`,keke,ke1 from " & mutasi + "_ok where trno=@trno"
                    End If
                    If path.ToLower = "pengadaan" Then
                        strsql = "Select " & asesor & ",INPUTUSER,tgl_trkeluar,koreksi,ket,no1,jkeluar,no2,trno,`path`,keke,ke1 from " & mutasi + "_ok where trno=@trno"
                    End If
                    cmd = New MySqlCommand(strsql, con)
                    ' This binds cno1 rather than strtrno, so it reads the lines of the
                    ' transaction referenced by no1.
                    cmd.Parameters.AddWithValue("@trno", cno1)
                    dr = cmd.ExecuteReader
                    Do While dr.Read
                        Dim kdbrg As String = IIf(IsDBNull(dr.Item("nmr")), "", dr.Item("nmr"))
                        Dim nmbrg As String = IIf(IsDBNull(dr.Item("nmbrg")), "", dr.Item("nmbrg"))
                        Dim qty3 As Decimal = IIf(IsDBNull(dr.Item("qty")), 0, dr.Item("qty"))
                        Dim harga As Integer = IIf(IsDBNull(dr.Item("harga_r")), 0, dr.Item("harga_r"))

                        Dim ftab As DataTable = DTKeluar
                        ' The filter takes rows whose kdbrg equals the source nmr and whose nmbrg
                        ' equals the source nmbrg. It also requires qty to equal the source
                        ' harga_r as text.
                        For Each row In ftab.Select("kdbrg='" & kdbrg.Trim & "' and nmbrg='" & nmbrg.Trim & "' and qty='" & CStr(harga) & "'")
                            row("qty1") = qty3
                            ' qty0 becomes the source qty times the row's harga. For example, 2
                            ' and 1500 give 3000.
                            row("qty0") = qty3 * row("harga")
                        Next
                    Loop
                    dr.Close()
                End If
            Else
                dr.Close()
            End If
        Catch ex As Exception
            ' Any failure is shown and swallowed, so execution continues to close the connection,
            ' restore the cursor and return Fbaru.
            Dim msg = MessageBox.Show("terjadi kesalahan" & ex.Message)
        End Try

        con.Close()
        ' Header controls are unlocked only when no header row exists.
        If Fbaru = True Then
            CBoJenis.Enabled = True
            CboKe.Enabled = True
            CBoKe1.Enabled = True
            TBoxNo1.Enabled = True
            ' These two paths lock column 18, because it is filled from the referenced
            ' transaction. Other paths expose columns 21 and 22 instead.
            If path.ToLower = "pembelian" Or path.ToLower.ToLower = "pengadaan" Then
                GridKeluar.DisplayLayout.Bands(0).Columns(18).CellActivation = Activation.ActivateOnly
            Else
                GridKeluar.DisplayLayout.Bands(0).Columns(22).Hidden = False
                GridKeluar.DisplayLayout.Bands(0).Columns(21).Hidden = False
            End If
            ' Row selectors appear only when cket equals "mutasi - out" and Ufull is True.
            ' Otherwise they are explicitly turned off.
            If cket = "mutasi - out" And Ufull = True Then
                TBarMgr.Tools(AddD).SharedProps.Enabled = True
                GridKeluar.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            Else
                GridKeluar.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
            End If
        End If
        Me.Cursor = Cursors.Default
        ' The function has no declared return type, so the Boolean is returned as Object.
        Return Fbaru
    End Function

End Class
