' Builds an on-screen report of the location list for the current company. The preview handler
' reads m_lokasi rows for Ps_comID into the TblFreport table of a DSMaster dataset. It then binds
' that dataset to RptFrmLokasiPrint with a criteria caption and shows it in CRptV. The small label
' collapses or expands the options group box and shifts the viewer's top padding to match.
Imports MySql.Data.MySqlClient

Public Class FrmLokasiPrint
    Dim xfo As New WELTEVIK, TFI As New WELTEVIKTra, cuser As New WELTEVIKUser
    Dim cCon As New MySqlConnection

    Dim xCmd As MySqlCommand
    Dim xQuery As String
    Public intfprint As Integer

    Private Sub FrmLokasiPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub LblMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblMin.Click
        ' Only a height of exactly 65 counts as collapsed, so any other height collapses back to
        ' 65.
        If UltraGroupBox1.Height = 65 Then
            UltraGroupBox1.Height = 300
            LblMin.Text = "^."
            CRptV.DockPadding.Top = 10
        Else
            LblMin.Text = "_."
            UltraGroupBox1.Height = 65
            CRptV.DockPadding.Top = 290
        End If
    End Sub

    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreview.Click
        Dim cn As New MySqlConnection
        Me.Cursor = Cursors.WaitCursor
        Dim SQL As String = ""
        cn = xfo.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

        Dim ds As New DSMaster

        Try
            cn.Open()

            SQL = "Select * from m_lokasi where Company=@Company"

            Dim cmd As New MySqlCommand(SQL, cn)
            cmd.Parameters.AddWithValue("@Company", Ps_comID)
            Dim dr As MySqlDataReader = cmd.ExecuteReader

            ds.Tables("TblFreport").Clear()

            Do While dr.Read
                Dim row As DataRow = ds.Tables("TblFreport").NewRow
                ' Null columns become empty strings so the report gets no DBNull values; the cKet
                ' column feeds cKeterangan.
                row("cKode") = IIf(IsDBNull(dr("cKode")), "", dr("cKode"))
                row("cKeterangan") = IIf(IsDBNull(dr("cKet")), "", dr("cKet"))
                row("Company") = IIf(IsDBNull(dr("Company")), "", dr("Company"))
                ds.Tables("TblFreport").Rows.Add(row)
            Loop
            dr.Close()

        Catch ex As Exception
            MessageBox.Show("Error : " & ex.Message)
        End Try
        cn.Close()

        Dim rpt As New RptFrmLokasiPrint
        Dim xKriteria As String
        ' Month and day are zero-padded through Right, so month 3 gives "003" and then "03". The
        ' time parts are not padded, so 09:05:03 appears as 9:5:3.
        xKriteria = "KRITERIA : - " & Ps_comID.ToUpper.Trim & " - " & Now.Year & Microsoft.VisualBasic.Right("00" & Now.Month, 2) & Microsoft.VisualBasic.Right("00" & Now.Day, 2) & " " & Now.TimeOfDay.Hours & ":" & Now.TimeOfDay.Minutes & ":" & Now.TimeOfDay.Seconds

        rpt.SetDataSource(ds)
        rpt.SetParameterValue("xKriteria", xKriteria)
        CRptV.Visible = True
        SetReportSource(CRptV, rpt)
        ' Only the ADMINISTRATOR group gets the print and export buttons.
        If Ps_Group = "ADMINISTRATOR" Then
            CRptV.ShowPrintButton = True
            CRptV.ShowExportButton = True
        Else
            CRptV.ShowPrintButton = False
            CRptV.ShowExportButton = False
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnexit.Click
        Me.Close()
    End Sub
End Class
