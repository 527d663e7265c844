''' <summary>
''' The splash FrmMain shows first: the program's name, closing by itself after a moment or on a click.
''' </summary>
Public Class FrmFlash
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblName As System.Windows.Forms.Label
    Friend WithEvents TmrClose As System.Windows.Forms.Timer

    Public Sub New()
        LblName = New System.Windows.Forms.Label
        TmrClose = New System.Windows.Forms.Timer
        LblName.Dock = DockStyle.Fill
        LblName.TextAlign = ContentAlignment.MiddleCenter
        LblName.Font = New Font("Arial", 20, FontStyle.Bold)
        LblName.Text = "WELTEVIK"
        ' The timer is enabled in the constructor, so the splash closes by itself about 1.5
        ' seconds after it is created.
        TmrClose.Interval = 1500
        TmrClose.Enabled = True
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(360, 160)
        Controls.Add(LblName)
        Name = "FrmFlash"
    End Sub

    Private Sub TmrClose_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TmrClose.Tick
        ' The timer is stopped first so that no further tick tries to close the form again.
        TmrClose.Enabled = False
        Close()
    End Sub

    ''' <summary>
    ''' The label fills the whole form, so a click anywhere closes the splash early.
    ''' </summary>
    Private Sub LblName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LblName.Click
        Close()
    End Sub
End Class
