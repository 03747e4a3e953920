Imports System.IO
Imports System.Xml
Imports MindFusion.Common.WinForms
Imports MindFusion.Common
Imports MindFusion.Diagramming.WinForms
Imports MindFusion.Diagramming

Imports Telerik.WinControls.UI.Localization
Imports Telerik.WinControls.UI


Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the bytes for one field. The length comes from the "Byte" attribute, and the value
    ''' comes from the literal "Value", from the scheduler property named in "Source", or from the
    ''' contFunction or FunctionPointer flags. If none of these apply, the result is all zeros.
    ''' </summary>
    Private Function calcolaValoriScheduler(ByVal campo As XElement, scheduler As Scheduler) As Object

        '' lunghezza in Byte del campo
        Dim stlungo As Integer = Int16.Parse(campo.Attribute("Byte"))

        ''valore di spostament0
        Dim stshift = Int16.Parse(campo.Attribute("shifted"))
        '' lista dei Byte  da inserire
        Dim vetPuntamento As New List(Of Byte)

        '' inizializzo la lista  con i valori di defoult
        For itar As Integer = 0 To stlungo - 1
            ' Prefilling with zeros lets the cases below write by index, and any positions left
            ' unwritten become padding.
            vetPuntamento.Add(0)
        Next

        Dim decimale As Integer = -1
        Dim vetSup As Byte() = New Byte(3) {}
        Dim vetSource() As Byte

        '' assegno il puntamento
        If campo.Attribute("Value").Value.Length > 0 Then
            Dim valore As String = campo.Attribute("Value").Value

            '' controllo il tipo del dato
            Dim tipoDato As String = campo.Attribute("type").Value
            Select Case tipoDato

                Case "cont"
                    ' The literal is offset by the number of scheduler variables. For example,
                    ' Value "3" with 5 variables encodes 8.
                    valore = CStr(CDbl(valore) + scheduler.ListVariabili.Count)
                    vetSource = Compilatore.Trasf(CDbl(valore), decimale)
                    For ita As Integer = 0 To stlungo - 1
                        ' Only the first stlungo bytes of vetSource are copied, so vetSource must
                        ' hold at least that many.
                        vetPuntamento(ita) = vetSource(ita)
                    Next
                Case "num"

                    vetSource = Compilatore.Trasf(CDbl(valore), decimale)
                    For ita As Integer = 0 To stlungo - 1
                        vetPuntamento(ita) = vetSource(ita)
                    Next
                Case "text"
                    Dim itaM As Integer = 0
                    Dim carat As Char
                    For Each carat In valore.ToString()
                        ' Text longer than stlungo throws ArgumentOutOfRangeException, and shorter
                        ' text keeps its trailing zero padding.
                        vetPuntamento(itaM) = CByte(Tabella_caratteri.leggi_tabella_valori_byte(CStr(carat)))
                        itaM = itaM + 1
                    Next

                Case "date"
                    ' The year is stored as an offset from 2000. For example, 2024-03-15 becomes
                    ' 24, 3, 15. Years before 2000 or after 2255 overflow CByte.
                    vetPuntamento(0) = CByte(CDate(valore).Year - 2000)
                    vetPuntamento(1) = CByte(CDate(valore).Month)
                    vetPuntamento(2) = CByte(CDate(valore).Day)

                Case "time"
                    vetPuntamento(0) = CByte(CDate(valore).Hour)
                    vetPuntamento(1) = CByte(CDate(valore).Minute)
                    vetPuntamento(2) = CByte(CDate(valore).Second)

                Case "set"
                    '' recupero il setby
                    Dim variabile As String = campo.Attribute("setby")

                    ' The "setby" property gives the byte position to write. The value is capped
                    ' at 255 so it fits in one byte.
                    Dim indice = CallByName(scheduler, variabile, CallType.Get)
                    valore = IIf(CDbl(valore) > 255, 255, valore)
                    vetPuntamento(indice) = CByte(valore)

            End Select

            ''' der lo shift
            If stshift = 0 Then
                ' Byte order is fixed only after filling: shifted 0 reverses the whole list, 2
                ' swaps via TrasfSwap, and any other value keeps the order as filled.
                vetPuntamento.Reverse()
            ElseIf stshift = 2 Then
                vetPuntamento = Compilatore.TrasfSwap(vetPuntamento).ToList()
            End If

        ElseIf (campo.Attribute("Source").Value.Length > 0) Then
            Dim variabile As String = campo.Attribute("Source")

            '' recupero l'indice del velore della variabile scheduler
            Dim indice = CallByName(scheduler, variabile, CallType.Get)
            Dim esponenziale As Boolean = Boolean.Parse(campo.Attribute("esponenziale"))

            'se esponenziale si deve fare la potenza di due
            If esponenziale Then
                ' The index becomes a power of two, for example 3 gives 8. The result is a Double
                ' from here on.
                indice = 2 ^ indice
            End If

            Dim tipoDato As String = campo.Attribute("type").Value
            Select Case tipoDato

                Case "num"
                    vetSource = Compilatore.Trasf(indice, decimale)
                    For ita As Integer = 0 To stlungo - 1
                        vetPuntamento(ita) = vetSource(ita)
                    Next
                Case "list"
                    ' List bytes are appended after the stlungo zero placeholders rather than
                    ' written over them. Only the first byte of each item is kept.
                    For Each item In indice
                        vetSource = Compilatore.Trasf(item, decimale)
                        vetPuntamento.Add(vetSource(0))
                    Next
                Case "text"
                    Dim itaM As Integer = 0
                    Dim carat As Char
                    For Each carat In indice.ToString()
                        vetPuntamento(itaM) = CByte(Tabella_caratteri.leggi_tabella_valori_byte(CStr(carat)))
                        itaM = itaM + 1
                    Next

                Case "date"
                    vetPuntamento(0) = CByte(CDate(indice).Year - 2000)
                    vetPuntamento(1) = CByte(CDate(indice).Month)
                    vetPuntamento(2) = CByte(CDate(indice).Day)

                Case "time"
                    vetPuntamento(0) = CByte(CDate(indice).Hour)
                    vetPuntamento(1) = CByte(CDate(indice).Minute)
                    vetPuntamento(2) = CByte(CDate(indice).Second)

                Case "set"
                    '' recupero il setby
                    Dim variabile1 As String = campo.Attribute("setby")

                    Dim indice1 = CallByName(scheduler, variabile1, CallType.Get)
                    indice = IIf(indice > 255, 255, indice)
                    vetPuntamento(indice1) = CByte(indice)

            End Select

            ''' der lo shift
            If stshift = 0 Then
                vetPuntamento.Reverse()
            ElseIf stshift = 2 Then
                vetPuntamento = Compilatore.TrasfSwap(vetPuntamento).ToList()
            End If

        Else
            If Boolean.Parse(campo.Attribute("contFunction")) Then
                ' The scheduler ID is stored minus one.
                Dim vetSouce1 = Compilatore.Trasf(scheduler.ID - 1, 0)
                For ita As Integer = 0 To stlungo - 1
                    vetPuntamento(ita) = vetSouce1(ita)
                Next
                ''' der lo shift
                If stshift = 0 Then
                    vetPuntamento.Reverse()
                ElseIf stshift = 2 Then
                    vetPuntamento = Compilatore.TrasfSwap(vetPuntamento).ToList()
                End If
            ElseIf Boolean.Parse(campo.Attribute("FunctionPointer")) Then
                ' This uses offsetFunz as it stands at the time of the call, so it depends on how
                ' many function bytes were written before.
                Dim vetSouce1 = Compilatore.Trasf(offsetFunz - 0, 3)
                For ita As Integer = 0 To stlungo - 1
                    vetPuntamento(ita) = vetSouce1(ita)
                Next
                ''' der lo shift
                If stshift = 0 Then
                    vetPuntamento.Reverse()
                ElseIf stshift = 2 Then
                    vetPuntamento = Compilatore.TrasfSwap(vetPuntamento).ToList()
                End If

            End If
        End If

        Return vetPuntamento

    End Function

    Private Sub ElaboraLinearizzazione(ByVal result As ShapeNode, position As Integer)
        ' The firmware code picks the XML file, which is reloaded from disk on every call.
        devFirmware = getFirmwareCode()

        Dim filepath As String
        Dim fp = CStr(result.Tag)

        Dim id As String = result.Id
        If devFirmware = "" Then
            ' An empty firmware code falls back to the generic file.
            filepath = My.Settings.DirectoryXml & "DefaultDati.xml"
        Else
            filepath = My.Settings.DirectoryXml & "DefaultDati-" & devFirmware & ".xml"
        End If

        Dim dati = XElement.Load(filepath)  ''--  qui carico il contento del file dati

        ''' seleziono inizialmente solo le azioni sche
        Dim documento = From azioni In dati.Elements("azioni").Elements("azione")
                        Where CStr(azioni.Attribute("fp")) = fp

        ''' seleziono inzialmente solo tut i comandi 
        Dim nodiComando = From comandi In documento
                          Select comandi

        ' lettura dei comandi e dei campi dei comandi
        Dim nodiCampo = nodiComando.Elements("comando").Elements("campo")
        Dim lResult As Object

        '' Qui inizia ad analizzare tutti i campi dopodiche effettua il puntamento all'interno
        '' delle fuzioni si sposta nell'area save_number e carica tutti id numeri
        '' invia all'area funzioni il comando scheduler e il puntatore iniziale che serve
        '' per trovare il primo numero di sette
        contComandi += 1
        ' Each command field is written at offsetram, and offsetram is advanced so later actions
        ' follow on directly.
        For Each campo In nodiCampo

            '' qui inserisco tutti i valori dei campi in lettura e li inserisco nella
            '' variabile lresult che rapresenta il linguaggio 9k e contine tutto il 
            '' codice tradotto in esadecimale.

            lResult = calcolaValori(campo, fp, id, position)


            '' qui inserisco tutti i codici nella tipologia read riversando tutto il 
            '' valore contenuto in lResultal alla variabile VetRam

            For Each ele In lResult
                ' CByte throws on values outside 0-255. There is no check that VetRAM is large
                ' enough.
                VetRAM(offsetram) = CByte(ele)
                offsetram = offsetram + 1
            Next
        Next


        '' carico tutte le funzioni 
        Dim nodiComFunzioni = nodiComando.Elements("funzione").Elements("campo")

        ''conto in numero delle funzioni
        If Not IsNothing(nodiComFunzioni) Then
            contFunzioni += 1
        End If

        ' Keeps the start of this action's function block so its length can be measured
        ' afterwards.
        Dim offsetpartifunzioni As Integer

        '' Qui la variabile offsetpartifunzioni imposta all'inizio l'area delle funzioni compresa l'offset 
        offsetpartifunzioni = offsetFunz
        '' qui per la prima volta vado a scandagliare tutti i campi funzioni funtoriali che ci sono per tutte le azioni
        For Each campo In nodiComFunzioni

            Dim lResultfunzioni = calcolaValoriLinearizzazione(campo, fp, id, position)

            For Each ele In lResultfunzioni
                VetRAM(offsetFunz) = CByte(ele)
                offsetFunz = offsetFunz + 1
            Next

        Next

        '' qui vado a ricalcolarmi la lunghezza delle funzioni e la infilo nell'apposito campo
        '' del signal

        Dim lunghezzaFunz As Integer
        Dim vetLFUn As Byte()

        '' calcolo la lunghezza del blocco esspressa in byte

        lunghezzaFunz = offsetFunz - offsetpartifunzioni

        ''inserisco la lunghezza delle funzioni
        vetLFUn = Compilatore.Trasf(lunghezzaFunz, -1)

        '' calcolo il puntatore all'interno del singnal per la lunghezza delle funzioni
        '' il puntamento è fisso e pari
        '' 5 è il numero dei byte che occorre togliere per arrivare alla posizione 
        '' ove inserire il puntatore alla lunghezza delle funzioni.

        Dim puntalb As Integer = offsetram - 5
        ' Only the first two bytes of the encoded length are stored.
        VetRAM(puntalb) = vetLFUn(0)
        VetRAM(puntalb + 1) = vetLFUn(1)


    End Sub



End Class
