Imports System
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Toolbar")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MST")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSP")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSLM")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MST2")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MST3")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSH")
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSHP")
        Dim PopupMenuTool8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MST")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSTS")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSTH")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSTC")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSTP")
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSP")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("P1")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("P2")
        Dim PopupMenuTool10 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSLM")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ML10")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MLM10")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MLB10")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MLJ10")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MLK10")
        Dim PopupMenuTool11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MST2")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSTIN")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSTOU")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PRMS")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PRPP")
        Dim PopupMenuTool12 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MST3")
        Dim PopupMenuTool13 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("LAP1")
        Dim PopupMenuTool14 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("LAP2")
        Dim PopupMenuTool15 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("LAP3")
        Dim PopupMenuTool16 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("LAP4")
        Dim PopupMenuTool17 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSH")
        Dim PopupMenuTool18 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSU")
        Dim PopupMenuTool19 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSID")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSPL")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSSP")
        Dim PopupMenuTool20 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSB")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSTS")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSTH")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("P1")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("P2")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ML10")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MLM10")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool21 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSHP")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSHP1")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSHP2")
        Dim ButtonTool99 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSHP3")
        Dim ButtonTool100 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSU3")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MLB10")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSTC")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MLJ10")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSTIN")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSTOU")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool31 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PRMS")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PRPP")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool22 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("LAP1")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool33 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP11")
        Dim ButtonTool34 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP12")
        Dim ButtonTool35 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP13")
        Dim ButtonTool36 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP14")
        Dim PopupMenuTool23 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("LAP2")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool37 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP21")
        Dim ButtonTool38 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP22")
        Dim ButtonTool39 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP23")
        Dim PopupMenuTool24 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("LAP3")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool40 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP31")
        Dim ButtonTool41 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP32")
        Dim ButtonTool42 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP33")
        Dim ButtonTool43 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP34")
        Dim ButtonTool44 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP35")
        Dim PopupMenuTool25 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("LAP4")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool45 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP41")
        Dim ButtonTool46 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP42")
        Dim ButtonTool47 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP43")
        Dim ButtonTool48 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP44")
        Dim ButtonTool49 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP45")
        Dim ButtonTool50 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP46")
        Dim ButtonTool51 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP47")
        Dim PopupMenuTool26 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSU")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool52 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSU2")
        Dim ButtonTool53 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSU10")
        Dim PopupMenuTool27 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSID")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool54 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSID1")
        Dim ButtonTool55 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSID2")
        Dim ButtonTool56 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSID3")
        Dim ButtonTool57 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSID4")
        Dim ButtonTool58 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSPL")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool59 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSSP")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool28 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MSB")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool60 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSB1")
        Dim ButtonTool61 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSB2")
        Dim ButtonTool62 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSB3")
        Dim ButtonTool63 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSB4")
        Dim ButtonTool64 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSB5")
        Dim ButtonTool65 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSU2")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool66 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSU10")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool67 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSID1")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool68 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSID2")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool69 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSID3")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool70 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSID4")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool71 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSB1")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool72 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSB2")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool73 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSB3")
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool74 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSB4")
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool75 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSHP1")
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool76 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSHP2")
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool77 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP11")
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool78 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP12")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool79 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP13")
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool80 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP14")
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool81 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP21")
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool82 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP22")
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool83 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP23")
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool84 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP31")
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool85 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP32")
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool86 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP33")
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool87 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP34")
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool88 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP35")
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool89 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP44")
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool90 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP45")
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool91 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP46")
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool92 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MLK10")
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool93 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSB5")
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool94 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP42")
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool95 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP43")
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool96 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP47")
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool97 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MSTP")
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool98 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LAP41")
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim StatusBarPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim StatusBarPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim StatusBarPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim StatusBarPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.TBarM = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FrmMain_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmMain_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmMain_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmMain_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.StBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.TBarM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBarM
        '
        Appearance1.BorderColor = System.Drawing.Color.White
        Me.TBarM.Appearance = Appearance1
        Me.TBarM.DesignerFlags = 1
        Me.TBarM.DockWithinContainer = Me
        Me.TBarM.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TBarM.LockToolbars = True
        Me.TBarM.MenuAnimationStyle = Infragistics.Win.UltraWinToolbars.MenuAnimationStyle.Unfold
        Me.TBarM.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2, PopupMenuTool3, PopupMenuTool4, PopupMenuTool5, PopupMenuTool6, PopupMenuTool7})
        UltraToolbar1.Text = "Toolbar"
        Me.TBarM.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        PopupMenuTool8.Settings.PopupStyle = Infragistics.Win.UltraWinToolbars.PopupStyle.Menu
        PopupMenuTool8.SharedProps.Caption = "MST"
        PopupMenuTool8.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4})
        PopupMenuTool9.SharedProps.Caption = "MSP"
        PopupMenuTool9.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6})
        PopupMenuTool10.SharedProps.Caption = "MSLM"
        PopupMenuTool10.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11})
        PopupMenuTool11.SharedProps.Caption = "MST2"
        PopupMenuTool11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15})
        PopupMenuTool12.SharedProps.Caption = "MST3"
        PopupMenuTool12.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool13, PopupMenuTool14, PopupMenuTool15, PopupMenuTool16})
        PopupMenuTool17.SharedProps.Caption = "MSH"
        PopupMenuTool17.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool18, PopupMenuTool19, ButtonTool16, ButtonTool17, PopupMenuTool20})
        Appearance2.Image = Global.WELTEVIK.My.Resources.Resources.gbrpo
        ButtonTool18.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool18.SharedProps.Caption = "Penjualan"
        Appearance3.Image = Global.WELTEVIK.My.Resources.Resources.gbrretur
        ButtonTool19.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool19.SharedProps.Caption = "Retur Penjualan"
        Appearance4.Image = Global.WELTEVIK.My.Resources.Resources.gbrmasuk
        ButtonTool20.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool20.SharedProps.Caption = "Penerimaan Barang"
        Appearance5.Image = Global.WELTEVIK.My.Resources.Resources.gbrkeluar
        ButtonTool21.SharedProps.AppearancesSmall.Appearance = Appearance5
        ButtonTool21.SharedProps.Caption = "Pengeluaran Barang"
        Appearance6.Image = Global.WELTEVIK.My.Resources.Resources.gbrco
        ButtonTool22.SharedProps.AppearancesSmall.Appearance = Appearance6
        ButtonTool22.SharedProps.Caption = "Cash Outs"
        Appearance7.Image = Global.WELTEVIK.My.Resources.Resources.gbrsj
        ButtonTool23.SharedProps.AppearancesSmall.Appearance = Appearance7
        ButtonTool23.SharedProps.Caption = "Sales Order"
        PopupMenuTool21.SharedProps.Caption = "MSHP"
        PopupMenuTool21.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool24, ButtonTool99, ButtonTool25})
        Appearance8.Image = Global.WELTEVIK.My.Resources.Resources.gbrfaktur
        ButtonTool26.SharedProps.AppearancesSmall.Appearance = Appearance8
        ButtonTool26.SharedProps.Caption = "Faktur Pajak"
        Appearance9.Image = Global.WELTEVIK.My.Resources.Resources.gbrpobyr
        ButtonTool27.SharedProps.AppearancesSmall.Appearance = Appearance9
        ButtonTool27.SharedProps.Caption = "Pemesanan Barang Yang Rusak"
        Appearance10.Image = Global.WELTEVIK.My.Resources.Resources.gbrfakturbyr
        ButtonTool28.SharedProps.AppearancesSmall.Appearance = Appearance10
        ButtonTool28.SharedProps.Caption = "Faktur Beban Beli"
        Appearance11.Image = Global.WELTEVIK.My.Resources.Resources.gbrsample
        ButtonTool29.SharedProps.AppearancesSmall.Appearance = Appearance11
        ButtonTool29.SharedProps.Caption = "Sample"
        Appearance12.Image = Global.WELTEVIK.My.Resources.Resources.gbrspk
        ButtonTool30.SharedProps.AppearancesSmall.Appearance = Appearance12
        ButtonTool30.SharedProps.Caption = "Surat Perintah Kerja"
        Appearance13.Image = Global.WELTEVIK.My.Resources.Resources.gbrms
        ButtonTool31.SharedProps.AppearancesSmall.Appearance = Appearance13
        ButtonTool31.SharedProps.Caption = "Mark Sheet"
        Appearance14.Image = Global.WELTEVIK.My.Resources.Resources.gbrproduksi
        ButtonTool32.SharedProps.AppearancesSmall.Appearance = Appearance14
        ButtonTool32.SharedProps.Caption = "Produksi Pengerjaan"
        Appearance15.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        PopupMenuTool22.SharedProps.AppearancesSmall.Appearance = Appearance15
        PopupMenuTool22.SharedProps.Caption = "MST"
        PopupMenuTool22.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool33, ButtonTool34, ButtonTool35, ButtonTool36})
        Appearance16.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        PopupMenuTool23.SharedProps.AppearancesSmall.Appearance = Appearance16
        PopupMenuTool23.SharedProps.Caption = "MSP"
        PopupMenuTool23.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool37, ButtonTool38, ButtonTool39})
        Appearance17.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        PopupMenuTool24.SharedProps.AppearancesSmall.Appearance = Appearance17
        PopupMenuTool24.SharedProps.Caption = "MSLM"
        PopupMenuTool24.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool40, ButtonTool41, ButtonTool42, ButtonTool43, ButtonTool44})
        Appearance18.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        PopupMenuTool25.SharedProps.AppearancesSmall.Appearance = Appearance18
        PopupMenuTool25.SharedProps.Caption = "MST2"
        PopupMenuTool25.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool45, ButtonTool46, ButtonTool47, ButtonTool48, ButtonTool49, ButtonTool50, ButtonTool51})
        Appearance19.Image = Global.WELTEVIK.My.Resources.Resources.gbruser
        PopupMenuTool26.SharedProps.AppearancesSmall.Appearance = Appearance19
        PopupMenuTool26.SharedProps.Caption = "Setting User"
        PopupMenuTool26.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool52, ButtonTool53, ButtonTool100})
        Appearance20.Image = Global.WELTEVIK.My.Resources.Resources.gbrcompany
        PopupMenuTool27.SharedProps.AppearancesSmall.Appearance = Appearance20
        PopupMenuTool27.SharedProps.Caption = "Perusahaan"
        PopupMenuTool27.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool54, ButtonTool55, ButtonTool56, ButtonTool57})
        Appearance21.Image = Global.WELTEVIK.My.Resources.Resources.gbrpelanggan
        ButtonTool58.SharedProps.AppearancesSmall.Appearance = Appearance21
        ButtonTool58.SharedProps.Caption = "Pelanggan"
        Appearance22.Image = Global.WELTEVIK.My.Resources.Resources.gbrsupplier
        ButtonTool59.SharedProps.AppearancesSmall.Appearance = Appearance22
        ButtonTool59.SharedProps.Caption = "Supplier"
        Appearance23.Image = Global.WELTEVIK.My.Resources.Resources.gbrprod
        PopupMenuTool28.SharedProps.AppearancesSmall.Appearance = Appearance23
        PopupMenuTool28.SharedProps.Caption = "Produk"
        PopupMenuTool28.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool60, ButtonTool61, ButtonTool62, ButtonTool63, ButtonTool64})
        Appearance24.Image = Global.WELTEVIK.My.Resources.Resources.gbruser
        ButtonTool65.SharedProps.AppearancesSmall.Appearance = Appearance24
        ButtonTool65.SharedProps.Caption = "Setting User"
        Appearance25.Image = Global.WELTEVIK.My.Resources.Resources.gbrgroup
        ButtonTool66.SharedProps.AppearancesSmall.Appearance = Appearance25
        ButtonTool66.SharedProps.Caption = "Group"
        Appearance26.Image = Global.WELTEVIK.My.Resources.Resources.gbrcompany
        ButtonTool67.SharedProps.AppearancesSmall.Appearance = Appearance26
        ButtonTool67.SharedProps.Caption = "Identitas Perusahaan"
        Appearance27.Image = Global.WELTEVIK.My.Resources.Resources.gbrcabang
        ButtonTool68.SharedProps.AppearancesSmall.Appearance = Appearance27
        ButtonTool68.SharedProps.Caption = "Cabang"
        Appearance28.Image = Global.WELTEVIK.My.Resources.Resources.gbrlokasi
        ButtonTool69.SharedProps.AppearancesSmall.Appearance = Appearance28
        ButtonTool69.SharedProps.Caption = "Lokasi"
        Appearance29.Image = Global.WELTEVIK.My.Resources.Resources.gbrsales
        ButtonTool70.SharedProps.AppearancesSmall.Appearance = Appearance29
        ButtonTool70.SharedProps.Caption = "Referensi Sales"
        Appearance30.Image = Global.WELTEVIK.My.Resources.Resources.gbrprod
        ButtonTool71.SharedProps.AppearancesSmall.Appearance = Appearance30
        ButtonTool71.SharedProps.Caption = "Produk Jenis"
        Appearance31.Image = Global.WELTEVIK.My.Resources.Resources.gbrunit
        ButtonTool72.SharedProps.AppearancesSmall.Appearance = Appearance31
        ButtonTool72.SharedProps.Caption = "Satuan"
        Appearance32.Image = Global.WELTEVIK.My.Resources.Resources.gbrharga
        ButtonTool73.SharedProps.AppearancesSmall.Appearance = Appearance32
        ButtonTool73.SharedProps.Caption = "Set Harga"
        Appearance33.Image = Global.WELTEVIK.My.Resources.Resources.gbrbom
        ButtonTool74.SharedProps.AppearancesSmall.Appearance = Appearance33
        ButtonTool74.SharedProps.Caption = "(Form)Bahan Pembantu"
        Appearance34.Image = Global.WELTEVIK.My.Resources.Resources.backup
        ButtonTool75.SharedProps.AppearancesSmall.Appearance = Appearance34
        ButtonTool75.SharedProps.Caption = "Backup Database"
        Appearance35.Image = Global.WELTEVIK.My.Resources.Resources.gbrclose
        ButtonTool76.SharedProps.AppearancesSmall.Appearance = Appearance35
        ButtonTool76.SharedProps.Caption = "Exit"
        Appearance36.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool77.SharedProps.AppearancesSmall.Appearance = Appearance36
        ButtonTool77.SharedProps.Caption = "MST"
        Appearance37.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool78.SharedProps.AppearancesSmall.Appearance = Appearance37
        ButtonTool78.SharedProps.Caption = "Laporan Masuk"
        Appearance38.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool79.SharedProps.AppearancesSmall.Appearance = Appearance38
        ButtonTool79.SharedProps.Caption = "Laporan Keluar"
        Appearance39.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool80.SharedProps.AppearancesSmall.Appearance = Appearance39
        ButtonTool80.SharedProps.Caption = "Laporan Produksi"
        Appearance40.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool81.SharedProps.AppearancesSmall.Appearance = Appearance40
        ButtonTool81.SharedProps.Caption = "Penerimaan Barang"
        Appearance41.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool82.SharedProps.AppearancesSmall.Appearance = Appearance41
        ButtonTool82.SharedProps.Caption = "Laporan Penerimaan Scrap"
        Appearance42.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool83.SharedProps.AppearancesSmall.Appearance = Appearance42
        ButtonTool83.SharedProps.Caption = "Laporan Setor Hasil"
        Appearance43.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool84.SharedProps.AppearancesSmall.Appearance = Appearance43
        ButtonTool84.SharedProps.Caption = "MSLM"
        Appearance44.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool85.SharedProps.AppearancesSmall.Appearance = Appearance44
        ButtonTool85.SharedProps.Caption = "Cash Outs"
        Appearance45.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool86.SharedProps.AppearancesSmall.Appearance = Appearance45
        ButtonTool86.SharedProps.Caption = "Sales Order"
        Appearance46.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool87.SharedProps.AppearancesSmall.Appearance = Appearance46
        ButtonTool87.SharedProps.Caption = "Laporan Hutang Suplier"
        Appearance47.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool88.SharedProps.AppearancesSmall.Appearance = Appearance47
        ButtonTool88.SharedProps.Caption = "Laporan Piutang"
        Appearance48.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool89.SharedProps.AppearancesSmall.Appearance = Appearance48
        ButtonTool89.SharedProps.Caption = "Laporan FTP"
        Appearance49.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool90.SharedProps.AppearancesSmall.Appearance = Appearance49
        ButtonTool90.SharedProps.Caption = "Laporan Stok"
        Appearance50.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool91.SharedProps.AppearancesSmall.Appearance = Appearance50
        ButtonTool91.SharedProps.Caption = "Laporan Mutasi"
        Appearance51.Image = Global.WELTEVIK.My.Resources.Resources.gbrtt
        ButtonTool92.SharedProps.AppearancesSmall.Appearance = Appearance51
        ButtonTool92.SharedProps.Caption = "Tanda Terima"
        Appearance52.Image = Global.WELTEVIK.My.Resources.Resources.gbrset
        ButtonTool93.SharedProps.AppearancesSmall.Appearance = Appearance52
        ButtonTool93.SharedProps.Caption = "Setting"
        Appearance53.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool94.SharedProps.AppearancesSmall.Appearance = Appearance53
        ButtonTool94.SharedProps.Caption = "Laporan Pembelian"
        Appearance54.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool95.SharedProps.AppearancesSmall.Appearance = Appearance54
        ButtonTool95.SharedProps.Caption = "Mark Sheet"
        Appearance55.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool96.SharedProps.AppearancesSmall.Appearance = Appearance55
        ButtonTool96.SharedProps.Caption = "Laporan Pengiriman"
        Appearance56.Image = Global.WELTEVIK.My.Resources.Resources.gbrtt
        ButtonTool97.SharedProps.AppearancesSmall.Appearance = Appearance56
        ButtonTool97.SharedProps.Caption = "Tanda Terima Barang"
        Appearance57.Image = Global.WELTEVIK.My.Resources.Resources.gbrlaporan
        ButtonTool98.SharedProps.AppearancesSmall.Appearance = Appearance57
        ButtonTool98.SharedProps.Caption = "Surat Perintah Kerja"
        ButtonTool99.SharedProps.Caption = "Tutup Buku"
        ButtonTool100.SharedProps.Caption = "Ganti Password"
        Me.TBarM.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool8, PopupMenuTool9, PopupMenuTool10, PopupMenuTool11, PopupMenuTool12, PopupMenuTool17, ButtonTool18, ButtonTool19, ButtonTool20, ButtonTool21, ButtonTool22, ButtonTool23, PopupMenuTool21, ButtonTool26, ButtonTool27, ButtonTool28, ButtonTool29, ButtonTool30, ButtonTool31, ButtonTool32, PopupMenuTool22, PopupMenuTool23, PopupMenuTool24, PopupMenuTool25, PopupMenuTool26, PopupMenuTool27, ButtonTool58, ButtonTool59, PopupMenuTool28, ButtonTool65, ButtonTool66, ButtonTool67, ButtonTool68, ButtonTool69, ButtonTool70, ButtonTool71, ButtonTool72, ButtonTool73, ButtonTool74, ButtonTool75, ButtonTool76, ButtonTool77, ButtonTool78, ButtonTool79, ButtonTool80, ButtonTool81, ButtonTool82, ButtonTool83, ButtonTool84, ButtonTool85, ButtonTool86, ButtonTool87, ButtonTool88, ButtonTool89, ButtonTool90, ButtonTool91, ButtonTool92, ButtonTool93, ButtonTool94, ButtonTool95, ButtonTool96, ButtonTool97, ButtonTool98, ButtonTool99, ButtonTool100})
        Me.TBarM.UseLargeImagesOnMenu = True
        Me.TBarM.UseLargeImagesOnToolbar = True
        '
        '_FrmMain_Toolbars_Dock_Area_Left
        '
        Me._FrmMain_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me._FrmMain_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._FrmMain_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmMain_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMain_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 23)
        Me._FrmMain_Toolbars_Dock_Area_Left.Name = "_FrmMain_Toolbars_Dock_Area_Left"
        Me._FrmMain_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 395)
        Me._FrmMain_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBarM
        '
        '_FrmMain_Toolbars_Dock_Area_Right
        '
        Me._FrmMain_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me._FrmMain_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._FrmMain_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmMain_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMain_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(729, 23)
        Me._FrmMain_Toolbars_Dock_Area_Right.Name = "_FrmMain_Toolbars_Dock_Area_Right"
        Me._FrmMain_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 395)
        Me._FrmMain_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBarM
        '
        '_FrmMain_Toolbars_Dock_Area_Top
        '
        Me._FrmMain_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me._FrmMain_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._FrmMain_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmMain_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMain_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmMain_Toolbars_Dock_Area_Top.Name = "_FrmMain_Toolbars_Dock_Area_Top"
        Me._FrmMain_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(729, 23)
        Me._FrmMain_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBarM
        '
        '_FrmMain_Toolbars_Dock_Area_Bottom
        '
        Me._FrmMain_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me._FrmMain_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._FrmMain_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmMain_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmMain_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 418)
        Me._FrmMain_Toolbars_Dock_Area_Bottom.Name = "_FrmMain_Toolbars_Dock_Area_Bottom"
        Me._FrmMain_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(729, 0)
        Me._FrmMain_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBarM
        '
        'StBar
        '
        Me.StBar.Location = New System.Drawing.Point(0, 418)
        Me.StBar.Name = "StBar"
        StatusBarPanel1.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Automatic
        StatusBarPanel1.ToolTipText = "Modif Bin"
        StatusBarPanel2.MarqueeInfo.MarqueeStyle = Infragistics.Win.UltraWinStatusBar.MarqueeStyle.Bounce
        StatusBarPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Automatic
        StatusBarPanel2.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Marquee
        StatusBarPanel2.ToolTipText = "Setting User"
        StatusBarPanel3.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Automatic
        StatusBarPanel3.ToolTipText = "Date and Time"
        StatusBarPanel4.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Adjustable
        StatusBarPanel4.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Time
        StatusBarPanel4.ToolTipText = "PUSTAKA Status Bar"
        StatusBarPanel4.Width = 200
        Me.StBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {StatusBarPanel1, StatusBarPanel2, StatusBarPanel3, StatusBarPanel4})
        Me.StBar.Size = New System.Drawing.Size(729, 0)
        Me.StBar.TabIndex = 24
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.WELTEVIK.My.Resources.Resources.wallpaper_weltevik
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(729, 418)
        Me.Controls.Add(Me._FrmMain_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmMain_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmMain_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me.StBar)
        Me.Controls.Add(Me._FrmMain_Toolbars_Dock_Area_Top)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "FrmMain"
        Me.Text = "WELTEVIK - Warehouse Management Berbasis POS Online"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.TBarM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
