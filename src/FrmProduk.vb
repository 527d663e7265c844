' Holds the designer-side part of a form class. The constructor builds the controls. Dispose
' releases the component container. Fields keep controls, helper objects, a MySQL connection, a
' command and SQL strings at class level, so every method of the form can reach them.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmProduk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls are built and wired through InitializeComponent before the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' Managed components are released only on an explicit Dispose, not from the finalizer
            ' path.
            If disposing Then
                ' The container may never have been assigned, so it is checked first.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnKNew As System.Windows.Forms.Button
    Friend WithEvents CBoxTKategori As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CBoxSet As System.Windows.Forms.CheckBox
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents TBoxPProduct As System.Windows.Forms.TextBox
    Friend WithEvents RBtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents CBoxPPN As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DataColumn10 As System.Data.DataColumn

    ''' <summary>
    ''' Field initializers create these objects for each form instance before InitializeComponent
    ''' runs.
    ''' </summary>
    Dim WELTEVIK As New WELTEVIK
    Dim WELTEVIKUser As New WELTEVIKUser
    Dim WELTEVIKTra As New WELTEVIKTra

    Dim DynProg As Boolean
    ''' <summary>
    ''' The connection object starts unopened, and each form instance owns its own.
    ''' </summary>
    Dim Cnn As New MySqlConnection
    Dim StrSQL As String
    Dim TipeTab As String
    Dim Cmd As MySqlCommand
    Dim MyDate As String
    Dim Query As String

    ''' <summary>
    ''' These fields keep their values between method calls for the life of the form.
    ''' </summary>
    Dim MInduk As String
    Dim NObat As String
    Dim StdBP As String
    Dim CtPPN As String
    Dim PObat As Integer
    Dim SPObat As String
    Dim Satuan As String
    Dim CBT As String

    Dim CBxTtp As Decimal

End Class
