' Stand-in for Crystal Reports, written for the WELTEVIK project: it is not the SAP Crystal Reports
' viewer and renders no layout. This file holds the CrystalDecisions.Windows.Forms members the program uses.
' CrystalReportViewer shows, for the report in ReportSource, the rows of its data source (one tab per
' DataTable) and the parameter names and values the code set, so a user sees what the form computed.

Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>Which side panel the viewer shows. Kept only.</summary>
    Public Enum ToolPanelViewType
        None = 0
        GroupTree = 1
        ParameterPanel = 2
    End Enum

    ''' <summary>
    ''' Shows a report's data source rows (a tab per table) and its parameter values. The grids are filled
    ''' unbound, row by row, so their Rows can be read as soon as ReportSource is set.
    ''' </summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Private _reportSource As Object
        Private ReadOnly _title As Label
        Private ReadOnly _tabs As TabControl
        Private ReadOnly _paramGrid As DataGridView
        Private ReadOnly _split As SplitContainer
        Private ReadOnly _dataGrids As New List(Of DataGridView)
        Private ReadOnly _shownTables As New List(Of DataTable)

        Public Sub New()
            MyBase.New()
            _title = New Label()
            _title.Dock = DockStyle.Top
            _title.Height = 22
            _title.TextAlign = ContentAlignment.MiddleLeft
            _title.Text = "(no report)"

            _tabs = New TabControl()
            _tabs.Dock = DockStyle.Fill

            _paramGrid = NewGrid()
            _paramGrid.Name = "ParameterGrid"
            _paramGrid.Columns.Add("Parameter", "Parameter")
            _paramGrid.Columns.Add("Value", "Value")
            _paramGrid.Dock = DockStyle.Fill

            _split = New SplitContainer()
            _split.Dock = DockStyle.Fill
            _split.Orientation = Orientation.Horizontal
            _split.Panel1.Controls.Add(_tabs)
            Dim paramBox As New GroupBox()
            paramBox.Text = "Parameters"
            paramBox.Dock = DockStyle.Fill
            paramBox.Controls.Add(_paramGrid)
            _split.Panel2.Controls.Add(paramBox)

            Controls.Add(_split)
            Controls.Add(_title)
            AddHandler Me.Layout, AddressOf OnOwnLayout
        End Sub

        Private Sub OnOwnLayout(ByVal sender As Object, ByVal e As LayoutEventArgs)
            ' Keep the parameter list small: about a quarter of the height, at least 80 pixels.
            Dim h As Integer = _split.Height
            If h > 160 Then
                Dim d As Integer = Math.Max(80, CInt(h * 0.75))
                If d < h - 40 AndAlso _split.SplitterDistance <> d Then
                    Try
                        _split.SplitterDistance = d
                    Catch ex As Exception
                    End Try
                End If
            End If
        End Sub

        Private Shared Function NewGrid() As DataGridView
            Dim g As New DataGridView()
            g.ReadOnly = True
            g.AllowUserToAddRows = False
            g.AllowUserToDeleteRows = False
            g.RowHeadersVisible = False
            g.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
            g.Dock = DockStyle.Fill
            Return g
        End Function

        ' ---- Crystal members the program uses ----

        ''' <summary>
        ''' The report shown: a ReportDocument, or an ICachedReport whose report is created.
        ''' </summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property ReportSource() As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                ShowReport()
            End Set
        End Property

        ''' <summary>Reads the report's data source and parameters again.</summary>
        Public Sub RefreshReport()
            ShowReport()
        End Sub

        ' Settings the forms give the viewer; kept only.
        Public Property ShowPrintButton() As Boolean = True
        Public Property ShowExportButton() As Boolean = True
        Public Property ShowLogo() As Boolean = True
        Public Property ShowCloseButton() As Boolean = True
        Public Property ToolPanelView() As ToolPanelViewType = ToolPanelViewType.GroupTree
        Public Property ToolPanelWidth() As Integer = 200
        Public Property ActiveViewIndex() As Integer = -1
        Public Property SelectionFormula() As String = ""
        Public Property ViewTimeSelectionFormula() As String = ""

        ' ---- plain members for tests ----

        ''' <summary>
        ''' The report whose data is shown (ReportSource, or the report a cached companion created).
        ''' </summary>
        Public ReadOnly Property ShownReport() As ReportDocument
            Get
                Return _shownReport
            End Get
        End Property
        Private _shownReport As ReportDocument

        ''' <summary>The tables shown, in tab order.</summary>
        Public ReadOnly Property ShownTables() As ReadOnlyCollection(Of DataTable)
            Get
                Return _shownTables.AsReadOnly()
            End Get
        End Property

        ''' <summary>The row grids, one per shown table, in tab order.</summary>
        Public ReadOnly Property DataGrids() As ReadOnlyCollection(Of DataGridView)
            Get
                Return _dataGrids.AsReadOnly()
            End Get
        End Property

        ''' <summary>The tabs holding the row grids.</summary>
        Public ReadOnly Property TableTabs() As TabControl
            Get
                Return _tabs
            End Get
        End Property

        ''' <summary>
        ''' The parameter grid: column "Parameter" (the name given) and column "Value" (as shown), one
        ''' row per value set.
        ''' </summary>
        Public ReadOnly Property ParameterGrid() As DataGridView
            Get
                Return _paramGrid
            End Get
        End Property

        ''' <summary>The parameters as shown, name to shown text (case ignored).</summary>
        Public ReadOnly Property ShownParameters() As Dictionary(Of String, String)
            Get
                Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For Each r As DataGridViewRow In _paramGrid.Rows
                    d(CStr(r.Cells(0).Value)) = CStr(r.Cells(1).Value)
                Next
                Return d
            End Get
        End Property

        ''' <summary>The number of rows shown for the table at that tab position.</summary>
        Public Function ShownRowCount(ByVal tableIndex As Integer) As Integer
            Return _dataGrids(tableIndex).Rows.Count
        End Function

        ' ---- filling ----

        Private Sub ShowReport()
            SuspendLayout()
            Try
                For Each p As TabPage In _tabs.TabPages
                    p.Dispose()
                Next
                _tabs.TabPages.Clear()
                _dataGrids.Clear()
                _shownTables.Clear()
                _paramGrid.Rows.Clear()
                _shownReport = Nothing

                Dim rpt As ReportDocument = Nothing
                If TypeOf _reportSource Is ReportDocument Then
                    rpt = CType(_reportSource, ReportDocument)
                ElseIf TypeOf _reportSource Is ICachedReport Then
                    rpt = CType(_reportSource, ICachedReport).CreateReport()
                End If
                _shownReport = rpt

                If rpt Is Nothing Then
                    If _reportSource Is Nothing Then
                        _title.Text = "(no report)"
                    Else
                        _title.Text = _reportSource.ToString()
                    End If
                    Return
                End If

                _title.Text = rpt.ReportTitle
                For Each t As DataTable In rpt.DataSourceTables
                    AddTable(t)
                Next
                For Each f As ParameterField In rpt.Parameters
                    ' Only the values the code set; a field that was only reached by position stays out.
                    If f.HasValue Then _paramGrid.Rows.Add(f.Name, f.DisplayText())
                Next
            Finally
                ResumeLayout(True)
            End Try
        End Sub

        Private Sub AddTable(ByVal t As DataTable)
            Dim g As DataGridView = NewGrid()
            g.Name = "Grid_" & t.TableName
            For Each c As DataColumn In t.Columns
                Dim col As New DataGridViewTextBoxColumn()
                col.Name = c.ColumnName
                col.HeaderText = c.ColumnName
                col.ValueType = c.DataType
                g.Columns.Add(col)
            Next
            For Each r As DataRow In t.Rows
                If r.RowState = DataRowState.Deleted Then Continue For
                g.Rows.Add(r.ItemArray)
            Next
            Dim page As New TabPage(t.TableName & " (" & g.Rows.Count.ToString() & ")")
            page.Controls.Add(g)
            _tabs.TabPages.Add(page)
            _dataGrids.Add(g)
            _shownTables.Add(t)
        End Sub

    End Class

End Namespace
