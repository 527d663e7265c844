Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs three queries on one connection, in order. The Product row fills the product boxes. The
    ''' second and third queries filter on TBoxProduct.Text, so they depend on what the first query
    ''' wrote there. The function returns True only when the second query finds an Mc row.
    ''' </summary>
    Function FTampilProd(ByVal strprod As String) As Boolean
        Me.Cursor = Cursors.WaitCursor ''
        Dim dr As MySqlDataReader
        ' The function starts at False and becomes True only inside the Mc loop. A Product match
        ' by itself never makes it True.
        FTampilProd = False

        ' The connection is created before the Try and opened inside it, so a failed Open still
        ' reaches the Close after the Catch.
        conn = clWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try

            conn.Open()

            ' strprod is passed as the LIKE pattern unchanged. If it holds wildcards, several
            ' products can match, but the Exit While below keeps only the first row read.
            StrSql = "SELECT * FROM " & SvrDB_ & ".dbo.Product WHERE ID LIKE @prod"
            MyCmd = New MySqlCommand(StrSql, conn)
            MyCmd.Parameters.AddWithValue("@prod", strprod)
            dr = MyCmd.ExecuteReader
            While (dr.Read())
                TBoxProduct.Text = IIf(IsDBNull(dr("ProdCode")), "", dr("ProdCode"))
                TBoxNama.Text = IIf(IsDBNull(dr("ProdName")), "", dr("ProdName"))
                TBoxTipe.Text = IIf(IsDBNull(dr("Type")), "", dr("Type"))
                TBoxStdu.Text = IIf(IsDBNull(dr("ProdStdUnit")), "", dr("ProdStdUnit"))
                StrShift = IIf(IsDBNull(dr("ProdShift")), "", dr("ProdShift"))

                ' This loop runs only when a Product row is found, so DTProses keeps its old units
                ' otherwise.
                For Each row In DTProses.Rows

                    ' Every process row takes the product's standard unit.
                    row("Satuan") = TBoxStdu.Text

                Next

                Exit While
            End While
            ' This reader is closed before the next ExecuteReader on the same connection, because
            ' MySqlClient allows only one open reader per connection.
            dr.Close()

            'Bom 1
            StrSql = "SELECT mc.*, mc1.mcname, box.BoxCode, box.BoxName "
            StrSql = StrSql & "FROM " & SvrDB_ & ".dbo.Mc mc "
            StrSql = StrSql & "LEFT JOIN " & SvrDB_ & ".dbo.MaterialConBom mc1 ON mc.McCode=mc1.mccode "
            StrSql = StrSql & "LEFT JOIN " & SvrDB_ & ".dbo.box box ON mc1.mccode=box.BoxCode "
            StrSql = StrSql & "WHERE mc.ProdCbm LIKE @prodcode"
            MyCmd = New MySqlCommand(StrSql, conn)
            ' If no Product row matched, this still filters on whatever text TBoxProduct already
            ' held.
            MyCmd.Parameters.AddWithValue("@prodcode", TBoxProduct.Text)
            dr = MyCmd.ExecuteReader
            'untuk Mencari satu satu record
            While (dr.Read())

                TBoxNoMC.Text = IIf(IsDBNull(dr("mccode")), "", dr("mccode"))
                TBoxUkuran.Text = IIf(IsDBNull(dr("McSize")), "", dr("McSize"))
                TBoxUP.Text = IIf(IsDBNull(dr("McGrswgt")), "", dr("McGrswgt"))
                TBoxUP1.Text = IIf(IsDBNull(dr("McNetwgt")), "", dr("McNetwgt"))

                TBoxProduk1.Text = IIf(IsDBNull(dr("mcname")), "", dr("mcname"))
                TBoxNama1.Text = IIf(IsDBNull(dr("BoxName")), "", dr("BoxName"))

                TBoxCruise.Text = IIf(IsDBNull(dr("McHeight")), "", dr("McHeight"))
                TBoxSF.Text = IIf(IsDBNull(dr("McNorm")), "", dr("McNorm"))
                TBoxJP1.Text = IIf(IsDBNull(dr("McPcs")), "", dr("McPcs"))
                TboxProses.Text = IIf(IsDBNull(dr("McProdP")), "", dr("McProdP"))
                TboxPelanggan.Text = IIf(IsDBNull(dr("McCurr")), "", dr("McCurr"))

                'shelf life
                BomShelfLife = IIf(IsDBNull(dr("McShelfLife")), "", dr("McShelfLife"))
                TBoxAlamat.Text = IIf(IsDBNull(dr("McAddress")), "", dr("McAddress"))

                'Cavity
                intcavity = IIf(IsDBNull(dr("McCav")), 1, dr("McCav"))

                ' This is reached only after the boxes above are filled, so True always means the
                ' Mc fields were loaded.
                FTampilProd = True
                Exit While
            End While
            dr.Close()

            ' The volume is rounded to 2 decimals. For example, 30*20*40*1*1 = 24000, and
            ' 24000/1000000 = 0.024, which gives 0.02.
            StrSql = "SELECT ROUND(((Heigth*Width*Length*BoxJpb*Scale)/1000000),2) as boxvol "
            StrSql = StrSql & "FROM " & SvrDB_ & ".dbo.Mc mc "
            StrSql = StrSql & "LEFT JOIN " & SvrDB_ & ".dbo.box box ON mc.McCode=box.BoxCode "
            StrSql = StrSql & "WHERE mc.ProdCbm LIKE @prodcode"
            MyCmd = New MySqlCommand(StrSql, conn)
            MyCmd.Parameters.AddWithValue("@prodcode", TBoxProduct.Text)
            dr = MyCmd.ExecuteReader
            While (dr.Read())
                ' A null volume shows 0. If no row comes back, TBoxStok keeps its earlier value.
                TBoxStok.Value = IIf(IsDBNull(dr("boxvol")), 0, dr("boxvol"))

                Exit While
            End While

            ' Only the four Product fields are cleared when no Mc row matched, even if a Product
            ' row was found.
            If FTampilProd = False Then

                TBoxProduct.Text = ""
                TBoxNama.Text = ""
                TBoxTipe.Text = ""
                TBoxStdu.Text = ""

            End If

        Catch ex As Exception
            ' After an error the function returns False unless a Mc row had already been read.
            MessageBox.Show("Gagal Koneksi System :" & ex.Message)
        End Try

        ' Reached after both success and a caught error, so the connection closes and the cursor
        ' returns to normal either way.
        conn.Close()
        Me.Cursor = Cursors.Default ''

    End Function

    ''' <summary>
    ''' F2 and Enter are checked separately, so one keystroke is only ever one of them.
    ''' </summary>
    Private Sub TBoxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNo.KeyUp

        If e.KeyCode = Keys.F2 Then

            ' The text is replaced by whatever FBrw returns for the "BRWSPK" browse, seeded with
            ' the current number.
            TBoxNo.Text = FBrw("BRWSPK", TBoxNo.Text)

        End If

        If e.KeyCode = Keys.Enter Then

            If TBoxNo.Text.Trim <> "" Then

                ' An order number that is not found keeps focus here and stops before the date
                ' field.
                If Not (FTampil1(TBoxNo.Text) = True) Then

                    ' The error marker is set and PClear is then called, so the form does not keep
                    ' fields from an earlier order.
                    ErrProv.SetError(TBoxNo, "Data tidak ditemukan;")

                    Call PClear()

                    TBoxNo.Focus()

                    Exit Sub

                End If

            Else

                ' An empty number may enable New instead of loading anything.
                If tFmStyleCB = True And fbtnsts Then

                    TBarMgr.Tools(arrTool(idxNew)).SharedProps.Enabled = True

                End If

            End If

            ' Focus reaches the date either after a successful load or after an empty number.
            DtpTgl.Focus()

        End If

    End Sub

    ''' <summary>
    ''' A right-click opens the same browse as F2.
    ''' </summary>
    Private Sub TBoxNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBoxNo.MouseDown

        If e.Button = MouseButtons.Right Then

            TBoxNo.Text = FBrw("BRWSPK", TBoxNo.Text)

        End If

    End Sub

    Private Sub DtpTgl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DtpTgl.KeyUp

        Select Case e.KeyCode

            Case Keys.Enter

                ' The two radio checks are separate Ifs. If neither button is checked, Enter
                ' leaves focus on the date.
                If RBtnJ1.Checked Then

                    Me.TBoxCO.Focus()

                End If
                If RBtnJ2.Checked Then

                    Me.TBoxProduct.Focus()

                End If

            Case Else

                ' Only the day, month and year are compared. Any key other than Enter can enable
                ' Add when the date differs from the system date.
                If DtpTgl.Value.ToString("dd/MM/yyyy") <> DTSystem.ToString("dd/MM/yyyy") Then

                    ' With fbtnsts set, the style flag alone decides whether Add is enabled.
                    If fbtnsts Then

                        If tFmStyleCB = True Then

                            TBarMgr.Tools(arrTool(idxAdd)).SharedProps.Enabled = True

                        End If

                    Else

                        ' Without fbtnsts, Add also needs UserF6 and a ntmrsts other than "B".
                        If UserF6 = True And ntmrsts <> "B" Then

                            TBarMgr.Tools(arrTool(idxAdd)).SharedProps.Enabled = True

                        End If

                    End If

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Add is enabled by the same flag rules as a date change. The click also always turns on the
    ''' product and customer-order inputs.
    ''' </summary>
    Private Sub RBtnJ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtnJ1.Click

        If fbtnsts Then

            If tFmStyleCB = True Then

                TBarMgr.Tools(arrTool(idxAdd)).SharedProps.Enabled = True

            End If

        ElseIf UserF6 = True And ntmrsts <> "B" Then

            TBarMgr.Tools(arrTool(idxAdd)).SharedProps.Enabled = True

        End If

        TBoxProduct.Enabled = True
        TBoxProduct.BackColor = Color.WhiteSmoke
        Label6.Visible = True
        TBoxCons1.Visible = True
        TBoxCO.Visible = True
        ' TBoxCO gets focus after it is made visible, which matches the Enter path from the date
        ' picker when RBtnJ1 is checked.
        TBoxCO.Focus()

    End Sub

End Class
