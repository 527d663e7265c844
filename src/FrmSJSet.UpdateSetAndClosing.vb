' Recomputes the derived tax columns of DtSet and DTSJ from TBoxStdQSJ, and on closing refocuses
' any open FrmSJ.
Partial Public Class FrmSJSet
    Inherits System.Windows.Forms.Form

    Public Sub PUpdateSet()
        '将数值框更新，提交绑定源，不写应用不了。
        Me.TBoxStdQSJ.Update()
        '更新DTSet
        For Each RowSet As Object In Me.DtSet.Rows
            ' Reset first, so a zero or negative value leaves 0 rather than a stale figure.
            RowSet("进项税1.1%") = 0
            If Me.TBoxStdQSJ.Value > 0 Then
                '1.1%
                RowSet("进项税1.1%") = RowSet("进项税") * Me.TBoxStdQSJ.Value
            End If
        Next
        '更新DTSJ
        For Each RowSJ As Object In Me.DTSJ.Rows
            RowSJ("进项税1.1%") = 0
            RowSJ("进项税1.7%") = 0
            If Me.TBoxStdQSJ.Value > 0 Then
                '1.1%
                RowSJ("进项税1.1%") = RowSJ("进项税") * Me.TBoxStdQSJ.Value
                '1.7%
                RowSJ("进项税1.7%") = RowSJ("销项税")
            End If
        Next

    End Sub

    Private Sub FrmSet_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim FC As System.Windows.Forms.FormCollection = System.Windows.Forms.Application.OpenForms()
        ' Only when an FrmSJ is open; the form is then found by the name "FrmSJ".
        If FC.OfType(Of FrmSJ).Any Then
            Dim FFC1 As System.Windows.Forms.Form = FC.Item("FrmSJ")

            FC.Item("FrmSJ").Activate()
        End If
    End Sub
End Class
