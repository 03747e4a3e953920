Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form

    ' Where the downloads go in the device EEPROM. The program image sits at
    ' 512, the base the linearisation table pointers (PuntatoreTabIn/Out, frmDiagram.9.vb) add to
    ' image offsets; the logger tables follow the IP table (0x4000 + 30n, frmConfig.8.vb).
    Private Const INDIRIZZO_PROGRAMMA As Integer = &H200
    Private Const INDIRIZZO_LOGGER As Integer = &H4100
    Private Const BLOCCO_DOWNLOAD As Integer = 128

#Region "Elaborazione Dati"
    Private Function PercorsoDefaultDati() As String
        If devFirmware = "" Then
            Return My.Settings.DirectoryXml & "DefaultDati.xml"
        End If
        Return My.Settings.DirectoryXml & "DefaultDati-" & devFirmware & ".xml"
    End Function

    ''' <summary>
    ''' Compiles one diagram block with the DefaultDati azione whose function is the node's Tag:
    ''' its comando campi make the 12-byte record at offsetram, its funzione campi the bytes at
    ''' offsetFunz. Bytes that would pass the end of the image (num_fine_programma) set
    ''' Generic.controllo_spazio_programma, which stops the compile.
    ''' </summary>
    Private Sub ElaboraNodo(ByVal node As ShapeNode, position As Int16)
        devFirmware = getFirmwareCode()
        Dim fp As String = CStr(node.Tag)
        Dim id As String = CStr(node.Id)

        Dim azione = From item In XElement.Load(PercorsoDefaultDati()).Elements("azioni").Elements("azione")
                     Where CStr(item.Attribute("function")) = fp

        ' Records come before the function area, so checking offsetFunz covers both.
        Generic.controllo_spazio_programma = offsetFunz > Generic.num_fine_programma
        If Generic.controllo_spazio_programma Then
            messageCompile += Generic.GetResource("804") & "> " & (1).ToString("P")
            Exit Sub
        End If

        contComandi += 1
        For Each campo In azione.Elements("comando").Elements("campo")
            For Each ele In calcolaValori(campo, fp, id, position)
                VetRAM(offsetram) = CByte(ele)
                offsetram += 1
            Next
        Next

        ' Every block takes a function number, even one with no function bytes, as in the
        ' sibling Elabora procedures.
        contFunzioni += 1
        For Each campo In azione.Elements("funzione").Elements("campo")
            For Each ele In calcolaValori(campo, fp, id, position)
                If offsetFunz >= Generic.num_fine_programma Then
                    Generic.controllo_spazio_programma = True
                    messageCompile += Generic.GetResource("804") & "> " & (1).ToString("P")
                    Exit Sub
                End If
                VetRAM(offsetFunz) = CByte(ele)
                offsetFunz += 1
            Next
        Next
    End Sub

    ''' <summary>
    ''' Bytes of one field of a diagram block (fp its function, id its Dati.xml id, position its
    ''' index in nodes): the general form of calcolaValoriLinearizzazione. The literal Value or
    ''' the Source labels (joined with "+", suffixes _type/_value as there) are written by type
    ''' (cont num text date time set list float); with neither, the contFunction,
    ''' FunctionPointer or nextCommand flag gives the value, and with none of these the field
    ''' stays Byte zeros. shifted 0 reverses the bytes, 2 swaps them with TrasfSwap.
    ''' </summary>
    Private Function calcolaValori(ByVal campo As XElement, ByVal fp As String, ByVal id As String, position As Integer)
        Dim lunghezza As Integer = Short.Parse(campo.Attribute("Byte"))
        Dim formato As Integer = Short.Parse(campo.Attribute("shifted"))
        Dim tipoDato As String = campo.Attribute("type").Value
        Dim inputBytes As New List(Of Byte)()
        For i As Integer = 0 To lunghezza - 1 Step 1
            inputBytes.Add(0)
        Next
        Dim typeCella As Integer = -1
        Dim arrayInputBytes As Byte() = Nothing
        Dim valore As Object = Nothing
        Dim testo As String = ""

        Dim documentXML As XElement = XElement.Load(My.Settings.DirectoryXml + "Dati.xml")
        ' The block's label of that name in Dati.xml, Nothing if the block was never edited.
        Dim etichetta = Function(nome As String) (From dati In documentXML.Elements("nodo") Where dati.Attribute("id").Value = id
                                                  From lab In dati.Elements("label") Where lab.Attribute("name").Value = nome
                                                  Select lab).LastOrDefault

        If campo.Attribute("Value").Value.Length > 0 Then
            testo = campo.Attribute("Value").Value
            valore = testo
            ' cont adds the number of diagram commands, as the display adds its pages and the
            ' scheduler its variables.
            If tipoDato = "cont" Then
                valore = CDbl(testo) + nodes.Count
            End If
        ElseIf campo.Attribute("Source").Value.Length > 0 Then
            Dim defaultXML As XElement = XElement.Load(PercorsoDefaultDati())
            Dim form = defaultXML.Elements("azioni").Elements("azione").Where(Function(a) CStr(a.Attribute("function")) = fp).Elements("form").Elements("label")
            Dim cont As Short = 0
            For Each word In Split(campo.Attribute("Source").Value, "+")
                Dim _type As Boolean = word.Contains("_type")
                Dim _value As Boolean = word.Contains("_value")
                Dim wordFormat As String = word.Replace("_type", "").Replace("_value", "")
                Dim elemento As XElement = etichetta(wordFormat)
                If elemento IsNot Nothing Then
                    If Not IsNothing(elemento.Attribute("type")) Then
                        typeCella = elemento.Attribute("type").Value
                    End If
                    ' Types and values combine as in calcolaValoriLinearizzazione: types 3 then 5
                    ' give 5 + 3 * 16, values 2 then 7 give 2 + 7 * 16.
                    If _type Then
                        If cont = 0 Then
                            valore = typeCella
                        Else
                            valore = typeCella + valore * 16
                        End If
                        typeCella = -1
                    Else
                        testo = elemento.Attribute("value").Value
                        ' A page combo (RUN_TIME) holds a page title, which stands for the index
                        ' of the page's first command; a combo of dati/combos holds an item's
                        ' text (the Operator "<>"), which stands for its value.
                        Dim elenco As String = (From lab In form Where CStr(lab.Attribute("name")) = wordFormat
                                                Select CStr(lab.Attribute("comboItemsName"))).FirstOrDefault
                        Dim voce As String = (From c In defaultXML.Elements("combos").Elements("combo") Where CStr(c.Attribute("name")) = elenco
                                              From v In c.Elements("campo") Where CStr(v.Attribute("nome")) = testo
                                              Select CStr(v.Attribute("value"))).FirstOrDefault
                        If elenco = "RUN_TIME" Then
                            testo = functionList(testo)
                        ElseIf voce IsNot Nothing Then
                            testo = voce
                        End If
                        Dim numero As Double = 0
                        If IsNumeric(testo) Then
                            numero = CDbl(testo)
                        End If
                        If cont = 0 Then
                            valore = numero
                        Else
                            valore += numero * 16
                        End If
                        If _value Then
                            typeCella = -1
                        End If
                    End If
                End If
                cont += 1
            Next
            ' esponenziale stores 2 to the value, so 3 becomes 8.
            If Boolean.Parse(campo.Attribute("esponenziale")) Then
                valore = 2 ^ valore
            End If
        End If

        If campo.Attribute("Value").Value.Length > 0 Or campo.Attribute("Source").Value.Length > 0 Then
            Select Case tipoDato
                Case "text"
                    For i As Integer = 0 To Math.Min(testo.Length, lunghezza) - 1
                        inputBytes(i) = CByte(Tabella_caratteri.leggi_tabella_valori_byte(CStr(testo(i))))
                    Next
                Case "date"
                    ' The year is stored as an offset from 2000.
                    inputBytes(0) = CByte(CDate(testo).Year - 2000)
                    inputBytes(1) = CByte(CDate(testo).Month)
                    inputBytes(2) = CByte(CDate(testo).Day)
                Case "time"
                    inputBytes(0) = CByte(CDate(testo).Hour)
                    inputBytes(1) = CByte(CDate(testo).Minute)
                    inputBytes(2) = CByte(CDate(testo).Second)
                Case "set"
                    ' setby names the label whose value is the byte to set; the value is capped
                    ' at 255.
                    Dim indice As XElement = etichetta(CStr(campo.Attribute("setby")))
                    If indice IsNot Nothing Then
                        inputBytes(CInt(indice.Attribute("value").Value)) = CByte(Math.Min(CDbl(valore), 255))
                    End If
                Case "list"
                    ' One byte per ";"-separated item, added after the Byte zeros as in the
                    ' display and scheduler versions.
                    For Each item In testo.Split(";"c)
                        If IsNumeric(item) Then
                            inputBytes.Add(Compilatore.Trasf(CDbl(item), typeCella)(0))
                        End If
                    Next
                Case "float"
                    arrayInputBytes = Compilatore.IntToFloat(CDbl(valore))
                Case Else
                    arrayInputBytes = Compilatore.Trasf(CDbl(valore), typeCella)
            End Select

        ElseIf Boolean.Parse(campo.Attribute("contFunction")) Then
            ' The function number this block is about to get (contFunzioni is raised after the
            ' command fields).
            arrayInputBytes = Compilatore.Trasf(contFunzioni + 1, 0)

        ElseIf Boolean.Parse(campo.Attribute("FunctionPointer")) Then
            ' Command fields come first, so offsetFunz is where this block's function starts.
            arrayInputBytes = Compilatore.Trasf(offsetFunz, 3)

        ElseIf Boolean.Parse(campo.Attribute("nextCommand")) Then
            ' The index in nodes of the block the outgoing link leads to; END (outside nodes) or
            ' no link (return) gives 0. An ifgoto has two such fields: the first follows its
            ' "true" link, the second its "false" link.
            Dim nodo As DiagramNode = nodes(position)
            Dim ramo As String = "true"
            If campo.ElementsBeforeSelf("campo").Any(Function(c) LCase(CStr(c.Attribute("nextCommand"))) = "true") Then
                ramo = "false"
            End If
            Dim link As DiagramLink = (From l As DiagramLink In nodo.OutgoingLinks
                                       Where CStr(nodo.Tag) <> "ifgoto" OrElse l.Text = ramo).FirstOrDefault
            Dim indice As Integer = 0
            If link IsNot Nothing Then
                indice = Math.Max(nodes.IndexOf(link.Destination), 0)
            End If
            arrayInputBytes = Compilatore.Trasf(indice, 0)

        Else
            Return inputBytes
        End If

        If arrayInputBytes IsNot Nothing Then
            For i As Integer = 0 To Math.Min(lunghezza, arrayInputBytes.Length) - 1
                inputBytes(i) = arrayInputBytes(i)
            Next
        End If
        If formato = 0 Then
            inputBytes.Reverse()
        ElseIf formato = 2 Then
            inputBytes = Compilatore.TrasfSwap(inputBytes).ToList()
        End If
        Return inputBytes
    End Function
#End Region

#Region "Download"
    ''' <summary>
    ''' Compiles as the Compila command does (log 801, or the compile message, 802 and its
    ''' box), then gives every page its comment nodes back.
    ''' </summary>
    Private Function CompilaPerDownload() As Boolean
        Dim esito As Boolean = CompileForDownload(Me.tabbeddiagramview_graph.Document)
        If esito Then
            Generic.writelog(Generic.GetResource("801"))
        Else
            Generic.writelog(messageCompile)
            Generic.writelog(Generic.GetResource("802"))
            MessageBox.Show(Generic.GetResource("802"))
        End If
        For Each pagina As MindFusion.Diagramming.Diagram In tabbeddiagramview_graph.Document.Pages
            Dim listanodocommento As MindFusion.Diagramming.DiagramNodeCollection = Nothing
            AggiungiNodiCommento(pagina, listanodocommento)
        Next
        Return esito
    End Function

    ''' <summary>
    ''' Writes dati into the device EEPROM from indirizzo, BLOCCO_DOWNLOAD bytes per WriteEprom,
    ''' each block read back to check it. A failed block stops it with message 825 (False).
    ''' </summary>
    Private Function ScriviEprom(indirizzo As Integer, dati As Byte(), testo As String) As Boolean
        Dim address As String = IndirizzoController()

        For inizio As Integer = 0 To dati.Length - 1 Step BLOCCO_DOWNLOAD
            Dim blocco As Byte() = dati.Skip(inizio).Take(BLOCCO_DOWNLOAD).ToArray()
            Dim letti As List(Of Byte) = Nothing
            If Generic.WriteEprom(address, indirizzo + inizio, blocco) IsNot Nothing Then
                letti = Generic.readEprom(address, indirizzo + inizio, blocco.Length)
            End If
            If letti Is Nothing OrElse Not letti.SequenceEqual(blocco) Then
                Generic.updateProgressbar(0, "")
                Generic.writelog(Generic.GetResource("825"))
                MessageBox.Show(Generic.GetResource("825"))
                Return False
            End If
            Generic.updateProgressbar(CInt((inizio + blocco.Length) * 100 / dati.Length), testo)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Compiles and writes the image VetRAM(0 .. offsetFunz - 1) at INDIRIZZO_PROGRAMMA.
    ''' </summary>
    Private Sub DownloadApplication()
        If Not CompilaPerDownload() Then Return
        If ScriviEprom(INDIRIZZO_PROGRAMMA, VetRAM.Take(offsetFunz).ToArray(), Generic.GetResource("450") & " ") Then
            Generic.writelog(String.Format("{0} {1}: {2} byte", Generic.GetResource("452"), Generic.GetResource("450"), offsetFunz))
        End If
    End Sub

    ''' <summary>
    ''' Writes the logger data: the schedulers as the compile lays them out (image bytes 2-3,
    ''' their records and their function bytes, which the compile puts last) at their places in
    ''' the program image, then the variable, string and text tables (Variabili*.xml, one
    ''' fixed-size entry per ID, counts from RegisterLine) from INDIRIZZO_LOGGER.
    ''' </summary>
    Private Sub DownloadScheduler()
        If Not CompilaPerDownload() Then Return
        Dim testo As String = Generic.GetResource("37") & " "

        Dim inizioRecord As Integer = 4 + nodes.Count * 12
        Dim inizioFunz As Integer = offsetFunz
        Dim datiXml As XElement = XElement.Load(PercorsoDefaultDati())
        For Each item As Scheduler In listaScheduler
            For Each campo In (From a In datiXml.Elements("scheduler").Elements("azione")
                               Where a.Attribute("funzione").Value = item.TipoFunzione).Elements("funzione").Elements("campo")
                inizioFunz -= calcolaValoriScheduler(campo, item).Count
            Next
        Next
        If Not ScriviEprom(INDIRIZZO_PROGRAMMA + 2, VetRAM.Skip(2).Take(2).ToArray(), testo) Then Return
        If Not ScriviEprom(INDIRIZZO_PROGRAMMA + inizioRecord, VetRAM.Skip(inizioRecord).Take(12 * listaScheduler.Count).ToArray(), testo) Then Return
        If Not ScriviEprom(INDIRIZZO_PROGRAMMA + inizioFunz, VetRAM.Skip(inizioFunz).Take(offsetFunz - inizioFunz).ToArray(), testo) Then Return

        Dim registri As New XmlDocument
        registri.XmlResolver = Nothing
        Dim nomefile As String = My.Settings.DirectoryXml & "RegisterLine-" & devFirmware & ".xml"
        If Not IO.File.Exists(nomefile) Then
            nomefile = My.Settings.DirectoryXml & "RegisterLine.xml"
        End If
        registri.Load(nomefile)
        Dim numVariabili As Integer = CInt(registri.GetElementsByTagName("variabili")(0).Attributes("num").Value)
        Dim numStringhe As Integer = CInt(registri.GetElementsByTagName("stringhe")(0).Attributes("num").Value)
        Dim numTesti As Integer = CInt(registri.GetElementsByTagName("testi")(0).Attributes("num").Value)

        ' Variable entry, 40 bytes: 0-1 Register, 2 RegisterType, 3 Altern, 4-5 AlternstringID,
        ' 6-7 AlterntriggerReg, 8-9 AlterntriggerMask (numbers low byte first), 10-17 Format,
        ' 18-39 CSVHeader. String entry 32 bytes, text entry 512; texts zero padded.
        Dim variabili(numVariabili * 40 - 1) As Byte
        For Each v As Variabile In LeggiLista(Of Variabile)("Variabili.xml").Where(Function(x) x.ID >= 0 And x.ID < numVariabili)
            Dim p As Integer = v.ID * 40
            Array.Copy(Compilatore.Trasf(v.Register, 1), 0, variabili, p, 2)
            variabili(p + 2) = CByte(v.RegisterType)
            variabili(p + 3) = If(v.Altern, 1, 0)
            Array.Copy(Compilatore.Trasf(v.AlternstringID, 1), 0, variabili, p + 4, 2)
            Array.Copy(Compilatore.Trasf(v.AlterntriggerReg, 1), 0, variabili, p + 6, 2)
            Array.Copy(Compilatore.Trasf(v.AlterntriggerMask, 1), 0, variabili, p + 8, 2)
            CopiaTesto(variabili, p + 10, v.Format, 8)
            CopiaTesto(variabili, p + 18, v.CSVHeader, 22)
        Next
        Dim stringhe(numStringhe * 32 - 1) As Byte
        For Each s As VariabileString In LeggiLista(Of VariabileString)("VariabiliString.xml").Where(Function(x) x.ID >= 0 And x.ID < numStringhe)
            CopiaTesto(stringhe, s.ID * 32, s.Text, 31)
        Next
        Dim testi(numTesti * 512 - 1) As Byte
        For Each t As VariabileText In LeggiLista(Of VariabileText)("VariabiliText.xml").Where(Function(x) x.ID >= 0 And x.ID < numTesti)
            CopiaTesto(testi, t.ID * 512, t.Text, 512)
        Next

        If Not ScriviEprom(INDIRIZZO_LOGGER, variabili, testo) Then Return
        If Not ScriviEprom(INDIRIZZO_LOGGER + variabili.Length, stringhe, testo) Then Return
        If Not ScriviEprom(INDIRIZZO_LOGGER + variabili.Length + stringhe.Length, testi, testo) Then Return
        Generic.writelog(String.Format("{0} {1}: {2} byte", Generic.GetResource("452"), Generic.GetResource("37"),
                                       2 + 12 * listaScheduler.Count + offsetFunz - inizioFunz + variabili.Length + stringhe.Length + testi.Length))
    End Sub

    Private Function LeggiLista(Of T)(nomeFile As String) As List(Of T)
        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(List(Of T)))
        Using reader As New IO.StreamReader(My.Settings.DirectoryXml & nomeFile)
            Return CType(serializer.Deserialize(reader), List(Of T))
        End Using
    End Function

    ' Characters as the compile's "text" fields, cut at lunghezza.
    Private Sub CopiaTesto(vet As Byte(), posizione As Integer, testo As String, lunghezza As Integer)
        For i As Integer = 0 To Math.Min(Len(testo), lunghezza) - 1
            vet(posizione + i) = CByte(Tabella_caratteri.leggi_tabella_valori_byte(CStr(testo(i))))
        Next
    End Sub
#End Region

End Class
