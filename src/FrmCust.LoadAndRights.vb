Imports MySql.Data.MySqlClient
Partial Public Class FrmCust
    Inherits System.Windows.Forms.Form

    Dim cLib As New WELTEVIK
    Dim cUser As New WELTEVIKUser
    ' The delete tool's flags, the form's browse status, the toolbar's keys (the designer's), the
    ' user table the salespersons come from, and the lowest level that sees the list.
    Dim FF_IsAccessDelivery_Data, FF_IsDelivery_Data, MStatus As Integer
    Const CSTAT_BROWSE As Integer = 1
    Const CTOOLDEL As String = "Delete"
    Const CTOOLOK As String = "Save"
    Const CTOOLCANCEL As String = "Silang"
    Const CTabUser As String = "user"
    Const CFUserID As String = "usrid"
    Const CFUserName As String = "usrname"
    Const SMAXUSERID As Integer = 30
    Const CUSRANONIM As Integer = 0

    Dim bShared As Boolean
    Dim CONN_M_O As MySqlConnection
    Dim SS As String
    Dim CCmd_O As MySqlCommand
    Private Sub FrmCust_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TBoxKode.Focus()
    End Sub

    Private Sub FrmCust_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        cUser.F_frmrights(Ps_Group, Name)
        ' When the access flag is 3, Delete is enabled only if the delivery flag is 2; for any
        ' other access flag it needs 4. For example, access 3 with delivery 4 leaves Delete
        ' disabled. Load applies the same rule.
        If FF_IsAccessDelivery_Data = 3 Then
            TBarM.Tools(CTOOLDEL).SharedProps.Enabled = (FF_IsDelivery_Data = 2)
        Else
            TBarM.Tools(CTOOLDEL).SharedProps.Enabled = (FF_IsDelivery_Data = 4)
        End If
    End Sub
    Private Sub FrmCust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These are the same rights check and Delete rule as the Activated handler, so the toolbar
        ' is right before the form is first shown.
        cUser.F_frmrights(Ps_Group, Name)
        If FF_IsAccessDelivery_Data = 3 Then
            TBarM.Tools(CTOOLDEL).SharedProps.Enabled = (FF_IsDelivery_Data = 2)
        Else
            TBarM.Tools(CTOOLDEL).SharedProps.Enabled = (FF_IsDelivery_Data = 4)
        End If
        TTips.SetToolTip(TBoxCari, "[F5] Cari Barang ")

        ' bShared is true only while the form is in browse status.
        bShared = (MStatus = CSTAT_BROWSE)

        CONN_M_O = cLib.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        CBoxSales.Items.Clear()

        Try
            CONN_M_O.Open()
            ' Every user except the one with ID 'ROOT' is listed, in user-ID order, so the
            ' salesperson list holds no root entry.
            SS = "SELECT * FROM " & CTabUser & " WHERE " & CFUserID & "<> 'ROOT' ORDER BY " & CFUserID
            CCmd_O = New MySqlCommand(SS, CONN_M_O)
            Dim DReader As MySqlDataReader = CCmd_O.ExecuteReader

            While DReader.Read
                ' The first part of each entry comes from the user-ID column and the second from
                ' the user-name column.
                Dim uid As String = IIf(IsDBNull(DReader(CFUserID)), "", DReader(CFUserID))
                ' A null ID or name becomes an empty string, so the padding below still has a
                ' length to work from.
                Dim uname As String = IIf(IsDBNull(DReader(CFUserName)), "", DReader(CFUserName))

                ' The first part is padded to SMAXUSERID characters, the user-ID column's width, so
                ' the " | " separators line up; "ANA" gets 27 spaces.
                Dim AddItem As Integer = CBoxSales.Items.Add(uid & Space(SMAXUSERID - uid.Length) & " | " & uname)
            End While

            DReader.Close()

        Catch ex As Exception
            ' A failure is only reported, and loading goes on with whatever entries were added
            ' before it.
            Dim eMSG As DialogResult = MessageBox.Show("Error: " & ex.Message)
        End Try

        ' The connection is closed after the Try block, so it is reached both after a normal read
        ' and after a reported error.
        CONN_M_O.Close()

        If MStatus <> CSTAT_BROWSE Then
            BtnUNew.Enabled = True
        End If

        ErrProv.Clear()

        ' Save and Cancel are enabled together exactly when the form is not browsing, matching the
        ' New button above.
        TBarM.Tools(CTOOLOK).SharedProps.Enabled = (MStatus <> CSTAT_BROWSE)
        If MStatus <> CSTAT_BROWSE Then
            TBarM.Tools(CTOOLCANCEL).SharedProps.Enabled = True
        Else
            TBarM.Tools(CTOOLCANCEL).SharedProps.Enabled = False
        End If

        ' Ptampil runs only when the first two trimmed characters of Ps_ap11 are numeric and above
        ' CUSRANONIM; "12" calls it, while "00" does not.
        If IsNumeric(Strings.Left(CStr(Ps_ap11).Trim, 2)) And Strings.Left(CStr(Ps_ap11).Trim, 2) > CUSRANONIM Then
            Ptampil()
        End If
    End Sub

End Class
