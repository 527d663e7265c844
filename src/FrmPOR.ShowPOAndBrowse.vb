' Loads one stored transaction into the form and opens lookup dialogs. FTampilPO reads the header
' through a master-detail join and sets the payment radio buttons, the date and the supplier name
' looked up in dtSup. It then rereads the detail rows in stored order into DTPO and resets the
' total editors. FBrw blanks the shared GlobVar fields, shows FrmBrowse1 for "crn" or "price", and
' returns GlobVar.TampilNoTR if it is no longer empty. dtSup must be filled before FTampilPO runs,
' or the supplier name is not set.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Partial Public Class FrmPOR
    Inherits System.Windows.Forms.Form

    Dim FungsiControl As New WELTEVIK
    ' What the browse dialogs leave behind.
    Private Class GlobVar
        ''' <summary>
        ''' Shared fields hold one value for every FrmPOR instance, so two open forms see the same
        ''' browse result.
        ''' </summary>
        Friend Shared TampilNoTR, TempCr, TempDB, TampilTmp, TampilItem, TabelBrw, KdBrw, TampilNoTR1, TampilNoTR2, ListTabel, FieldCr, strSQL, strsortBy, strrowno, FieldsTampil As String
    End Class
    ''' <summary>
    ''' FTampilPO sets PK to False, StrQL to "MASTER" and kodeTampil to the loaded number, which
    ''' marks the form as showing a stored record.
    ''' </summary>
    Dim PK As Boolean
    Dim CN As MySqlConnection
    Dim queri As MySqlCommand
    Dim StrQL As String
    Dim kodeTampil As String
    Dim stat As String
    Dim rbMode As String
    Dim GTotal As Decimal
    Dim dtSup As New DataTable

    ''' <summary>
    ''' The return type is not declared, so a Boolean comes back as Object. It is True only when at
    ''' least one row matched and no exception was raised.
    ''' </summary>
    Function FTampilPO(ByVal strtrno As String)
        Dim SubTotal As Decimal
        Dim _no As Integer
        ' The first button is the default, so an empty or unknown so_at leaves it selected.
        RBtn1.Checked = True
        RBtn2.Checked = False
        RBtn3.Checked = False
        Cursor = Cursors.WaitCursor
        CN = FungsiControl.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' The left outer join still returns the master row when there are no details, so _Ok can
        ' become True with an empty grid. Header values repeat on every joined row, and the loop
        ' keeps those of the last row.
        StrSql = "select a.tr_no,a.tr_date,a.cu_id,a.crn,a.so_at,a.wh_id,a.bp_at,a.bp_date,a.sales_id,a.ref_no,b.* from POR_master a left outer join POR_det b on a.tr_no = b.tr_no where a.tr_no=@trno"
        StrQL = ""
        Dim rd As MySqlDataReader
        Dim _Ok As Boolean = False
        Try
            CN.Open()
            queri = New MySqlCommand(StrSql, CN)
            queri.Parameters.AddWithValue("@trno", strtrno)
            rd = queri.ExecuteReader
            Do While rd.Read
                _Ok = True
                PK = False
                StrQL = "MASTER"
                kodeTampil = strtrno
                stat = IIf(IsDBNull(rd("crn")), "", rd("crn"))
                rbMode = IIf(IsDBNull(rd("so_at")), "", rd("so_at"))
                ' This is by position. The ten listed master columns take indexes 0 to 9 and b.*
                ' starts at 10, so index 15 is the sixth POR_det column.
                GTotal = IIf(IsDBNull(rd(15)), 0, rd(15))
                Tgl = IIf(IsDBNull(rd("tr_date")), Now, rd("tr_date"))
                Dim dataRow As DataRow
                Select Case rbMode
                    Case "CASH"
                        RBtn1.Checked = True
                    Case "TRANSFER"
                        RBtn2.Checked = True
                    Case "CKG"
                        RBtn3.Checked = True
                End Select
                DtpTgl.Value = Tgl
                If stat.Trim <> "" Then
                    ' The first row whose trimmed column 0 equals crn supplies the name from
                    ' column 1. With no match, TBoxSup keeps its earlier text.
                    For Each dataRow In dtSup.Rows
                        If dataRow(0).ToString.Trim = stat.Trim Then
                            TBoxSup.Text = dataRow(1)
                            Exit For
                        End If
                    Next
                End If
            Loop
            rd.Close()
            If _Ok Then
                ' A second query is needed because the first reader is already closed. ORDER BY NO
                ' sets the display order, and _no renumbers the rows 1, 2, 3 whatever NO holds.
                StrSql = "select * from POR_det where tr_no=@trno ORDER BY NO"
                queri = New MySqlCommand(StrSql, CN)
                queri.Parameters.AddWithValue("@trno", strtrno)
                rd = queri.ExecuteReader
                DTPO.Rows.Clear()
                Do While rd.Read
                    _no += 1
                    Dim baris As DataRow = DTPO.NewRow
                    baris(0) = _no
                    baris(1) = IIf(IsDBNull(rd("pr_id")), "", rd("pr_id"))
                    baris(2) = IIf(IsDBNull(rd("nm")), "", rd("nm"))
                    ' rd(3), rd(4) and rd(16) are positions in POR_det's own columns, so
                    ' reordering that table changes what lands in these cells.
                    baris(3) = IIf(IsDBNull(rd(4)), 0, rd(4))
                    baris(4) = IIf(IsDBNull(rd("unit")), "", rd("unit"))
                    baris(5) = IIf(IsDBNull(rd("wh_id")), 0, rd("wh_id"))
                    baris(6) = 0
                    baris(7) = IIf(IsDBNull(rd(3)), 0, rd(3))
                    baris(8) = 0
                    baris(9) = 0
                    baris(10) = IIf(IsDBNull(rd(16)), 0, rd(16))
                    baris(11) = 1
                    DTPO.Rows.Add(baris)
                    SubTotal += baris(7)
                Loop
                rd.Close()
                CEdtTotal.Value = 0
                ' Only GTotal from the header is shown, and it goes in the discount editor. The
                ' other totals start at zero.
                CEdtDisc.Value = GTotal
                CEdtDiscA.Value = 0
                CEdtGTotal.Value = 0
                CEdtPPN.Value = 0
                CEdtBayar.Value = 0
            End If
        Catch ex As Exception
            _Ok = False
            MessageBox.Show("Can't Load Insert Data." + ex.Message.ToString)
        End Try
        ' This runs after a caught error too, so the connection is closed on both paths.
        CN.Close()

        If _Ok Then
            ' Only Ps_ID "1" enables the first toolbar tool and shows row selectors.
            If Ps_ID = "1" Then
                TBarMgr.Tools(0).SharedProps.Enabled = True
                GrdPO.DisplayLayout.Bands(0).Override.RowSelectors = DefaultableBoolean.True
            Else
                GrdPO.DisplayLayout.Bands(0).Override.RowSelectors = DefaultableBoolean.False
            End If
        End If

        Cursor = Cursors.Default
        Return _Ok
    End Function

    Function FBrw(ByVal jenis As String, ByVal nilai As String) As String

        ' All fields are blanked first so that a value left from an earlier browse is not taken as
        ' a new pick.
        GlobVar.TampilNoTR = ""
        GlobVar.TempCr = ""
        GlobVar.TempDB = ""
        GlobVar.TampilTmp = ""
        GlobVar.TampilItem = ""
        GlobVar.TabelBrw = ""
        GlobVar.KdBrw = ""
        GlobVar.TampilNoTR1 = ""
        GlobVar.TampilNoTR2 = ""
        GlobVar.ListTabel = ""
        GlobVar.FieldCr = ""
        GlobVar.strSQL = ""
        GlobVar.strsortBy = ""
        GlobVar.strrowno = ""
        GlobVar.FieldsTampil = ""
        Dim myds As New DataSet
        ' The match ignores case. Any other value returns nilai with no dialog shown.
        Select Case LCase(jenis)
            Case "crn"
                Dim frm As New FrmBrowse1
                frm.strtransaksi = "crn"
                Dim dlg As DialogResult = frm.ShowDialog()
                frm.Dispose()
                ' The dialog result is ignored. If nothing was picked, nilai comes back
                ' unchanged.
                If GlobVar.TampilNoTR <> "" Then
                    nilai = GlobVar.TampilNoTR
                End If
            ' This follows the same flow as "crn", but the dialog is told "price".
            Case "price"
                Dim frm As New FrmBrowse1
                frm.strtransaksi = "price"
                Dim dlg As DialogResult = frm.ShowDialog()
                frm.Dispose()
                If GlobVar.TampilNoTR <> "" Then
                    nilai = GlobVar.TampilNoTR
                End If
        End Select
        Return nilai
    End Function
End Class
