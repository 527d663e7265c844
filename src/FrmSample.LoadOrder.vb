Imports System.Drawing.Printing
Imports infra = Infragistics.Win
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices

Partial Public Class FrmSample
    Inherits System.Windows.Forms.Form

    ' The order's connection, command and query (procedure, table and level), what the load
    ' leaves (mode, number, fields, each box's 0/1 and the "ticked" value) and the last update.
    Dim Con As MySqlConnection, CmdS As MySqlCommand, s As String, NmTabel As String = "pg_pemesanan_sample", sL As String = "0"
    ''' <summary>
    ''' After a load, cmd holds the last row's tgl_update1 text, or "" when that column is null or
    ''' no row was read. The "Ubah" set inside the loop never survives past the end of a row.
    ''' </summary>
    Dim cmd As String, flagp As Boolean, TransNmr As String, vTgl, vTglDel As Date
    Dim vCusKode, vJenis, vKeterangan, vProduk, vMaterial, vUkuran, vProses, vJumlah, vWarna, vMasalah, vPeraturan, vKelengkapan As String
    ''' <summary>
    ''' x is scratch space for each flag column. A null flag falls back to vNoWarn (0), and only a
    ''' value equal to vYaWarn (1) ticks a box. vLastUpdate gates the update-button check after the
    ''' load.
    ''' </summary>
    Dim x As Integer, vNoWarn As Integer = 0, vYaWarn As Integer = 1, vLastUpdate As Integer

    ''' <summary>
    ''' Runs selectSPK for one record and copies every returned row into the fields and controls. It
    ''' returns True, boxed as Object, only when at least one row was read and no exception
    ''' occurred.
    ''' </summary>
    Function FTampil1(ByVal strtrno As String) As Object
        ' Both toolbar states are set before the query runs. After this, only a loaded record can
        ' still turn TbUpdate off, at the end of the method.
        TBarMgr.Tools("PO").SharedProps.Enabled = False
        TBarMgr.Tools("TbUpdate").SharedProps.Enabled = True
        Cursor = Cursors.WaitCursor
        Con = ObjWELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' The procedure text is built by concatenation, with strtrno inserted as written and
        ' without quotes. For example, strtrno "123" gives call
        ' selectSPK(123,'pg_pemesanan_sample',0).
        s = "call selectSPK(" + strtrno + ",'" + NmTabel + "'," + sL + ")"
        ' cmd is cleared so that a value left from an earlier load cannot reach the check after
        ' the loop.
        cmd = ""
        Dim dr As MySqlDataReader
        Dim fB As Boolean = False
        Try
            Con.Open()
            CmdS = New MySqlCommand(s, Con)
            dr = CmdS.ExecuteReader
            ' Every row overwrites the same fields and controls, so if the procedure returns
            ' several rows, the last one wins.
            Do While dr.Read
                fB = True
                flagp = True
                cmd = "Ubah"
                TransNmr = strtrno
                ' Some columns are read by position, so the procedure must keep its column order.
                ' Position 4 feeds DtpTgl and position 20 feeds DtpDel.
                vTgl = IIf(IsDBNull(dr.GetDateTime(4)) = True, Now, dr.GetDateTime(4))
                vTglDel = IIf(IsDBNull(dr.GetDateTime(20)) = True, Now, dr.GetDateTime(20))
                vCusKode = IIf(IsDBNull(dr.Item("cus_kode")) = True, "", dr.Item("cus_kode"))
                vJenis = IIf(IsDBNull(dr.Item("label")) = True, "", dr.Item("label"))
                vKeterangan = IIf(IsDBNull(dr.Item("keterangan")) = True, "", dr.Item("keterangan"))
                vProduk = IIf(IsDBNull(dr.Item("nama")) = True, "", dr.Item("nama"))
                ' The product and material names go straight into their boxes. The other text
                ' values are held in the v fields first and copied across further down.
                TBoxProdukNama.Text = IIf(IsDBNull(dr.Item("produk_nama")) = True, "", dr.Item("produk_nama"))
                vMaterial = IIf(IsDBNull(dr.Item("mtr_nama")) = True, "", dr.Item("mtr_nama"))
                TBoxMaterialNama.Text = IIf(IsDBNull(dr.Item("material_nama")) = True, "", dr.Item("material_nama"))
                vUkuran = IIf(IsDBNull(dr.Item("ukuran")) = True, "", dr.Item("ukuran"))
                vProses = IIf(IsDBNull(dr.Item("ket_jns_trans")) = True, "", dr.Item("ket_jns_trans"))
                vMaterial = IIf(IsDBNull(dr.Item("mtr_nama")) = True, "", dr.Item("mtr_nama"))
                vJumlah = IIf(IsDBNull(dr.Item("jumlah")) = True, "", dr.Item("jumlah"))
                vWarna = IIf(IsDBNull(dr.Item("warna")) = True, "", dr.Item("warna"))
                vMasalah = IIf(IsDBNull(dr.Item("masalah")) = True, "", dr.Item("masalah"))
                vPeraturan = IIf(IsDBNull(dr.Item("peraturan")) = True, "", dr.Item("peraturan"))
                vKelengkapan = IIf(IsDBNull(dr.Item("kelengkapan")) = True, "", dr.Item("kelengkapan"))
                ' Positions 35 to 45 drive the Flute1 to Flute6 and J1 to J5 boxes. A stored 1
                ' ticks a box, and any other value, such as 0 or 2, clears it.
                x = IIf(IsDBNull(dr.GetInt16(35)) = True, vNoWarn, dr.GetInt16(35))
                If x = vYaWarn Then ChkBoxFlute1.Checked = True Else ChkBoxFlute1.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(36)) = True, vNoWarn, dr.GetInt16(36))
                If x = vYaWarn Then
                    ChkBoxFlute2.Checked = True
                Else
                    ChkBoxFlute2.Checked = False
                End If
                x = IIf(IsDBNull(dr.GetInt16(37)) = True, vNoWarn, dr.GetInt16(37))
                If x = vYaWarn Then ChkBoxFlute3.Checked = True Else ChkBoxFlute3.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(38)) = True, vNoWarn, dr.GetInt16(38))
                If x = vYaWarn Then ChkBoxFlute4.Checked = True Else ChkBoxFlute4.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(39)) = True, vNoWarn, dr.GetInt16(39))
                If x = vYaWarn Then ChkBoxFlute5.Checked = True Else ChkBoxFlute5.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(40)) = True, vNoWarn, dr.GetInt16(40))
                If x = vYaWarn Then ChkBoxFlute6.Checked = True Else ChkBoxFlute6.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(41)) = True, vNoWarn, dr.GetInt16(41))
                If x = vYaWarn Then ChkBoxJ1.Checked = True Else ChkBoxJ1.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(42)) = True, vNoWarn, dr.GetInt16(42))
                If x = vYaWarn Then ChkBoxJ2.Checked = True Else ChkBoxJ2.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(43)) = True, vNoWarn, dr.GetInt16(43))
                If x = vYaWarn Then ChkBoxJ3.Checked = True Else ChkBoxJ3.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(44)) = True, vNoWarn, dr.GetInt16(44))
                If x = vYaWarn Then ChkBoxJ4.Checked = True Else ChkBoxJ4.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(45)) = True, vNoWarn, dr.GetInt16(45))
                If x = vYaWarn Then ChkBoxJ5.Checked = True Else ChkBoxJ5.Checked = False

                ' CboCus is blanked here. It gets a name back only if the customer lookup below
                ' finds a match.
                DtpTgl.Value = vTgl
                DtpDel.Value = vTglDel
                CBoJenis.Text = vJenis
                CboCus.Text = ""
                TBoxProduk.Text = vProduk
                TBoxMaterial.Text = vMaterial
                TBoxUkuran.Text = vUkuran
                CBoxProses.Text = vProses
                TBoxWarna.Text = vWarna
                TBoxKelengkapan.Text = vKelengkapan
                TboxMasalah.Text = vMasalah
                TboxPeraturan.Text = vPeraturan
                TBoxKeterangan.Text = vKeterangan
                TBoxJlh.Text = vJumlah

                ' Positions 46 and 47 drive T1 and T2.
                x = IIf(IsDBNull(dr.GetInt16(46)) = True, vNoWarn, dr.GetInt16(46))
                If x = vYaWarn Then ChkBoxT1.Checked = True Else ChkBoxT1.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(47)) = True, vNoWarn, dr.GetInt16(47))
                If x = vYaWarn Then ChkBoxT2.Checked = True Else ChkBoxT2.Checked = False

                ' Positions 48 to 55 drive D1 to D8, using the same rule that only 1 ticks a box.
                x = IIf(IsDBNull(dr.GetInt16(48)) = True, vNoWarn, dr.GetInt16(48))
                If x = vYaWarn Then ChkBoxD1.Checked = True Else ChkBoxD1.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(49)) = True, vNoWarn, dr.GetInt16(49))
                If x = vYaWarn Then ChkBoxD2.Checked = True Else ChkBoxD2.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(50)) = True, vNoWarn, dr.GetInt16(50))
                If x = vYaWarn Then ChkBoxD3.Checked = True Else ChkBoxD3.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(51)) = True, vNoWarn, dr.GetInt16(51))
                If x = vYaWarn Then ChkBoxD4.Checked = True Else ChkBoxD4.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(52)) = True, vNoWarn, dr.GetInt16(52))
                If x = vYaWarn Then ChkBoxD5.Checked = True Else ChkBoxD5.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(53)) = True, vNoWarn, dr.GetInt16(53))
                If x = vYaWarn Then ChkBoxD6.Checked = True Else ChkBoxD6.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(54)) = True, vNoWarn, dr.GetInt16(54))
                If x = vYaWarn Then ChkBoxD7.Checked = True Else ChkBoxD7.Checked = False
                x = IIf(IsDBNull(dr.GetInt16(55)) = True, vNoWarn, dr.GetInt16(55))
                If x = vYaWarn Then ChkBoxD8.Checked = True Else ChkBoxD8.Checked = False

                ' Both sides are trimmed, and the first matching kode row in dtcustomer supplies
                ' the name. An empty code, or a code with no match, leaves the box blank.
                If vCusKode.Trim <> "" Then
                    For Each R As DataRow In dtcustomer.Rows
                        If R.Item("kode").ToString.Trim = vCusKode.Trim() Then
                            CboCus.Text = R.Item("nama")
                            Exit For
                        End If
                    Next
                End If

                ' cmd is overwritten with the row's update text, which the check after the loop
                ' compares with "Ubah".
                cmd = IIf(IsDBNull(dr.Item("tgl_update1")) = True, "", dr.Item("tgl_update1"))
            Loop
            ' This runs only when reading finished without an exception. Con.Close below runs on
            ' both paths.
            dr.Close()
        Catch ex As Exception
            ' An exception turns the result False even if rows were already read, so the controls
            ' may keep values from part of a load.
            fB = False
            MessageBox.Show("Terjadi kesalahan : " + ex.Message.ToString)
        End Try
        Con.Close()
        If fB = True Then
            ' This check runs only for a loaded record. For example, tgl_update1 "" with
            ' vLastUpdate = 1 turns TbUpdate off, while tgl_update1 "Ubah" leaves it on.
            If (cmd <> "Ubah") And (vLastUpdate = 1) Then
                TBarMgr.Tools("TbUpdate").SharedProps.Enabled = False
            End If
        End If
        Cursor = Cursors.Default
        ' A caller that expects a Boolean gets fB unchanged, either True or False.
        Return fB
    End Function
End Class
