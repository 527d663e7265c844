Imports WELTEVIK
Namespace Global.A
''' <summary>
''' Shared program-wide fields with no locking, so any code can overwrite them. Before assignment,
''' strings are Nothing, flags False, numbers zero and DateValue1 is DateTime.MinValue, so readers
''' must handle these defaults.
''' </summary>
Module ModGlobal
    Public Text1 As String
    Public Text2 As String
    Public Text3 As String
    Public Text4 As String
    Public Text5 As String
    Public Flag1 As Boolean
    Public Text6 As String
    Public Text7 As String
    Public Text8 As String
    Public Text9 As String
    Public Text10 As String
    Public Text11 As String
    Public Text12 As String
    Public Text13 As String
    Public DateValue1 As DateTime
    Public Flag2 As Boolean
    Public Number1 As Integer
    Public Number2 As Integer
    Public Number3 As Integer
    Public Number4 As Integer
    Public Number5 As Integer
    Public Number6 As Integer
    Public LongNumber1 As Long
    Public Text14 As String
    Public Text15 As String
    Public Text16 As String
    Public Text17 As String
    Public Text18 As String
    Public Text19 As String
    Public Text20 As String
    Public Text21 As String
    Public Text22 As String
    Public Text23 As String
    Public Text24 As String
    Public Text25 As String
    Public Text26 As String
    Public Text27 As String
    Public Text28 As String
    Public Amount1 As Decimal
    Public Amount2 As Decimal
    Public Number7 As Integer

    ' The session: one field per value, set by the connection setup and the login (FrmLogin).
    ' Every other name a file used for one of these values points here.
    Public Ps_Server As String = ""      ' database server
    Public Ps_PORT As String = ""        ' database port
    Public Ps_User_A As String = ""      ' database user
    Public Ps_Pass_S As String = ""      ' database password
    Public SvrDB_ As String = ""         ' database (schema) name
    Public Ps_R0 As String = ""
    Public Ps_ID As String = ""          ' user id of the login; empty: nobody logged in
    Public Ps_User As String = ""        ' user name of the login
    Public Ps_Name As String = ""        ' the user's full name
    Public Ps_Group As String = ""       ' the user's group name
    Public Ps_ID10 As String = ""        ' the user's group id
    Public Ps_ap11 As Integer            ' 1: the user sees every tool
    Public Ps_comID As String = ""       ' company
    Public KodeCabang As String = ""     ' branch
    Public Periode_ As String = ""       ' period (yyyyMM)
    Public cTAB As String = "   |   "

    ' The rights table that WELTEVIKUser.F_frmrights reads, and its group and module columns.
    Public F_UserRIGHT As String = "user_rights"
    Public F_UserRIGHTGROUP As String = "grp"
    Public F_UserRIGHTMODULE As String = "module"
    Public F_DBEerror As String = "Database error : "

    ''' <summary>Shows a report in a preview and closes and disposes the report it replaces, and the last one
    ''' when the preview's form closes.</summary>
    Public Sub SetReportSource(ByVal viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer, ByVal NewReport As Object)
        Dim OldReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        If viewer.ReportSource Is Nothing AndAlso NewReport IsNot Nothing Then AddHandler viewer.Disposed, Sub() SetReportSource(viewer, Nothing)
        viewer.ReportSource = NewReport
        If OldReport IsNot Nothing AndAlso OldReport IsNot NewReport Then OldReport.Close() : OldReport.Dispose()
    End Sub
End Module

' Rights of the form last asked for through WELTEVIKUser.F_frmrights.
Module RightsVar
    Public Kadd As Boolean
    Public Kdel As Boolean
    Public Kedit As Boolean
    Public Kpost As Boolean
    Public Kview As Boolean
    Public Kadmin As Boolean
End Module

' Idle countdown of FrmMain's timers.
Module LoginVariables
    Public ClickCount As Integer
End Module
End Namespace
