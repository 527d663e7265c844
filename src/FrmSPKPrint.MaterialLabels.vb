''' <summary>
''' Labels of the material codes that the preview appends to Tipe_Komposisi. Nothing in the program
''' sets them, so they stay empty.
''' </summary>
Partial Public Class FrmSPKPrint
    Private strGlueEva, strAditive, strGelembung, strHeatTransfer, strJahit, strKeding, strLem As String
    Private strRubberSheets, strODSealer, strOven, strPlastik, strPotong, strScreen, strSteeples As String
End Class

' Hidden lookup: the preview names its material codes and the company name only through ClsRes. They
' are read by name from the program's resources, the way My.Resources does; none of them is shipped
' here, so each reads as Nothing (the company name as "").
Friend Class ClsRes
    Private Shared Function Find(ByVal name As String) As String
        Return My.Resources.ResourceManager.GetString(name)
    End Function

    Friend Shared ReadOnly Property ClsNmPerush As String = If(Find("ClsNmPerush"), "")

    Friend Class ClsCode
        Friend Shared ReadOnly Property GlueEva As String = Find("GlueEva")
        Friend Shared ReadOnly Property Aditive As String = Find("Aditive")
        Friend Shared ReadOnly Property Gelembung As String = Find("Gelembung")
        Friend Shared ReadOnly Property HeatTransfer As String = Find("HeatTransfer")
        Friend Shared ReadOnly Property Jahit As String = Find("Jahit")
        Friend Shared ReadOnly Property Keding As String = Find("Keding")
        Friend Shared ReadOnly Property Lem As String = Find("Lem")
        Friend Shared ReadOnly Property RubberSheets As String = Find("RubberSheets")
        Friend Shared ReadOnly Property ODSealer As String = Find("ODSealer")
        Friend Shared ReadOnly Property Oven As String = Find("Oven")
        Friend Shared ReadOnly Property Plastik As String = Find("Plastik")
        Friend Shared ReadOnly Property Potong As String = Find("Potong")
        Friend Shared ReadOnly Property Screen As String = Find("Screen")
        Friend Shared ReadOnly Property Steeples As String = Find("Steeples")
    End Class
End Class
