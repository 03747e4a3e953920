' Button handlers that send configuration to the device at Address_txt and open the scan window.
' The IP table handler packs eight rows of textboxes into EEPROM records, the date-format handler
' does a read-modify-write of one register, and the scan handler may refresh ind_dev.
Imports Telerik.WinControls.UI

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form


    Private Sub SetIPtable_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetIPtable_btn.Click
        Dim add As Integer = 0
        For n As Integer = 0 To 7
            Dim linea As New List(Of Byte)
            ' Rows are found by the name suffix 0 to 7, and Find(...)(0) throws if any of the four
            ' textboxes of a row is missing.
            Dim nodeID As TextBox = DirectCast(Me.Controls.Find("NodeIDtab" & n, True)(0), TextBox)
            Dim IPaddress As TextBox = DirectCast(Me.Controls.Find("IPaddresstab" & n, True)(0), TextBox)
            Dim Port As TextBox = DirectCast(Me.Controls.Find("Porttab" & n, True)(0), TextBox)
            Dim ClientADD As TextBox = DirectCast(Me.Controls.Find("AddressDevicetab" & n, True)(0), TextBox)

            linea.Add(CByte(Val(nodeID.Text)))

            ' The IP text becomes 25 bytes, one per character, padded with zeros, and characters
            ' past the 25th are dropped.
            For ni As Integer = 1 To 25
                If ni <= Len(IPaddress.Text) Then
                    linea.Add(leggi_tabella_valori_byte(Mid(IPaddress.Text, ni, 1)))
                Else
                    linea.Add(0)
                End If
            Next
            ' The port is stored low byte first, so 502 gives h = 1 and l = 246.
            Dim h As Short = Val(Port.Text) \ 256
            Dim l As Short = Val(Port.Text) - (h * 256)
            linea.Add(CByte(l))
            linea.Add(CByte(h))
            linea.Add(CByte(Val(ClientADD.Text)))
            linea.Add(0)

            'IPtable
            WriteEprom(Address_txt.Text, &H4000 + add, linea.ToArray)

            ' Each record is 29 bytes, but records start 30 bytes apart from &H4000.
            add = add + 30

        Next

    End Sub


    Private Sub Date_fmt_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_fmt_btn.Click


        Dim dd As New List(Of Byte)
        Dim out(1) As Byte
        dd = ReadRegister(Address_txt.Text, &HA, &H1)

        If Fmtdata_txt.SelectedIndex = 0 Then
            ' Only bit &H40 of the first byte changes, and the second byte is written back
            ' unchanged.
            out(0) = dd(0) And (Not CByte(&H40))
        ElseIf Fmtdata_txt.SelectedIndex = 1 Then
            out(0) = dd(0) Or &H40
        End If
        out(1) = dd(1)
        'Parameters
        WriteRegisters(Address_txt.Text, &HA, out)

    End Sub


    Private Sub btn_scan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_scan.Click


        frmScanMaster.Text = GetResource("883") & "Baud-rate " & BaudRate1_combo.Text & " ,Parity " & Par1_combo.Text & " ,Stop bit " & Stopbit1_combo.Text


        If frmScanMaster.Visible = False Then
            frmScanMaster.Visible = True
        End If

        If isConnected = True Then
            Dim out As New List(Of Byte)
            Try
                ' Byte 13 of the reply goes into ind_dev, and on any error ind_dev keeps its
                ' previous value.
                ind_dev = ReadRegister(Address_txt.Text, &H0, &HD)(13)
            Catch ex As Exception

            End Try
        End If

    End Sub


End Class
