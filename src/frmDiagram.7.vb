' Builds the byte image of diagram actions in the shared VetRAM array from per-firmware XML field
' templates. ElaboraDisplay and ElaboraScheduler pick the template that matches a node's Tag or a
' scheduler's TipoFunzione. They write each "comando" field at offsetram and each "funzione" field
' at offsetFunz. ElaboraDisplay also writes a record for every display component of every page,
' placed after the node and scheduler slots. calcolaValoriDisplay turns one field into bytes from
' a constant, a component property or a counter, and because it reads contComandi, contFunzioni,
' offsetFunz and the list counts, the order of writes and counter increments decides the values it
' produces.
Imports MindFusion.Diagramming

Partial Public Class frmDiagram
    Inherits Form

#Region "Elaborazione Dati"
    Private Sub ElaboraDisplay(result As ShapeNode, position As Integer)

        ' The firmware code picks the template file: an empty code gives DefaultDati.xml, any
        ' other gives DefaultDati-<code>.xml in the configured XML directory.
        devFirmware = getFirmwareCode()

        Dim tipo As String = result.Tag

        Dim idFunzione As String = result.Id

        Dim datiXml As XElement

        If devFirmware = "" Then
            datiXml = XElement.Load(My.Settings.DirectoryXml & "DefaultDati.xml")
        Else
            datiXml = XElement.Load(My.Settings.DirectoryXml & "DefaultDati-" & devFirmware & ".xml")
        End If

        ' Matching is on the "tipo" attribute; if several azione elements share it, the fields of
        ' all of them are written in document order, and with none nothing is written although the
        ' counters still advance.
        Dim AzioneCurrent = From item In datiXml.Elements("azioni").Elements("azione")
                Where item.Attribute("tipo").Value = tipo
                Select item

        ' Incremented before any field is computed, so a nextCommand field already sees a count
        ' that includes this command.
        contComandi += 1
        ' No component and the default 0/0 position are passed, so a nextCommand field here
        ' follows the node's first outgoing link.
        For Each Campo As XElement In AzioneCurrent.Elements("comando").Elements("campo")
            For Each valoreByte As Object In calcolaValoriDisplay(Campo, position, Nothing)
                VetRAM(offsetram) = valoreByte
                offsetram += 1
            Next
        Next

        ' A FunctionPointer field in the comando block above read offsetFunz before this loop
        ' runs, so it points at the start of the function bytes written here.
        Dim AzioneCurrentFunz As IEnumerable(Of XElement) = AzioneCurrent.Elements("funzione").Elements("campo")

        If Not IsNothing(AzioneCurrentFunz) Then
            'Se esiste allora c'è almeno una funzione di interrupt
            contFunzioni += 1
        End If

        For Each Campo As XElement In AzioneCurrentFunz
            For Each valoreByte As Object In calcolaValoriDisplay(Campo, position, Nothing)
                VetRAM(offsetFunz) = valoreByte
                offsetFunz += 1
            Next
        Next

        ' Component records start after a 12-byte slot for each node and scheduler plus 4 bytes;
        ' for example, 5 nodes and 2 schedulers give (5+2)*12+4 = 88. cont keeps growing across
        ' pages, so components are packed back to back in page order.
        Dim cont As Integer = (nodes.Count + listaScheduler.Count) * 12 + 4

        For Each item As DisplayPage In listPages

            ' pos is the 1-based index of the component on its page and length is the page size,
            ' so pos = length tells calcolaValoriDisplay that this is the page's last component.
            Dim pos As Integer = 0
            Dim length As Integer = item.ListComponent.Count

            For Each comp As DisplayComponent In item.ListComponent
                pos += 1
                tipo = comp.TypeComp
                Dim IdComp As String = comp.ID

                If devFirmware = "" Then
                    datiXml = XElement.Load(My.Settings.DirectoryXml & "DefaultDati.xml")
                Else
                    datiXml = XElement.Load(My.Settings.DirectoryXml & "DefaultDati-" & devFirmware & ".xml")
                End If

                ' Component templates come from the "display" section and are matched on the
                ' component's TypeComp rather than on the node's Tag.
                AzioneCurrent = From dati As XElement In datiXml.Elements("display").Elements("azione")
                                Where dati.Attribute("tipo").Value = tipo
                                Select dati

                contComandi += 1
                For Each Campo As XElement In AzioneCurrent.Elements("comando").Elements("campo")
                    ' comp is passed so that Source fields can read its properties.
                    For Each valoreByte As Object In calcolaValoriDisplay(Campo, position, comp, pos, length)
                        VetRAM(cont) = valoreByte
                        cont += 1
                    Next
                Next

                AzioneCurrentFunz = AzioneCurrent.Elements("funzione").Elements("campo")

                If Not IsNothing(AzioneCurrentFunz) Then
                    'Se esiste allora c'è almeno una funzione di interrupt
                    contFunzioni += 1
                End If

                For Each Campo As XElement In AzioneCurrentFunz
                    ' pos and length are not passed here, so both default to 0 and a nextCommand
                    ' field is handled as if this were the last component of the page.
                    For Each valoreByte As Object In calcolaValoriDisplay(Campo, position, comp)
                        VetRAM(offsetFunz) = valoreByte
                        offsetFunz += 1
                    Next
                Next

            Next
        Next

    End Sub


    ''' <summary>
    ''' The first rule that applies decides the bytes: a non-empty Value, then a non-empty Source,
    ''' then the flags contFunction, FunctionPointer, nextCommand, NumPagine and ListPuntPagine in
    ''' that order. The flags are read with Boolean.Parse, so each one checked must hold true or
    ''' false. If none is true, Size zero bytes are returned.
    ''' </summary>
    Private Function calcolaValoriDisplay(campo As XElement, position As Integer, component As DisplayComponent, Optional currentComponent As Integer = 0, Optional numComponent As Integer = 0)

        Dim Size As Integer = Int16.Parse(campo.Attribute("Byte"))
        Dim shiftAllign As Integer = Int16.Parse(campo.Attribute("shifted"))

        ' The list starts as Size zero bytes, so short values and texts are zero padded, and a
        ' text longer than Size fails on the indexed assignment.
        Dim ListValue As New List(Of Byte)

        For i As Integer = 0 To Size - 1
            ListValue.Add(0)
        Next

        Dim exp As Integer = -1
        Dim valArray(3) As Byte

        If campo.Attribute("Value").Value.Length > 0 Then

            Dim valore As String = campo.Attribute("Value").Value
            Dim type As String = campo.Attribute("type").Value

            Select Case type

                Case "cont"
                    'viene utilizzato nei casi in cui è ciclico e va calcolato il totale delle cose
                    'valore lo moltiplica per un multipicatore pari, attenzione metterlo sempre manuale
                    valore = valore + listPages.Count * 4
                    ' The addition above is numeric because VB converts the string operand; for
                    ' example, Value "10" with 3 pages gives 10 + 12 = 22, which is stored back as
                    ' the string "22".
                    valArray = Compilatore.Trasf(valore, exp)
                    For i As Integer = 0 To Size - 1
                        ListValue(i) = valArray(i)
                    Next


                Case "num"
                    valArray = Compilatore.Trasf(valore, exp)
                    For i As Integer = 0 To Size - 1
                        ListValue(i) = valArray(i)
                    Next

                Case "text"
                    Dim count As Integer = 0
                    For Each singleChar As Char In valore.ToString
                        ' Each character is mapped through the character table to one byte at its
                        ' own position.
                        ListValue(count) = Tabella_caratteri.leggi_tabella_valori_byte(singleChar)
                        count += 1
                    Next

            End Select

            ' Byte order: shifted = 0 reverses the list, shifted = 2 passes it through TrasfSwap,
            ' and any other value keeps the order as produced.
            If shiftAllign = 0 Then
                ListValue.Reverse()
            ElseIf shiftAllign = 2 Then
                ListValue = Compilatore.TrasfSwap(ListValue).ToList
            End If
            Return ListValue

        ElseIf campo.Attribute("Source").Value.Length > 0 Then

            Dim valoreSource As String = campo.Attribute("Source")

            Dim valoreConverted As Object
            ' Source names a property of the component, which is read late-bound by name, so the
            ' runtime type of the value decides the conversions below.
            valoreConverted = CallByName(component, valoreSource, CallType.Get)

            ' When esponenziale is true, the property value is replaced by 2 raised to it; for
            ' example, 3 becomes 8.
            If Boolean.Parse(campo.Attribute("esponenziale")) Then
                valoreConverted = Math.Pow(2, valoreConverted)
            End If

            Dim type As String = campo.Attribute("type").Value

            Select Case type
                Case "num"

                    valArray = Compilatore.Trasf(valoreConverted, exp)
                    For i As Integer = 0 To Size - 1
                        ListValue(i) = valArray(i)
                    Next

                Case "list"
                    ' Each item contributes the first byte of its conversion and is appended after
                    ' the Size placeholder zeros, so the result is Size plus the item count bytes
                    ' long.
                    For Each singleValue As Object In valoreConverted
                        valArray = Compilatore.Trasf(singleValue, exp)
                        ListValue.Add(valArray(0))
                    Next

                Case "text"
                    Dim count As Integer = 0
                    For Each singleChar As Char In valoreConverted.ToString
                        ListValue(count) = Tabella_caratteri.leggi_tabella_valori_byte(singleChar)
                        count += 1
                    Next

                Case "float"
                    valArray = Compilatore.IntToFloat(valoreConverted)
                    For i As Integer = 0 To Size - 1
                        ListValue(i) = valArray(i)
                    Next

            End Select

            If shiftAllign = 0 Then
                ListValue.Reverse()
            ElseIf shiftAllign = 2 Then
                ListValue = Compilatore.TrasfSwap(ListValue).ToList
            End If
            Return ListValue


        ElseIf Boolean.Parse(campo.Attribute("contFunction")) Then

            ' Encodes the number the next function will get, one past the functions counted so
            ' far.
            valArray = Compilatore.Trasf(contFunzioni + 1, 0)
            For i As Integer = 0 To Size - 1
                ListValue(i) = valArray(i)
            Next

            If shiftAllign = 0 Then
                ListValue.Reverse()
            ElseIf shiftAllign = 2 Then
                ListValue = Compilatore.TrasfSwap(ListValue).ToList
            End If
            Return ListValue

        ElseIf Boolean.Parse(campo.Attribute("FunctionPointer")) Then

            ' offsetFunz is the VetRAM position where the next function block will be written.
            valArray = Compilatore.Trasf(offsetFunz - 0, 3)
            For i As Integer = 0 To Size - 1
                ListValue(i) = valArray(i)
            Next

            If shiftAllign = 0 Then
                ListValue.Reverse()
            ElseIf shiftAllign = 2 Then
                ListValue = Compilatore.TrasfSwap(ListValue).ToList
            End If

            Return ListValue

        ElseIf Boolean.Parse(campo.Attribute("nextCommand")) Then

            'da calcolare in base all'id del prossimo link comando

            Dim offsetComando As Int16

            ' The last component of a page, or any call that uses the defaults 0/0, points to the
            ' node reached by the first outgoing link of nodes(position). A target that is not in
            ' nodes gives 0. Other components point to a later command record; for example, 5
            ' nodes, position 2 and contComandi 4 give 5 + (4-2-1) = 6.
            If currentComponent = numComponent Then
                Dim componentNext As ShapeNode = CType(CType(nodes(position), ShapeNode).OutgoingLinks(0).Destination, ShapeNode)
                offsetComando = nodes.IndexOf(componentNext)
                If offsetComando = -1 Then
                    offsetComando = 0
                End If
            Else
                offsetComando = nodes.Count + (contComandi - position - 1)
            End If

            valArray = Compilatore.Trasf(offsetComando, 0)
            For i As Integer = 0 To Size - 1
                ListValue(i) = valArray(i)
            Next

            If shiftAllign = 0 Then
                ListValue.Reverse()
            ElseIf shiftAllign = 2 Then
                ListValue = Compilatore.TrasfSwap(ListValue).ToList
            End If
            Return ListValue

        ElseIf Boolean.Parse(campo.Attribute("NumPagine")) Then

            ' Stores the index of the last page; for example, 3 pages give 2.
            valArray = Compilatore.Trasf(listPages.Count - 1, 0)
            For i As Integer = 0 To Size - 1
                ListValue(i) = valArray(i)
            Next

            If shiftAllign = 0 Then
                ListValue.Reverse()
            ElseIf shiftAllign = 2 Then
                ListValue = Compilatore.TrasfSwap(ListValue).ToList
            End If
            Return ListValue

        ElseIf Boolean.Parse(campo.Attribute("ListPuntPagine")) Then

            ' Entries are the command indexes of each page's first component, numbered after the
            ' nodes; for example, 5 nodes and pages of 3 and 2 components give entries 5 and 8.
            Dim numComp As Short = nodes.Count

            Dim listaReturn As New List(Of Byte)

            For index As Integer = 0 To listPages.Count - 1

                valArray = Compilatore.Trasf(numComp, 0)
                Dim pagina As New List(Of Byte)
                For i As Integer = 0 To Size - 1
                    pagina.Add(valArray(i))
                Next

                ' Each entry is reordered on its own, so the page order stays fixed; with no
                ' pages, the Size zero bytes are returned.
                If shiftAllign = 0 Then
                    pagina.Reverse()
                ElseIf shiftAllign = 2 Then
                    pagina = Compilatore.TrasfSwap(pagina).ToList
                End If

                listaReturn.AddRange(pagina)
                ListValue = listaReturn
                numComp += listPages(index).ListComponent.Count
            Next

            Return ListValue

        End If

        Return ListValue

    End Function

    ''' <summary>
    ''' Writes a scheduler's command and function fields in the same way as the node part of
    ''' ElaboraDisplay. It takes the template from the "scheduler" section whose funzione matches
    ''' TipoFunzione and converts fields with calcolaValoriScheduler.
    ''' </summary>
    Private Sub ElaboraScheduler(scheduler As Scheduler)

        devFirmware = getFirmwareCode()
        Dim funzione As String = scheduler.TipoFunzione

        Dim idFunzione As String = scheduler.ID

        Dim datiXml As XElement

        If devFirmware = "" Then
            datiXml = XElement.Load(My.Settings.DirectoryXml & "DefaultDati.xml")
        Else
            datiXml = XElement.Load(My.Settings.DirectoryXml & "DefaultDati-" & devFirmware & ".xml")
        End If


        Dim AzioneCurrent = From item In datiXml.Elements("scheduler").Elements("azione")
                            Where item.Attribute("funzione").Value = funzione
                            Select item


        contComandi += 1
        For Each Campo As XElement In AzioneCurrent.Elements("comando").Elements("campo")
            For Each valoreByte As Object In calcolaValoriScheduler(Campo, scheduler)
                ' Shares offsetram with ElaboraDisplay, so scheduler and node records follow one
                ' another in the order the two methods are called.
                VetRAM(offsetram) = valoreByte
                offsetram += 1
            Next
        Next

        Dim AzioneCurrentFunz As IEnumerable(Of XElement) = AzioneCurrent.Elements("funzione").Elements("campo")

        If Not IsNothing(AzioneCurrentFunz) Then
            'Se esiste allora c'è almeno una funzione di interrupt
            contFunzioni += 1
        End If

        For Each Campo As XElement In AzioneCurrentFunz
            For Each valoreByte As Object In calcolaValoriScheduler(Campo, scheduler)
                VetRAM(offsetFunz) = valoreByte
                offsetFunz += 1
            Next
        Next

    End Sub

#End Region


End Class
