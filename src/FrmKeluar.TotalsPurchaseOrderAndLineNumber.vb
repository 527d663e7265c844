' Loads the lines of one transaction from MySQL into DTKeluar, the table behind GridKeluar, and
' keeps each row's derived quantities up to date. FTampilPO runs a first query chosen by CBoJenis:
' spro reads jual/jualdt and sret reads beli/belidt. That query adds one row per line, numbered
' from 1 in keno. A second query over jual/jualdt then fills banyakasli and jml on rows whose
' isjudul, isupplier and ctr match. P_total recomputes jml or banyakasli on the edited active row,
' and FNoUrut gives the next keno for a new row.
Imports MySql.Data.MySqlClient

Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form

    Private cls As New WELTEVIK
    Dim TPass As String = "1"
    Private Comc As MySqlConnection
    Private GMCommand As MySqlCommand
    Private GMTable As New DataTable
    Dim strkdbarang As String
    ''' <summary>
    ''' Any strjns other than "jml" writes banyakasli. When unit equals unitasli, banyak is copied;
    ''' otherwise it is scaled by faktor, e.g. banyak 3 with faktor 12 gives jml 36, or banyakasli
    ''' 0.25.
    ''' </summary>
    Public Sub P_total(ByVal strjns As String)
        Try
            ' Commits the pending cell edit so the banyak read below holds the value just typed.
            GridKeluar.UpdateData()

            If GridKeluar.ActiveRow.Cells("unit").Text = GridKeluar.ActiveRow.Cells("unitasli").Text Then
                If strjns = "jml" Then
                    GridKeluar.ActiveRow.Cells("jml").Value = GridKeluar.ActiveRow.Cells("banyak").Value
                Else
                    GridKeluar.ActiveRow.Cells("banyakasli").Value = GridKeluar.ActiveRow.Cells("banyak").Value
                End If
            Else
                If strjns = "jml" Then
                    GridKeluar.ActiveRow.Cells("jml").Value = GridKeluar.ActiveRow.Cells("banyak").Value * GridKeluar.ActiveRow.Cells("faktor").Value
                Else
                    GridKeluar.ActiveRow.Cells("banyakasli").Value = GridKeluar.ActiveRow.Cells("banyak").Value / GridKeluar.ActiveRow.Cells("faktor").Value
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Error : " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only if the first query read at least one row, and only then are the unit
    ''' column and tools adjusted.
    ''' </summary>
    Public Function FTampilPO(ByVal strtrno As String)
        Me.Cursor = Cursors.WaitCursor
        Comc = cls.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Dim DR As MySqlDataReader
        strkdbarang = ""
        Dim BL As Boolean = False
        Dim intKeNo As Integer = 0
        Try
            ' Text in TBoxPO that is not a whole number leaves intKeNo at 0, the same as an
            ' entered 0.
            intKeNo = Integer.Parse(TBoxPO.Text)
        Catch ex As Exception
        End Try
        Try
            Comc.Open()
            ' Comparison is case-insensitive; both queries bind the same @trno and @app values.
            If CBoJenis.Text.ToLower = "spro" Then
                StrSql = "SELECT jual.trno,jualdt.vno, " & _
                    "date_format(jual.tgl, '%d %M %Y') AS tgl,jual.sup,jualdt.kobar," & _
                    "jualdt.barang, jualdt.banyak,jualdt.unit,jualdt.keket,jualdt.kepel,jualdt.faktor,jualdt.unitasli FROM " & _
                    "jualdt LEFT JOIN jual ON jualdt.trno=jual.trno where kao=@trno and jual.app=@app"
            End If

            If CBoJenis.Text.ToLower = "sret" Then
                StrSql = "SELECT beli.trno, belidt.vno, " & _
                    "date_format(beli.tgl, '%d %M %Y') AS tgl, beli.prs AS sup, " & _
                    "belidt.kobar, belidt.barang, belidt.banyak, belidt.unit, " & _
                    "belidt.keket,belidt.kepel,belidt.faktor,belidt.unitasli FROM " & _
                    "belidt LEFT JOIN beli ON belidt.trno=beli.trno where kao=@trno and beli.app=@app"
            End If

            GMCommand = New MySqlCommand(StrSql, Comc)
            GMCommand.Parameters.AddWithValue("@trno", strtrno)
            GMCommand.Parameters.AddWithValue("@app", TPass)
            DR = GMCommand.ExecuteReader
            ' Rows are replaced on each call, so keno restarts at 1.
            DTKeluar.Rows.Clear()
            Dim decjml As Decimal
            Dim intUrut As Integer
            Dim strkdsup As String = ""
            Dim isupplier As String
            Dim isjudul As String
            Dim ctr As Integer
            While DR.Read
                BL = True
                intUrut = intUrut + 1
                Dim DRw1 As DataRow = DTKeluar.NewRow
                DRw1("keno") = intUrut
                DRw1("No.PO") = IIf(IsDBNull(DR("kepel")) = True, "", DR("kepel"))
                DRw1("kdbarang") = IIf(IsDBNull(DR("kobar")) = True, "", DR("kobar"))
                DRw1("banyak") = IIf(IsDBNull(DR("banyak")) = True, 0, DR("banyak"))
                DRw1("unit") = IIf(IsDBNull(DR("unit")) = True, "", DR("unit"))
                DRw1("keterangan") = IIf(IsDBNull(DR("keket")) = True, "", DR("keket"))
                DRw1("faktor") = IIf(IsDBNull(DR("faktor")) = True, 0, DR("faktor"))
                DRw1("banyakasli") = 0
                DRw1("unitasli") = IIf(IsDBNull(DR("unitasli")) = True, 0, DR("unitasli"))
                ' The keys the second query's lines are matched on: vno, item code and the factor
                ' as the whole number ctr holds.
                DRw1("isjudul") = IIf(IsDBNull(DR("vno")) = True, "", DR("vno"))
                DRw1("isupplier") = DRw1("kdbarang")
                ' CInt rounds half to even, so faktor 2.5 gives ctr 2 and 3.5 gives 4; the second
                ' query's ctr goes through the same conversion, so equal factors still match.
                DRw1("ctr") = CInt(IIf(IsDBNull(DR("faktor")) = True, 0, DR("faktor")))
                ' Only the first non-empty sup is kept; it later selects the CboKe entry.
                If strkdsup.Trim = "" Then
                    strkdsup = IIf(IsDBNull(DR("sup")) = True, "", DR("sup"))
                End If
                DTKeluar.Rows.Add(DRw1)
                ' With intKeNo 0, TBoxPO is rewritten on every row and ends holding the last row's
                ' vno.
                If intKeNo = 0 Then
                    TBoxPO.Text = IIf(IsDBNull(DR("vno")) = True, "", DR("vno"))
                End If
            End While
            DR.Close()
            '------------------------------------------------------
            StrSql = "SELECT jual.trno, jualdt.vno, " & _
                    "date_format(jual.tgl, '%d %M %Y') AS tgl, jual.sup, " & _
                    "jualdt.kobar, jualdt.barang, jualdt.banyak, jualdt.unit, " & _
                    "jualdt.keket,jualdt.faktor FROM " & _
                    "jualdt LEFT JOIN jual ON jualdt.trno=jual.trno where kao=@trno and jual.app=@app"

            GMCommand = New MySqlCommand(StrSql, Comc)
            GMCommand.Parameters.AddWithValue("@trno", strtrno)
            GMCommand.Parameters.AddWithValue("@app", TPass)
            DR = GMCommand.ExecuteReader
            While DR.Read
                isjudul = IIf(IsDBNull(DR("vno")) = True, "", DR("vno"))
                isupplier = IIf(IsDBNull(DR("kobar")) = True, "", DR("kobar"))
                decjml = IIf(IsDBNull(DR("banyak")) = True, 0, DR("banyak"))
                ctr = IIf(IsDBNull(DR("faktor")) = True, 0, DR("faktor"))

                Dim drupd() As DataRow
                ' Single quotes are doubled so a quote in vno or the item code cannot break the
                ' filter expression; matches come back sorted by keno.
                drupd = DTKeluar.Select("isjudul='" & isjudul.Trim.Replace("'", "''") & "' and isupplier='" & isupplier.Trim.Replace("'", "''") & "' and ctr=" & ctr, "keno")
                Dim intctr As Integer
                For intctr = 0 To drupd.Length - 1
                    Dim drwmaster As DataRow = drupd(intctr)
                    ' Every matching row gets the same values, e.g. a second-query banyak of 2 on
                    ' a row with banyak 5 gives banyakasli 2 and jml 10.
                    drwmaster("banyakasli") = decjml

                    drwmaster("jml") = decjml * drwmaster("banyak")
                Next
            End While
            DR.Close()
            '--------------------------------------------
            If strkdsup.Trim <> "" Then
                Dim dr2 As DataRow
                For Each dr2 In GMTable.Rows
                    ' The first GMTable row whose first column equals the supplier code wins, and
                    ' its second column becomes CboKe's text.
                    If dr2.Item(0).ToString.Trim = strkdsup.Trim Then
                        CboKe.Text = dr2.Item(1)
                        Exit For
                    End If
                Next

            End If
        Catch ex As Exception
            MessageBox.Show("Error : " + ex.Message)
        End Try
        ' Placed after the Try, so the connection is closed even when a query raised an error.
        Comc.Close()
        If BL = True Then
            ' ActivateOnly lets unit cells be selected but not edited once rows are loaded.
            GridKeluar.DisplayLayout.Bands(0).Columns("unit").CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly

            ' Only Ps_ap11 1 gets the save tool enabled, while both branches show row selectors.
            If Ps_ap11 = 1 Then
                TBarMgr.Tools("save").SharedProps.Enabled = True
                GridKeluar.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            Else
                GridKeluar.DisplayLayout.Bands(0).Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            End If
        End If
        Me.Cursor = Cursors.Default
        Return BL
    End Function

    ''' <summary>
    ''' Sorting keno descending and leaving after the first row reads the largest keno, so the
    ''' result is that value plus one, or 1 when the grid has no rows.
    ''' </summary>
    Public Function FNoUrut() As Integer
        Dim intKeNo As Integer = 0
        If GridKeluar.Rows.Count > 0 Then
            Dim dr() As DataRow = DTKeluar.Select("", "keno desc")
            Dim intctr As Integer
            For intctr = 0 To dr.Length - 1
                intKeNo = dr(intctr)("keno")
                Exit For
            Next
        End If
        intKeNo = intKeNo + 1
        Return intKeNo
    End Function

End Class
