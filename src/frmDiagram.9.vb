' Builds the byte list for one field of a diagram node, taking its length and byte order from the
' field element's attributes. A non-empty Value attribute is used first, then a non-empty Source
' expression over the node's labels in Dati.xml, then the IndiceTabella, PuntatoreTabIn, NumPunti,
' PuntatoreTabOut, TabIn and TabOut flags in that order. The table cases find the table named by
' the node's Function label in table.ListTables. They use that table's position, its NPorte count
' or its Input/Output values. Scalar results from Compilatore.Trasf overwrite a zero-filled list
' of the declared length, while table values are appended after it.
Imports Miralor.TableClassClass
Imports MindFusion.Diagramming
Imports System.Xml
Imports Telerik.WinControls.UI
Imports MindFusion.Diagramming.WinForms
Imports System.Windows.Forms


Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form

#Region " Metodi "
#Region " Calcola Funzione "
    ''' <summary>
    ''' The function's own name also serves as the running total in the Source branch, so a partial
    ''' result is kept there between label iterations.
    ''' </summary>
    Private Function calcolaValoriLinearizzazione(ByVal campo As XElement, ByVal tipoAzione As String, ByVal idNodo As String, position As Integer)
        ' Byte gives how many bytes a scalar result keeps, and it is also the size of the zero
        ' prefix in the table branches.
        Dim lunghezza As Integer = Short.Parse(campo.Attribute("Byte"))
        ' The shifted value selects the byte order: 0 reverses the list, 2 passes it through
        ' Compilatore.TrasfSwap, and any other value keeps the order that Trasf returned.
        Dim formato As Integer = Short.Parse(campo.Attribute("shifted"))
        ' The list is pre-filled with zeros so the scalar branches can assign by index instead of
        ' adding.
        Dim inputBytes As New List(Of Byte)()
        For i As Integer = 0 To lunghezza - 1 Step 1
            inputBytes.Add(0)
        Next
        ' -1 is the type passed to Trasf unless a Source label sets one. The Source loop resets it
        ' to -1 after each _type word and each _value word.
        Dim typeCella As Integer = -1
        Dim arrayInputBytes(3) As Byte
        ' The Value attribute must exist, since .Value is read before any test. An empty string
        ' falls through to the Source check.
        If campo.Attribute("Value").Value.Length > 0 Then
            arrayInputBytes = Compilatore.Trasf(CDbl(campo.Attribute("Value").Value), typeCella)
            ' Only the first lunghezza bytes of the Trasf result are copied, so that array must
            ' have at least that many elements.
            For i As Integer = 0 To lunghezza - 1 Step 1
                inputBytes(i) = arrayInputBytes(i)
            Next
            If formato = 0 Then
                ' little indian
                inputBytes.Reverse()
            ElseIf formato = 2 Then
                ' big indian
                inputBytes = Compilatore.TrasfSwap(inputBytes).ToList()
            End If
        ElseIf campo.Attribute("Source").Value.Length > 0 Then
            Dim source As String = campo.Attribute("Source")
            ' Dati.xml is read again from disk on every call that reaches this or a later branch.
            Dim documentXML As XElement = XElement.Load(My.Settings.DirectoryXml + "Dati.xml")
            ' creazione LQ
            Dim cont As Short = 0
            ' Each word separated by "+" names a label of the node. A _type suffix combines the
            ' label's type instead of its value, and a _value suffix resets the type after the
            ' value is used.
            Dim words = Split(source, "+")
            For Each word In words
                Dim _type As Boolean = word.Contains("_type")
                Dim _value As Boolean = word.Contains("_value")
                Dim wordFormat As String = word.Replace("_type", "")
                wordFormat = wordFormat.Replace("_value", "")
                ' elementi
                Dim nodo = From dati In documentXML.Elements("nodo") Where dati.Attribute("id").Value = idNodo Select dati
                Dim legameElementi = From dati In nodo.Elements("label") Where dati.Attribute("name").Value = wordFormat Select dati
                For Each elemento In legameElementi
                    ' A label without a type attribute leaves typeCella unchanged from the
                    ' previous word.
                    If Not IsNothing(elemento.Attribute("type")) Then
                        typeCella = elemento.Attribute("type").Value
                    End If
                    If _type Then
                        If cont = 0 Then
                            calcolaValoriLinearizzazione = typeCella
                        Else
                            ' Types are packed in base 16, with earlier words shifted up. For
                            ' example, "A_type+B_type" with types 3 and 5 gives 3, then 5 + 3*16 =
                            ' 53.
                            calcolaValoriLinearizzazione = typeCella + (calcolaValoriLinearizzazione * 16)
                        End If
                        typeCella = -1
                    Else
                        If cont = 0 Then
                            calcolaValoriLinearizzazione = CDbl(elemento.Attribute("value").Value)
                        Else
                            ' Values after the first are multiplied by 16 and added, not shifted.
                            ' For example, "A+B" with values 2 and 7 gives 2 + 7*16 = 114.
                            calcolaValoriLinearizzazione += CDbl(elemento.Attribute("value").Value) * 16
                        End If
                        ' A plain word without a suffix keeps the label's type, so the final Trasf
                        ' call encodes the total with that type.
                        If _value Then
                            typeCella = -1
                        End If
                    End If
                Next
                ' cont counts words, not labels, so a repeated label name within one word still
                ' follows the first-word rule.
                cont += 1
            Next
            ' The accumulated total is converted with whatever typeCella was left by the last
            ' word.
            arrayInputBytes = Compilatore.Trasf(CDbl(calcolaValoriLinearizzazione), typeCella)
            ' dimensionamento 
            For i As Short = 0 To lunghezza - 1 Step 1
                inputBytes(i) = arrayInputBytes(i)
            Next
            If formato = 0 Then
                ' little indian
                inputBytes.Reverse()
            ElseIf formato = 2 Then
                ' big indian
                inputBytes = Compilatore.TrasfSwap(inputBytes).ToList()
            End If
        ElseIf Boolean.Parse(campo.Attribute("IndiceTabella")) Then ' valore che identifica una tabella
            ' In this and the following table branches, the Source attribute is read and stripped,
            ' but only the Function label drives the lookup.
            Dim source As String = campo.Attribute("Source")
            Dim documentXML As XElement = XElement.Load(My.Settings.DirectoryXml + "Dati.xml")
            Dim cont As Short = 0
            Dim wordFormat As String = source.Replace("_type", "")
            wordFormat = wordFormat.Replace("_value", "")
            ' elementi
            Dim nodo = From dati In documentXML.Elements("nodo") Where dati.Attribute("id").Value = idNodo Select dati
            Dim legameElementi = From dati In nodo.Elements("label") Where dati.Attribute("name").Value = "Function" Select dati
            Dim indice As String
            ' If several Function labels exist, the last one wins. A dot in its value is turned
            ' into a comma before it is compared with table names.
            For Each elemento In legameElementi
                indice = Replace(elemento.Attribute("value").Value, ".", ",")
            Next
            Dim nTabella As Integer
            ' nTabella is the zero-based position of the last table whose Name equals indice. When
            ' no table matches, it remains 0.
            For Each Tabella In table.ListTables
                If Tabella.Name = indice Then
                    nTabella = cont
                End If
                cont += 1
            Next
            arrayInputBytes = Compilatore.Trasf(nTabella, typeCella)
            ' dimensionamento 
            For i As Short = 0 To lunghezza - 1 Step 1
                inputBytes(i) = arrayInputBytes(i)
            Next
            If formato = 0 Then
                ' little indian
                inputBytes.Reverse()
            ElseIf formato = 2 Then
                ' big indian
                inputBytes = Compilatore.TrasfSwap(inputBytes).ToList()
            End If
        ElseIf Boolean.Parse(campo.Attribute("PuntatoreTabIn")) Then
            ' The value is offsetFunz plus 528. For example, with offsetFunz = 100, the encoded
            ' value is 512 + 100 + 16 = 628.
            arrayInputBytes = Compilatore.Trasf((512 + offsetFunz) + 16, typeCella)
            For i As Integer = 0 To lunghezza - 1 Step 1
                inputBytes(i) = arrayInputBytes(i)
            Next
            If formato = 0 Then
                ' little indian
                inputBytes.Reverse()
            ElseIf formato = 2 Then
                ' big indian
                inputBytes = Compilatore.TrasfSwap(inputBytes).ToList()
            End If
        ElseIf Boolean.Parse(campo.Attribute("NumPunti")) Then
            Dim source As String = campo.Attribute("Source")
            Dim documentXML As XElement = XElement.Load(My.Settings.DirectoryXml + "Dati.xml")
            Dim cont As Short = 0
            Dim wordFormat As String = source.Replace("_type", "")
            wordFormat = wordFormat.Replace("_value", "")
            ' elementi
            Dim nodo = From dati In documentXML.Elements("nodo") Where dati.Attribute("id").Value = idNodo Select dati
            Dim legameElementi = From dati In nodo.Elements("label") Where dati.Attribute("name").Value = "Function" Select dati
            Dim indice As String
            For Each elemento In legameElementi
                indice = Replace(elemento.Attribute("value").Value, ".", ",")
            Next
            ' nPorte stays 0 when no table name matches the Function label.
            Dim nPorte As Integer
            For Each Tabella In table.ListTables
                If Tabella.Name = indice Then
                    nPorte = Tabella.NPorte
                End If
            Next
            arrayInputBytes = Compilatore.Trasf(nPorte, typeCella)
            ' dimensionamento 
            For i As Short = 0 To lunghezza - 1 Step 1
                inputBytes(i) = arrayInputBytes(i)
            Next
            If formato = 0 Then
                ' little indian
                inputBytes.Reverse()
            ElseIf formato = 2 Then
                ' big indian
                inputBytes = Compilatore.TrasfSwap(inputBytes).ToList()
            End If
        ElseIf Boolean.Parse(campo.Attribute("PuntatoreTabOut")) Then
            Dim source As String = campo.Attribute("Source")
            Dim documentXML As XElement = XElement.Load(My.Settings.DirectoryXml + "Dati.xml")
            Dim cont As Short = 0
            Dim wordFormat As String = source.Replace("_type", "")
            wordFormat = wordFormat.Replace("_value", "")
            ' elementi
            Dim nodo = From dati In documentXML.Elements("nodo") Where dati.Attribute("id").Value = idNodo Select dati
            Dim legameElementi = From dati In nodo.Elements("label") Where dati.Attribute("name").Value = "Function" Select dati
            Dim indice As String
            For Each elemento In legameElementi
                indice = Replace(elemento.Attribute("value").Value, ".", ",")
            Next
            Dim nPorte As Integer
            For Each Tabella In table.ListTables
                If Tabella.Name = indice Then
                    nPorte = Tabella.NPorte
                End If
            Next
            ' Four is added per port of the matched table. For example, offsetFunz = 100 with 3
            ' ports gives 512 + 100 + 8 + 12 = 632.
            arrayInputBytes = Compilatore.Trasf((512 + offsetFunz) + 8 + (nPorte * 4), typeCella)
            ' dimensionamento 
            For i As Short = 0 To lunghezza - 1 Step 1
                inputBytes(i) = arrayInputBytes(i)
            Next
            If formato = 0 Then
                ' little indian
                inputBytes.Reverse()
            ElseIf formato = 2 Then
                ' big indian
                inputBytes = Compilatore.TrasfSwap(inputBytes).ToList()
            End If
        ElseIf Boolean.Parse(campo.Attribute("TabIn")) Then
            Dim source As String = campo.Attribute("Source")
            Dim documentXML As XElement = XElement.Load(My.Settings.DirectoryXml + "Dati.xml")
            Dim wordFormat As String = source.Replace("_type", "")
            wordFormat = wordFormat.Replace("_value", "")
            ' elementi
            Dim nodo = From dati In documentXML.Elements("nodo") Where dati.Attribute("id").Value = idNodo Select dati
            Dim legameElementi = From dati In nodo.Elements("label") Where dati.Attribute("name").Value = "Function" Select dati
            Dim indice As String
            For Each elemento In legameElementi
                indice = Replace(elemento.Attribute("value").Value, ".", ",")
            Next
            ' If no table matches, the list stays empty, and only the zero prefix of length
            ' lunghezza is returned.
            Dim arrayValori As New List(Of Double)
            For Each Tabella In table.ListTables
                If Tabella.Name = indice Then
                    arrayValori = Tabella.Input
                End If
            Next
            ' Each input value is encoded with type 5 and appended after the zero prefix. The
            ' result therefore grows by the size of every encoded value, and no lunghezza limit
            ' applies.
            For Each valore In arrayValori
                arrayInputBytes = Compilatore.Trasf(valore, 5)
                ' Only format 0 changes the byte order here, and it reverses each value's bytes
                ' separately rather than the whole list.
                If formato = 0 Then
                    ' little indian
                    Array.Reverse(arrayInputBytes)
                ElseIf formato = 2 Then
                    ' big indian
                End If
                ' Each byte is widened to Double by the loop variable and narrowed back to Byte
                ' when it is added.
                For Each bytes As Double In arrayInputBytes
                    inputBytes.Add(bytes)
                Next
            Next
        ElseIf Boolean.Parse(campo.Attribute("TabOut")) Then
            Dim source As String = campo.Attribute("Source")
            Dim documentXML As XElement = XElement.Load(My.Settings.DirectoryXml + "Dati.xml")
            Dim wordFormat As String = source.Replace("_type", "")
            wordFormat = wordFormat.Replace("_value", "")
            ' elementi
            Dim nodo = From dati In documentXML.Elements("nodo") Where dati.Attribute("id").Value = idNodo Select dati
            Dim legameElementi = From dati In nodo.Elements("label") Where dati.Attribute("name").Value = "Function" Select dati
            Dim indice As String
            For Each elemento In legameElementi
                indice = Replace(elemento.Attribute("value").Value, ".", ",")
            Next
            Dim arrayValori As New List(Of Double)
            For Each Tabella In table.ListTables
                If Tabella.Name = indice Then
                    arrayValori = Tabella.Output
                End If
            Next
            For Each valore In arrayValori
                ' Output values are appended in the order Trasf returns them, because this branch
                ' does not test shifted.
                arrayInputBytes = Compilatore.Trasf(valore, 5)
                For Each bytes As Double In arrayInputBytes
                    inputBytes.Add(bytes)
                Next
            Next
        End If
        ' If none of the tested branches is taken, the list holds only lunghezza zeros.
        Return inputBytes
    End Function

#End Region
#End Region

End Class
