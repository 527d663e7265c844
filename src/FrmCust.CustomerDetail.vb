' Loads one customer record into the detail tab's edit controls and keeps a copy of the loaded
' values in the Ak fields. A record is loaded when a grid row is activated on the "New" tab, or
' when Enter is pressed in the code box. The key-up and selection handlers compare each control
' with that copy and enable the Save tool when they differ. They check the edit right while a
' record is loaded and the add right otherwise. ptampil2 must fill the copy before those
' comparisons mean anything.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmCust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only to build the connection through F_con in ptampil2.
    ''' </summary>
    Dim db As New WELTEVIK
    ' The customer table ptampil2 reads.
    Const ATCust As String = "atcust"


    ''' <summary>
    ''' Set by ptampil2 once a row is read and never cleared there, so it stays set after a later
    ''' lookup finds nothing.
    ''' </summary>
    Dim Aktif As Boolean               'Aktif Form 
    ''' <summary>
    ''' AkCode through AkBrk hold what ptampil2 last showed; the change handlers treat any
    ''' difference from these as an edit.
    ''' </summary>
    Dim AkCode As String
    Dim AkNama As String
    Dim AkSales As String
    Dim AkNPWP As String
    Dim AkAlamat As String
    Dim AkKota As String
    Dim AkPos As String
    Dim AkTlp As String
    Dim AkFax As String
    Dim AkPerson As String
    Dim AkHP As String
    Dim AkWeb As String
    Dim AkEml As String
    Dim AkDOB As Date
    Dim AkTOP As Integer
    ''' <summary>
    ''' A value of 1 means ChkBoxBerikat is checked.
    ''' </summary>
    Dim AkBrk As Integer


''' <summary>
''' Rows with a blank code are skipped; tabs other than "New" and "Detil" do nothing.
''' </summary>
Private Sub GrdCus_AfterRowActivate(sender As Object, e As EventArgs) Handles GrdCus.AfterRowActivate
    Dim AKbar As String
    If GrdCus.ActiveRow.Cells("Kode").Text <> "" Then
        AKbar = Me.TabCtrl.ActiveTab.Key
        Select Case AKbar
            Case "New"
                ptampil2(GrdCus.ActiveRow.Cells("Kode").Text)
            Case "Detil"
                PtampilAddr(GrdCus.ActiveRow.Cells("Kode").Text)

        End Select
    End If

End Sub

''' <summary>
''' Blanks every control and copied value first, so a code with no matching row leaves an empty
''' form.
''' </summary>
Sub ptampil2(ByVal strkey As String)

    TBoxKode.Text = ""
    DTPGabung.Value = Now
    TBoxNama.Text = ""
    CBoxSales.Text = ""
    TBoxNPWP.Text = ""
    TBoxAlamat.Text = ""
    TBoxKota.Text = ""
    TBoxPos.Text = ""
    TBoxTlp.Text = ""
    TBoxFax.Text = ""
    TBoxPerson.Text = ""
    TBoxHP.Text = ""
    TBoxWeb.Text = ""
    TBoxEmail.Text = ""
    NUDTOP.Value = 0
    ChkBoxBerikat.Checked = 0

    AkCode = ""
    AkDOB = Now
    AkNama = ""
    AkSales = ""
    AkAlamat = ""
    AkKota = ""
    AkPos = ""
    AkTlp = ""
    AkFax = ""
    AkPerson = ""
    AkHP = ""
    AkWeb = ""
    AkEml = ""
    AkTOP = 0
    AkBrk = 0



    Dim con As New MySqlConnection
    con = db.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

    ' These are enabled before the query and whether or not a row is found.
    TBarM.Tools("New").SharedProps.Enabled = 1
    TBarM.Tools("Delete").SharedProps.Enabled = 1
    TBoxKode.Enabled = 1
    Try
        con.Open()
        Dim qstring As String
        ' Only the table name is concatenated; the customer code and company id go in as
        ' parameters, so the same code under another company is not shown.
        qstring = "select * from " & ATCust & " " & _
                  "where (custid = @custid) and " & _
                   "(compid = @compid)"

        Dim cmd As New MySqlCommand(qstring, con)
        cmd.Parameters.AddWithValue("@custid", strkey)
        cmd.Parameters.AddWithValue("@compid", Ps_comID)
        Dim reader As MySqlDataReader
        reader = cmd.ExecuteReader()
        Dim akTemp As String
        Do While reader.Read
            'mengisi data transfer 
            AkCode = strkey
            ' Null columns become "", and the controls convert whatever the reader returns into
            ' their text.
            TBoxNama.Text = IIf(IsDBNull(reader("custname")), "", reader("custname"))
            TBoxAlamat.Text = IIf(IsDBNull(reader("custaddr")), "", reader("custaddr"))
            TBoxKota.Text = IIf(IsDBNull(reader("custcity")), "", reader("custcity"))
            TBoxPos.Text = IIf(IsDBNull(reader("custzip")), "", reader("custzip"))
            TBoxTlp.Text = IIf(IsDBNull(reader("custtilp")), "", reader("custtilp"))
            TBoxFax.Text = IIf(IsDBNull(reader("custfax")), "", reader("custfax"))
            TBoxWeb.Text = IIf(IsDBNull(reader("custweb")), "", reader("custweb"))
            TBoxEmail.Text = IIf(IsDBNull(reader("custemail")), "", reader("custemail"))
            TBoxPerson.Text = IIf(IsDBNull(reader("contpers")), "", reader("contpers"))
            TBoxHP.Text = IIf(IsDBNull(reader("conthp")), "", reader("conthp"))
            TBoxNPWP.Text = IIf(IsDBNull(reader("custnpwp")), "", reader("custnpwp"))
            akTemp = IIf(IsDBNull(reader("salespers")), "", reader("salespers"))
            ' A null join date falls back to the current time, matching the reset above.
            DTPGabung.Value = IIf(IsDBNull(reader("custin")), Now, reader("custin"))
            NUDTOP.Value = IIf(IsDBNull(reader("head_TOP")), 0, reader("head_TOP"))
            AkBrk = IIf(IsDBNull(reader("KenaBerikat")), 0, reader("KenaBerikat"))

            'mengembalikan data transfer
            AkNama = TBoxNama.Text
            AkAlamat = TBoxAlamat.Text
            AkKota = TBoxKota.Text
            AkPos = TBoxPos.Text
            AkTlp = TBoxTlp.Text
            AkFax = TBoxFax.Text
            AkWeb = TBoxWeb.Text
            AkEml = TBoxEmail.Text
            AkPerson = TBoxPerson.Text
            AkHP = TBoxHP.Text
            AkNPWP = TBoxNPWP.Text
            AkDOB = DTPGabung.Value

            ' Any value other than 1 leaves the box unchecked from the reset.
            If AkBrk = 1 Then
                ChkBoxBerikat.Checked = 1
            End If
            AkTOP = NUDTOP.Value
            'mengambil kode sales

            CBoxSales.Text = ""
            If CBoxSales.Items.Count > 0 Then
                For I As Int16 = 0 To CBoxSales.Items.Count - 1
                    ' Matches on the first two characters, trimmed: an item "7 Sales" gives "7",
                    ' which matches a salespers of "7"; the first match wins.
                    If Strings.Left(CBoxSales.Items(I), 2).Trim = akTemp Then
                        CBoxSales.Text = CBoxSales.Items(I)
                        Exit For
                    End If
                Next
            End If


            ' Aktif is set only when a row was read. From then on, until Pclear or New clears it,
            ' the code box refuses edits, and Save is governed by HakAkses instead of HakAkses2.
            Aktif = 1    
            TBoxKode.Text = AkCode

            If Ps_ap11 = 1 Then
                TBarM.Tools("Delete").SharedProps.Enabled = 1 
            End If

            ' This stores the raw salespers code, not the combo text.
            AkSales = akTemp    

        Loop
        ' On an exception the reader is left to the connection close below, which runs on both
        ' paths.
        reader.Close()
    Catch ex As Exception
        MessageBox.Show("Error : " + ex.Message)
    End Try

    con.Close()
End Sub

''' <summary>
''' Enter reloads by the typed code and moves to the join date. With a record loaded, any other key
''' that changed the code restores AkCode and shows a warning.
''' </summary>
Private Sub TBoxKode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKode.KeyUp
    If e.KeyCode = Keys.Enter Then
        ptampil2(TBoxKode.Text)
        DTPGabung.Focus()
    ElseIf Aktif And TBoxKode.Text <> AkCode Then
        ErrProv.SetError(TBoxKode, "Kode Pelanggan yang diubah harap Dikonsultasikan dengan Program Aplikasi !!")
        TBoxKode.Text = AkCode
        TBoxKode.Focus()
    End If
End Sub

''' <summary>
''' Enter moves on to the name; otherwise a join date differing from AkDOB enables Save. None of
''' these handlers ever disables Save.
''' </summary>
Private Sub DTPGabung_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPGabung.KeyUp
    Dim keyCode As Keys = e.KeyCode

    If keyCode = Keys.Enter Then
        Me.TBoxNama.Focus()
    ElseIf DTPGabung.Value <> AkDOB Then
        If Aktif Then
            If RightsVar.Kedit Then
                TBarM.Tools("Save").SharedProps.Enabled = 1
            End If
        Else
            If RightsVar.Kadd Then
                TBarM.Tools("Save").SharedProps.Enabled = 1
            End If
        End If
    End If
End Sub

''' <summary>
''' Focus order on Enter runs from code to date to name to sales.
''' </summary>
Private Sub TBoxNama_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNama.KeyUp
    Dim keyCode As Keys = e.KeyCode

    If keyCode = Keys.Enter Then
        CBoxSales.Focus()
    ElseIf TBoxNama.Text <> AkNama Then
        If Aktif Then
            If RightsVar.Kedit Then
                TBarM.Tools("Save").SharedProps.Enabled = 1
            End If
        Else
            If RightsVar.Kadd Then
                TBarM.Tools("Save").SharedProps.Enabled = 1
            End If
        End If
    End If
End Sub

''' <summary>
''' Same rule as the key-up handlers, checked on each selection change.
''' </summary>
Private Sub CbSales_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBoxSales.SelectedIndexChanged
    If CBoxSales.Text <> AkSales Then
        If Aktif Then
            If RightsVar.Kedit Then
                TBarM.Tools("Save").SharedProps.Enabled = 1
            End If
        Else
            If RightsVar.Kadd Then
                TBarM.Tools("Save").SharedProps.Enabled = 1
            End If
        End If
    End If
End Sub

End Class
