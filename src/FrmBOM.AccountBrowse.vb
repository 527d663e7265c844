' Adds an account lookup to the BOM form. FBrw first clears the shared selection fields in modVar.
' It then queries acc_mast over MySQL into a new DataSet and relabels the columns. The table is
' bound to a modal FrmBrowse grid, with the first row whose id starts with the typed text
' activated. After the dialog closes, the pick comes back only through modVar.S_acc_id and
' modVar.S_is_enter. The three cases differ only in the columns they select and the group_id
' filter.
Imports MySql.Data.MySqlClient
Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the MySQL connection used by every case of FBrw, built from the server, user,
    ''' password and database settings passed to F_con.
    ''' </summary>
    Private objCon As New WELTEVIK

    ''' <summary>
    ''' Shows an account lookup chosen by jenis (case-insensitive) with nilai as the typed text.
    ''' Returns the picked acc_id, or nilai unchanged when nothing is picked or jenis matches no
    ''' case.
    ''' </summary>
    Public Function FBrw(ByVal jenis As String, ByVal nilai As String) As String
        ' Every selection field is blanked before browsing, so an id left by an earlier lookup
        ' cannot pass the S_acc_id test after the dialog closes.
        modVar.S_acc_id = ""
        modVar.S_vou_id = ""
        modVar.S_emp_id = ""
        modVar.S_fab_id = ""
        modVar.S_fab_grp = ""
        modVar.S_col_id = ""
        modVar.S_ven_id = ""
        modVar.S_proc_id = ""
        modVar.S_form_nam = ""
        modVar.S_itm_id = ""
        modVar.S_com_id = ""
        modVar.S_styl_id = ""
        modVar.S_proc_shrt = ""
        modVar.S_sz_id = ""
        modVar.S_conn = ""
        Dim dcol_nam As String = ""
        ' A fresh DataSet per call, so "Table1" holds only this query's rows.
        Dim dc As New DataSet
        ' LCase makes the match case-insensitive. A jenis matching no case skips to the return
        ' with the globals already cleared.
        Select Case LCase(jenis)
            Case "customer"
                modVar.S_form_nam = "select_acc"
                Dim frmBrw As New FrmBrowse
                Dim cnn As New MySqlConnection
                ' The adapter's Fill opens the connection itself when it is closed and closes it
                ' again afterwards.
                cnn = objCon.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                ' Only rows with acc_end = 0 are listed, sorted by name. This case accepts nine
                ' group ids, while the other two accept only '001' and '002'.
                dcol_nam = "SELECT acc_id, acc_nam, add1, add2 FROM " & S_sUsr & "acc_mast  where acc_end = 0 and group_id in('001','002','005','007','008','009','010','011','004') order by acc_nam"
                Dim adp As New MySqlDataAdapter(dcol_nam, cnn)
                Dim col1 As New DataColumn
                adp.Fill(dc, "Table1")
                Dim dCol As DataColumn
                Dim str, str1 As String
                Dim flex25 As Int16
                ' Renames by position. flex25 starts at 0 and follows the column index, so acc_id
                ' at 0 becomes "A/c Id" and add2 at 3 becomes "Address 2". Any column not listed
                ' keeps its database name.
                For Each dCol In dc.Tables("Table1").Columns
                    str = dCol.ColumnName : str1 = dCol.ColumnName
                    Select Case str1
                        Case "acc_id" : str = "A/c Id"
                        Case "acc_nam" : str = "A/c Name"
                        Case "add1" : str = "Address 1"
                        Case "add2" : str = "Address 2"
                    End Select
                    dc.Tables("Table1").Columns(flex25).ColumnName = str
                    flex25 += 1
                Next

                frmBrw.DtGrid.Text = "List of a/c"
                frmBrw.DtGrid.DataSource = dc
                frmBrw.DtGrid.DataMember = "Table1"
                frmBrw.Name = "frBrw"
                ' Only the id and name columns get fixed widths. Address columns keep the grid's
                ' default width.
                frmBrw.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 100
                frmBrw.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 250

                Dim z2 As Infragistics.Win.UltraWinGrid.UltraGridRow
                If nilai.Trim <> "" Then
                    For Each z2 In frmBrw.DtGrid.Rows
                        ' Case-insensitive prefix match on the id cell. nilai " ab1 " trims to
                        ' "ab1", and a row with id "AB100" gives Left("ab100", 3) = "ab1", so that
                        ' row is activated. Since rows are in name order, the first match by name
                        ' wins.
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(z2.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            z2.Activated = True
                            Exit For
                        End If
                    Next
                End If
                ' ShowDialog blocks until the browse form closes. A modal form is not disposed on
                ' close, hence the explicit Dispose.
                frmBrw.ShowDialog()
                frmBrw.Dispose()
                ' The pick is taken only when an id was set and S_is_enter is True. Any other
                ' close of the dialog leaves nilai as passed in.
                If modVar.S_acc_id <> "" And modVar.S_is_enter = True Then
                    nilai = modVar.S_acc_id
                    ' Exit Select only leaves this case. Without it, control would still reach the
                    ' return.
                    Exit Select
                End If

            ' Same flow as "customer", but it adds add3 and add4 and uses the narrower group
            ' filter. Here add1 to add4 keep their raw column names because only the id and name
            ' are relabelled.
            Case "select_acc"
                modVar.S_form_nam = "select_acc"
                Dim frmBrw As New FrmBrowse
                Dim cnn As New MySqlConnection
                cnn = objCon.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                dcol_nam = "SELECT acc_id, acc_nam, add1, add2, add3, add4 FROM " & S_sUsr & "acc_mast  where acc_end = 0 and group_id in('001','002') order by acc_nam"
                Dim adp As New MySqlDataAdapter(dcol_nam, cnn)
                Dim col1 As New DataColumn
                adp.Fill(dc, "Table1")
                Dim dCol As DataColumn
                Dim str, str1 As String
                Dim flex25 As Int16
                For Each dCol In dc.Tables("Table1").Columns
                    str = dCol.ColumnName : str1 = dCol.ColumnName
                    Select Case str1
                        Case "acc_id" : str = "A/c Id"
                        Case "acc_nam" : str = "A/c Name"
                    End Select
                    dc.Tables("Table1").Columns(flex25).ColumnName = str
                    flex25 += 1
                Next

                frmBrw.DtGrid.Text = "List of a/c"
                frmBrw.DtGrid.DataSource = dc
                frmBrw.DtGrid.DataMember = "Table1"
                frmBrw.Name = "frBrw"
                frmBrw.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 100
                frmBrw.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 250

                Dim z2 As Infragistics.Win.UltraWinGrid.UltraGridRow
                If nilai.Trim <> "" Then
                    For Each z2 In frmBrw.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(z2.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            z2.Activated = True
                            Exit For
                        End If
                    Next
                End If
                frmBrw.ShowDialog()
                frmBrw.Dispose()
                If modVar.S_acc_id <> "" And modVar.S_is_enter = True Then
                    nilai = modVar.S_acc_id
                    Exit Select
                End If

            ' Lists only id and name, with the same narrow group filter as "select_acc".
            Case "acc_nam"
                modVar.S_form_nam = "select_acc"
                Dim frmBrw As New FrmBrowse
                Dim cnn As New MySqlConnection
                cnn = objCon.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                dcol_nam = "SELECT acc_id, acc_nam FROM " & S_sUsr & "acc_mast  where acc_end = 0 and group_id in('001','002') order by acc_nam"
                Dim adp As New MySqlDataAdapter(dcol_nam, cnn)
                Dim col1 As New DataColumn
                adp.Fill(dc, "Table1")
                Dim dCol As DataColumn
                Dim flex25 As Int16
                For Each dCol In dc.Tables("Table1").Columns
                    Dim str As String = dCol.ColumnName
                    Dim str1 As String = dCol.ColumnName
                    Select Case str1
                        Case "acc_id" : str = "A/c Id"
                        Case "acc_nam" : str = "A/c Name"
                    End Select
                    dc.Tables("Table1").Columns(flex25).ColumnName = str
                    flex25 += 1
                Next

                frmBrw.DtGrid.Text = "List of a/c"
                frmBrw.DtGrid.DataSource = dc
                frmBrw.DtGrid.DataMember = "Table1"
                frmBrw.Name = "frBrw"
                frmBrw.DtGrid.DisplayLayout.Bands(0).Columns(0).Width = 100
                frmBrw.DtGrid.DisplayLayout.Bands(0).Columns(1).Width = 250

                If nilai.Trim <> "" Then
                    Dim z2 As Infragistics.Win.UltraWinGrid.UltraGridRow
                    For Each z2 In frmBrw.DtGrid.Rows
                        If nilai.Trim.ToLower = Microsoft.VisualBasic.Left(z2.Cells(0).Text.ToLower, nilai.Trim.Length) Then
                            z2.Activated = True
                            Exit For
                        End If
                    Next
                End If
                frmBrw.ShowDialog()
                frmBrw.Dispose()
                ' There is no Exit Select here. The result is the same because the return follows
                ' directly.
                If modVar.S_acc_id <> "" And modVar.S_is_enter = True Then
                    nilai = modVar.S_acc_id
                End If

        End Select
        ' Returns the picked id, or nilai exactly as passed in, untrimmed, when nothing was
        ' chosen.
        Return nilai
    End Function


End Class
