' Lists a supplier's purchase orders that are still partly unpaid into DtAr and shows their
' outstanding total on the form. FTampil1 first disables toolbar tools 1 and 2. It then opens a
' connection from cMod.F_con and runs a parameterised query sorted by tdate. Each qualifying row
' becomes a numbered table row carrying a due date. After closing the connection, it re-enables
' tool 0 only when rows were added and S.separate_ar_so is 1, and returns whether any row was
' added.
Imports MySql.Data.MySqlClient

Partial Public Class FrmPerlunasanPO
    Inherits System.Windows.Forms.Form

    Dim cMod As New WELTEVIK
    ' The command timeout (0: none) and whether AR and SO are kept apart (0: no).
    Private Class S
        ''' <summary>
        ''' CommandTimeout is copied onto each query in FTampil1, and separate_ar_so gates toolbar
        ''' tool 0 after loading.
        ''' </summary>
        Friend Shared CommandTimeout As Integer = 0, separate_ar_so As Integer = 0
    End Class
    Dim CnPO As MySqlConnection
    Dim StrKonPO As String
    Dim CmPO As MySqlCommand
    Dim StrSupplier As String

    Function FTampil1(ByVal strsup As String)
        TbarM.Tools(1).SharedProps.Enabled = False
        TbarM.Tools(2).SharedProps.Enabled = False
        Cursor = Cursors.WaitCursor
        CnPO = cMod.F_con(Ps_Server, Ps_User_A,
                            Ps_Pass_S, SvrDB_)
        StrSupplier = ""
        Dim dtrPO As MySqlDataReader
        Dim isi As Boolean = False
        ' Clearing first means an empty or failed load never leaves the previous supplier's orders
        ' on screen.
        DtAr.Rows.Clear()
        Try
            CnPO.Open()
            StrKonPO = "SELECT 
formnumber,
createdate,
bayar,
total,
term,
tanggal,
tdate,
suppliername
"
            ' Only rows with bayar below total and all three payment columns at zero or below
            ' pass; a NULL in any of those columns fails the SQL comparison and drops the row.
            StrKonPO = StrKonPO & "FROM
" & SvrDB_ & ".d_productbuy AS PRO
WHERE
pricetype = '4' AND PRO.supplieridnumber=@strsup
AND PRO.bayar < pro.total and 
                                        (pro.paymentselain <=0
                                         and pro.paymentcek<=0 and pro.paymentdp<=0)  
ORDER BY tdate"

            CmPO = New MySqlCommand(StrKonPO, CnPO)
            CmPO.Parameters.AddWithValue("@strsup", strsup)
            CmPO.CommandTimeout = S.CommandTimeout
            dtrPO = CmPO.ExecuteReader
            Dim Total_BayarPO As Decimal
            Dim Total_AR, Sisa, total As Decimal
            Dim DT As New WELTEVIKTra
            Dim norow As Integer = 0
            While dtrPO.Read
                ' NULL bayar, total or term counts as 0.
                Sisa = IIf(IsDBNull(dtrPO.Item("bayar")) = True, 0,
                          dtrPO.Item("bayar"))
                total = IIf(IsDBNull(dtrPO.Item("total")) = True, 0,
                             dtrPO.Item("total"))
                Dim Term As Integer = IIf(IsDBNull(dtrPO.Item("term")) = True, 0,
                       dtrPO.Item("term"))

                ' The outstanding amount is stored in both bayar and total, e.g. total 1,000,000
                ' minus bayar 400,000 gives 600,000.
                If total > Sisa Then
                    total = (total - Sisa)
                    norow += 1
                    Dim Dr As DataRow = DtAr.NewRow()
                    Dr.Item("No") = norow
                    Dr.Item("FormNumber") = IIf(IsDBNull(dtrPO.Item("formnumber")) = True, 0,
                                               dtrPO.Item("formnumber"))
                    ' The createdate column is filled from tdate, not from the createdate field.
                    Dr.Item("createdate") = dtrPO.GetDateTime("tdate")
                    Dr.Item("prinrereturn") = 0
                    Dr.Item("bayar") = total
                    Total_AR += total
                    Dr.Item("item") = 0
                    Dr.Item("NoUrut") = FNoUrut()
                    Dr.Item("total") = total
                    ' A term of 30 gives a due date 30 days after tdate; a term of zero or less
                    ' keeps tdate itself.
                    If Term > 0 Then
                        Dr.Item("tdate") = dtrPO.GetDateTime("tdate").AddDays(Term)
                    Else
                        Dr.Item("tdate") = dtrPO.GetDateTime("tdate")
                    End If
                    Dr.Item("suppliername") = IIf(IsDBNull(dtrPO.Item("suppliername")) = True, "", dtrPO.Item("suppliername"))
                    DtAr.Rows.Add(Dr)
                    isi = True
                End If
            End While
            dtrPO.Close()

            CEdtTotal.Value = Total_AR
            CEdtBayar.Value = Total_BayarPO
        Catch ex As Exception
            ' Rows added before the error stay in DtAr even though False is returned.
            isi = False
            MessageBox.Show("Gagal menampilkan data oustanding AR" & ex.Message.ToString)
        End Try
        ' Runs after the Try, so the connection is closed on both success and failure.
        CnPO.Close()
        Cursor = Cursors.Default
        If isi And S.separate_ar_so = 1 Then
            TbarM.Tools(0).SharedProps.Enabled = True
        End If
        Return isi
    End Function
End Class
