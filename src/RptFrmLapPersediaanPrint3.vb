Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper over the report RptFrmLapPersediaanPrint3.rpt, which FrmLapPersediaanPrint fills
''' and shows. The generated wrapper and its .rpt layout are not in the repository; this one keeps
''' the resource name, and the report keeps the data source and the parameter values the form sets.
''' </summary>
Public Class RptFrmLapPersediaanPrint3
    Inherits ReportClass

    Public Sub New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' The setter ignores any value, so assigning this property leaves the name unchanged.
            Return "RptFrmLapPersediaanPrint3.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property
End Class
