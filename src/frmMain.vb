' Start form that collects a device and language choice and records it in controller.xml before
' closing with OK. On load it shows the assembly version, calls Tabella_caratteri.carica_tabelle
' and fills ComboBox_DevXml from the DefaultDati- files. The connect button opens frmSearch and,
' unless it is cancelled, appends a Language element. The diagram button requires a combo
' selection and appends both Firmware and Language elements. Both buttons also set
' Generic.language, and both read and write the same controller.xml under
' My.Settings.DirectoryXml.
Partial Public Class frmMain
    Private fileNamesList As List(Of Object)

    '**************************************************
    ' Loading miralor form
    '**************************************************
    Private Sub LoadFrmMain(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Inizializzazione stringhe
        lblVersion.Text = "Ver.: " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        ' Carica le tabelle
        Call Tabella_caratteri.carica_tabelle()
        Call fileNames()
    End Sub

    Private Sub BtnConnectClick(sender As Object, e As EventArgs) Handles btn_connect.Click
        ' Stays empty if neither radio button is checked, so the saved Language value attribute is
        ' then an empty string.
        Dim language As String = ""
        Panel1.BackColor = Control.DefaultBackColor

        '*********************************
        ' Inizializzo la lingua del programma
        If radiobtn_italy.Checked = True Then
            language = "italian"
            Generic.language = "italian"
        ElseIf radiobtn_england.Checked = True Then
            language = "english"
            Generic.language = "english"
        End If

        Using f As New frmSearch()

            If f.ShowDialog() <> DialogResult.Cancel Then
                Dim xmldoc As New Xml.XmlDocument
                ' With no resolver the document loads without fetching any external resources it
                ' references.
                xmldoc.XmlResolver = Nothing
                ' Plain concatenation, so DirectoryXml must already end with a path separator.
                Dim percorso As String = My.Settings.DirectoryXml & "controller.xml"
                xmldoc.Load(percorso)
                ' Takes the first device element in document order; the new elements are appended
                ' under it.
                Dim nodeRoot As Xml.XmlElement = xmldoc.SelectSingleNode("descendant::device")

                Dim nodeLanguage As Xml.XmlElement = xmldoc.CreateNode(Xml.XmlNodeType.Element, "Language", "")
                nodeLanguage.SetAttribute("value", language)
                ' A new Language element is appended on every run, so earlier ones stay in the
                ' file alongside it.
                nodeRoot.AppendChild(nodeLanguage)

                xmldoc.Save(percorso)

                ' Setting DialogResult before Close hands OK back to whoever showed this form
                ' modally.
                DialogResult = Windows.Forms.DialogResult.OK
                Close()

                ' !!!! ATTENZIONE !!!!
                ' Dopo aver aperto il frmSearch non deve continuare !!!
                ' Se non si trova la connessione allora si ferma il caricamento dell armdiagram
                Exit Sub
            End If
        End Using

    End Sub

    Private Sub DiagramClick(sender As System.Object, e As System.EventArgs) Handles button_diagram.Click
        Dim language As String = ""

        ' Only the text is checked here; if that text matches no list entry, SelectedItem may be
        ' Nothing and the split below fails into the Catch.
        If ComboBox_DevXml.Text = "" Then
            If radiobtn_italy.Checked = True Then
                MsgBox("Errore: nessun dispositivo selezionato nel combo box", MsgBoxStyle.Critical)
            ElseIf radiobtn_england.Checked = True Then
                MsgBox("Error: the device has not been selected in the combo box", MsgBoxStyle.Critical)
            End If

            ' Cambio colore al pannello
            Panel1.BackColor = Color.Red

            ' Esco dalla procedura
            Exit Sub
        End If

        '*********************************
        ' Inizializzo la lingua del programma
        If radiobtn_italy.Checked = True Then
            language = "italian"
            Generic.language = "italian"
        ElseIf radiobtn_england.Checked = True Then
            language = "english"
            Generic.language = "english"
        End If

        Try

            ' Splits at the first " - " only, so "Dev - 9561" gives "9561", while "A - B - 9560"
            ' would give "B - 9560".
            Dim firmware = Split(ComboBox_DevXml.SelectedItem.ToString, " - ", 2)(1)
            ' Undoes the 9560 to 9561 display mapping made in fileNames, so the file receives
            ' 9560.
            If firmware = "9561" Then
                firmware = "9560"
            End If
            Dim xmldoc As New Xml.XmlDocument
            xmldoc.XmlResolver = Nothing
            Dim percorso As String = My.Settings.DirectoryXml & "controller.xml"
            xmldoc.Load(percorso)
            Dim nodeRoot As Xml.XmlElement = xmldoc.SelectSingleNode("descendant::device")

            Dim nodeFirmware As Xml.XmlElement = xmldoc.CreateNode(Xml.XmlNodeType.Element, "Firmware", "")
            Dim nodeLanguage As Xml.XmlElement = xmldoc.CreateNode(Xml.XmlNodeType.Element, "Language", "")

            nodeFirmware.SetAttribute("value", firmware)
            nodeLanguage.SetAttribute("value", language)
            nodeRoot.AppendChild(nodeFirmware)
            nodeRoot.AppendChild(nodeLanguage)

            xmldoc.Save(percorso)

            DialogResult = Windows.Forms.DialogResult.OK
            Close()

        Catch ex As Exception
            ' Any failure here is only shown as a message, and the form stays open: a missing
            ' file, no device node or a malformed item.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub fileNames()

        Dim directory As New System.IO.DirectoryInfo(My.Settings.DirectoryXml)
        ' Only the top level of the directory is scanned, and any name containing "DefaultDati-"
        ' matches.
        For Each fileName In directory.GetFiles
            If fileName.ToString.Contains("DefaultDati-") Then
                Dim xmldoc As New Xml.XmlDocument
                xmldoc.XmlResolver = Nothing
                Dim percorso As String = My.Settings.DirectoryXml & fileName.Name
                xmldoc.Load(percorso)
                ' Selects the azioni children of a root element named dati.
                Dim datiNode As Xml.XmlNodeList = xmldoc.SelectNodes("dati/azioni")
                For Each nodo As Xml.XmlElement In datiNode
                    Dim firmware As String = nodo.GetAttribute("firmware")
                    Dim devName As String = nodo.GetAttribute("name")
                    ' Entries with firmware 9BB3 are never listed, and 9560 is listed as 9561.
                    If firmware <> "9BB3" Then
                        If firmware = "9560" Then
                            firmware = "9561"
                        End If
                        ' The "name - firmware" format is what DiagramClick splits apart again.
                        ComboBox_DevXml.Items.Add(devName + " - " + firmware)
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub ComboBox_DevXml_Click(sender As System.Object, e As System.EventArgs) Handles ComboBox_DevXml.Click
        ' Clears the red warning colour that DiagramClick sets when no device is selected.
        Panel1.BackColor = Control.DefaultBackColor
    End Sub

End Class
