Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmPerlunasanFaktur
    Inherits System.Windows.Forms.Form

    Function FNoUrut() As Integer
        Dim Hasil As Integer = 1
        ' With no grid rows the result is 1 + 1.
        If GrdAR.Rows.Count > 0 Then
            ' An empty filter selects every row, sorted descending by NoUrut; the loop exits after
            ' reading the first one.
            Dim dr() As DataRow = DtAr.Select("", "NoUrut DESC")
            For i As Integer = 0 To dr.Length - 1
                Hasil = CInt(dr(i)("NoUrut"))
                Exit For
            Next
        End If
        Hasil = Hasil + 1
        Return Hasil
    End Function
End Class
