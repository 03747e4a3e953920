Imports System.IO
Imports System.Xml
Imports MindFusion.Diagramming
Imports System.Xml.Serialization
Imports MindFusion.Diagramming.Layout
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports MindFusion.Common
Imports Telerik.WinControls.Data
Imports MindFusion.Diagramming.WinForms

Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form

#Region "VARIABILI GLOBALI"

#End Region

#Region "SWITCH PAGINA CLASSICO"

    ''' <summary>
    ''' Metodo che controlla se tra tutte le pagine aperte,ce ne è qualcuna che non è referenziata attraverso una call block o un goto page block o il
    ''' return di risposta al blocco call se c'è allora mostra un messageBox con l'informazione e ritorna false,altrimenti
    ''' se la pagina è usata solo una volta,il blocco start o l'ifstartusb oppure almeno una call con quello specifico nome allora ritorna true 
    ''' </summary>
    ''' <returns>Booleano che rappresenta quando l'utilizzo delle varie pagine è corretto</returns>
    ''' <remarks>Codice eseguito prima di effettuare la compilazione</remarks>
    Private Function UtilizzoPagineCall() As Boolean

        Dim name_page_call As New List(Of String)
        Dim name_page As New List(Of String)

        Dim is_valid As Boolean = True
        Dim msg As String = ""

        Dim doc As New XmlDocument()
        ' With no resolver, the file's external references are not fetched during Load.
        doc.XmlResolver = Nothing
        doc.Load(My.Settings.DirectoryXml + "Dati.xml")

        Dim root As XmlElement = doc.DocumentElement

        For Each elem As XmlElement In root.ChildNodes

            ' Only nodes whose function is call, ifcall or while count as a reference to a page.
            ' Blocks with any other function are ignored here.
            If (elem.GetAttribute("function") = "call" Or elem.GetAttribute("function") = "ifcall" Or elem.GetAttribute("function") = "while") Then
                For Each ele As XmlElement In elem.ChildNodes

                    'goto page viene memorizzata nella tabella page_call
                    If ele.GetAttribute("name") = "Dest" Or ele.GetAttribute("name") = "DestTrue" Then
                        name_page_call.Add(ele.GetAttribute("value"))
                    End If
                Next
            End If
        Next

        For Each rootpage As DiagramPage In Me.tabbeddiagramview_graph.Document.Pages
            If rootpage.Title <> "main" Then
                name_page.Add(rootpage.Title)
            End If
        Next

        ' Except works as a set difference and drops duplicates. What remains are the page titles,
        ' other than "main", that no call, ifcall or while node names as Dest or DestTrue. Titles
        ' are compared exactly, so case matters.
        Dim [except] = name_page.Select(Function(p) p).Except(name_page_call.Select(Function(p) p))
        'Funziona come l'except di SQL,mette tutti i valori della prima lista che sono diversi da quelli della seconda

        If [except].Count > 0 Then
            For Each s As String In [except]
                ' Resource 821 is a format string; {0} receives the name of the page nobody calls.
                msg += String.Format(GetResource("821") + vbNewLine, s)
            Next
            is_valid = False
        End If

        If is_valid = False Then
            MessageBox.Show(msg, GetResource("820"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The warning is also appended to the compile messages shown in the log.
            Me.messageCompile = Me.messageCompile & msg
        End If

        Return is_valid

    End Function


    ''' <summary>
    ''' Modifica le shape derivanti dal plugin in modo da non permettere il resize,ma la modifica solo attraverso il doppio click e ottieni le informazioni
    ''' con il singolo click
    ''' </summary>
    ''' <param name="nodeList">Lista dei nodi da modificare nella risposta alle azioni dell'utente</param>
    ''' <remarks>Per rendere le shape coerenti,conviene effettuarlo tutte le volte</remarks>
    Private Sub NoResizeShapeFixUp(ByVal nodeList As DiagramNodeCollection)
        For Each node As DiagramNode In nodeList
            ' Only the move handle stays enabled, so blocks can be dragged but not resized.
            node.EnabledHandles = AdjustmentHandles.None
            node.EnabledHandles = AdjustmentHandles.Move
            node.HandlesStyle = HandlesStyle.HatchHandles2
        Next
    End Sub


    ''' <summary>
    ''' Metodo che dato in ingresso la stringa che rappresenta il valore di un nodo "if",viene trasformata in un booleano
    ''' </summary>
    ''' <param name="value">Stringa di input che rappresenta la condizione di un blocco if</param>
    ''' <returns>Booleano che rappresenta il valore che interessa dell'if</returns>
    ''' <remarks>Codice eseguito durante la compilazione</remarks>
    Public Function ValoreCheckBox(ByVal value As String) As Boolean
        Dim result As Boolean = False
        If Boolean.TryParse(value, result) Then
            Return result
        Else
            ' Reached only when TryParse fails. Nothing or an empty string compare equal to
            ' String.Empty in VB, so they give False, as does "0". Any other text gives True: "1"
            ' gives True and "abc" gives True. "true" and "False" are parsed in any case.
            If value = String.Empty Or value = "0" Then
                Return False
            End If
            Return True
        End If
    End Function

#End Region

#Region "GESTIONE BREAKPOINT"

    ''' <summary>
    ''' funzione che conta il numero di nodi break
    ''' </summary>
    ''' <returns></returns>
    Private Function ContaBreakpoint() As Integer
        Dim num As Integer = 0
        Dim doc As New Xml.XmlDocument()
        doc.XmlResolver = Nothing
        doc.Load(My.Settings.DirectoryXml + "Dati.xml")

        Dim nodeDati = doc.SelectNodes("//label[@name='Break']")

        For Each elem As XmlNode In nodeDati
            ' Only the exact value "1" counts as an active breakpoint. The search finds Break
            ' labels at any depth of the file.
            If elem.Attributes("value").Value = "1" Then
                num += 1
            End If
        Next

        Return num
    End Function


#Region "contextMenu funzioni utili"


    ' se voglio copiare, memorizzo nella lista ListaXmlNodePerCopia le ppostazioni del nodo
    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click


        For Each nod As DiagramNode In tabbeddiagramview_graph.Diagram.Nodes
            ' Nodes with id -1, return nodes and comment nodes are deselected before copying. This
            ' keeps them out of both the clipboard and ListaXmlNodePerCopia.
            If nod.Id.ToString() = "-1" Or nod.Tag = "return" Or nod.Id.ToString().Contains("comment") Then
                nod.Selected = False
            End If
        Next


        ' se sono selezionati dei nodi
        If tabbeddiagramview_graph.Diagram.Selection.Nodes.Count <> 0 Then
            ' copio negli appunti
            Me.tabbeddiagramview_graph.CopyToClipboard(False)
            ' svuoto la listaXmlNode
            ListaXmlNodePerCopia.Clear()

            ' scorro tutti quelli selezionati
            For Each node As DiagramNode In tabbeddiagramview_graph.Diagram.Selection.Nodes
                Dim doc As New XmlDocument()
                doc.XmlResolver = Nothing
                ' carico il file
                Dim docDati = My.Settings.DirectoryXml + "Dati.xml"
                doc.Load(docDati)

                ' carico la cella root del file
                Dim nodeDati As XmlElement = doc.SelectSingleNode("descendant::dati")

                ' per ogni cella della pagina corrente,controllo la funzione associata
                Dim nodeDatiInterno As XmlNodeList = doc.SelectNodes("dati/nodo")

                ' Entries are added in selection order, and paste depends on that order.
                For Each elemento As XmlElement In nodeDatiInterno
                    ' se è quello del nodo attivo
                    If elemento.GetAttribute("id") = node.Id Then
                        ' A deep copy keeps the saved settings, with their children, apart from
                        ' the loaded document.
                        Dim nodoDaCopiare As XmlNode = elemento.CloneNode(True)
                        ListaXmlNodePerCopia.Add(nodoDaCopiare)
                    End If
                Next
            Next
        End If
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        ' The pasted blocks land 5 units off the copied position, so they do not cover the
        ' originals.
        If tabbeddiagramview_graph.PasteFromClipboard(5, 5) Then
            Dim i As Integer = 0

            For Each nod As DiagramNode In tabbeddiagramview_graph.Diagram.Selection.Nodes
                ' Each pasted node gets a fresh id from cont, so its settings do not collide with
                ' those of the node it was copied from.
                cont = cont + 1
                nod.Id = cont

                Dim doc As New XmlDocument()
                doc.XmlResolver = Nothing
                ' carico il file
                Dim docDati = My.Settings.DirectoryXml + "Dati.xml"
                doc.Load(docDati)
                ' carico la cella root del file
                Dim nodeDati As XmlNode = doc.SelectSingleNode("descendant::dati")

                ' per ogni cella della pagina corrente,controllo la funzione associata
                Dim nodeDatiInterno As XmlNodeList = doc.SelectNodes("dati/nodo")

                ' Any existing entry that already carries the new id is removed first. This leaves
                ' exactly one entry per id after the append below.
                For Each elemento As XmlElement In nodeDatiInterno
                    ' se è quello del nodo attivo
                    If elemento.GetAttribute("id") = nod.Id Then
                        nodeDati.RemoveChild(elemento)
                    End If
                Next

                ' qui mi ricarico il singolo nodo che devo copiare come XmlElement,nodoDaCopiare  
                Dim nodoDaCopiare As XmlElement
                ' The i-th pasted node gets the i-th saved entry, so both lists must keep the same
                ' order. ListaXmlNodePerCopia must hold at least as many entries as there are
                ' pasted nodes, or Item(i) throws.
                nodoDaCopiare = doc.ImportNode(Me.ListaXmlNodePerCopia.Item(i), True)
                nodoDaCopiare.SetAttribute("id", nod.Id)
                ' lo appendo
                nodeDati.AppendChild(nodoDaCopiare)

                i = i + 1

                ' The file is saved once per pasted node. The next pass reloads it and sees the
                ' earlier changes.
                doc.Save(docDati)
            Next

            ' Comment nodes were left out of the copy, so they are rebuilt for the whole diagram
            ' after the paste.
            AggiungiNodiCommento(Me.tabbeddiagramview_graph.Diagram, Nothing)
        End If
    End Sub


    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        If Me.tabbeddiagramview_graph.Diagram.Selection IsNot Nothing Then
            While Me.tabbeddiagramview_graph.Diagram.Selection.Nodes.Count > 0
                Dim posizioneNodoDaeliminare As Integer = 0
                ' Finds the first selected node that is not protected (id -1, return or comment).
                ' Protected nodes stay selected and are skipped.
                For Each node As DiagramNode In Me.tabbeddiagramview_graph.Diagram.Selection.Nodes
                    If Not (node.Id.ToString() = "-1" Or node.Tag = "return" Or node.Id.ToString().Contains("comment")) Then
                        Exit For
                    End If

                    If posizioneNodoDaeliminare <> (Me.tabbeddiagramview_graph.Diagram.Selection.Nodes.Count - 1) Then
                        posizioneNodoDaeliminare = posizioneNodoDaeliminare + 1
                    Else
                        ' Reached when only protected nodes remain selected. The sub ends here, so
                        ' the link loop below does not run in that case.
                        Exit Sub
                    End If
                Next

                Dim idNodoDaEliminare As String = DirectCast(Me.tabbeddiagramview_graph.Diagram.Selection.Nodes(posizioneNodoDaeliminare), DiagramNode).Id.ToString()

                If Me.tabbeddiagramview_graph.Diagram.ActiveItem Is Nothing OrElse Me.tabbeddiagramview_graph.Diagram.ActiveItem.Id IsNot Nothing Then
                    Dim doc As New XmlDocument()
                    doc.XmlResolver = Nothing
                    Dim docDati = My.Settings.DirectoryXml + "Dati.xml"
                    doc.Load(docDati)
                    ' carico la cella root del file
                    Dim nodeDati As XmlElement = doc.SelectSingleNode("descendant::dati")

                    ' per ogni cella della pagina corrente,controllo la funzione associata
                    Dim nodeDatiInterno As XmlNodeList = doc.SelectNodes("dati/nodo")

                    For Each elemento As XmlElement In nodeDatiInterno
                        If elemento.GetAttribute("id") = idNodoDaEliminare Then
                            nodeDati.RemoveChild(elemento)
                        End If
                    Next
                    doc.Save(docDati)
                End If
                ' Removing the node from the diagram also drops it from the selection, which is
                ' what lets the While loop advance.
                Me.tabbeddiagramview_graph.Diagram.Nodes.Remove(DirectCast(Me.tabbeddiagramview_graph.Diagram.Selection.Nodes(posizioneNodoDaeliminare), DiagramNode))
            End While

            While Me.tabbeddiagramview_graph.Diagram.Selection.Links.Count > 0
                ' Index 0 is taken each time because every removal shortens the selection.
                Me.tabbeddiagramview_graph.Diagram.Links.Remove(DirectCast(Me.tabbeddiagramview_graph.Diagram.Selection.Links(0), DiagramLink))
            End While
        End If

    End Sub

#End Region


#End Region

#Region "REGISTER VIEW"

    ''' <summary>
    ''' Shows in red the registers whose value changed at the last reading (column 4, IsChangedRegister).
    ''' </summary>
    Private Sub datagridview_register_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles datagridview_register.CellFormatting
        Dim row As DataGridViewRow = datagridview_register.Rows(e.RowIndex)
        If row.Cells(4).Value = True Then
            row.DefaultCellStyle.ForeColor = Color.Red
        Else
            row.DefaultCellStyle.ForeColor = Color.Black
        End If
    End Sub


    ''' <summary>
    ''' bottone di aggiornamento della register view
    ''' </summary>
    Private Sub RefreshButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RefreshButton.Click
        If Not isConnected Then
            MessageBox.Show(GetResource("810"))
            Exit Sub
        Else
            ' The wait cursor is shown while UpdateRegisterView runs and is reset when it returns
            ' normally.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            UpdateRegisterView()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

#End Region

#Region "WATCH"


    ''' <summary>
    ''' bottone che crea nuova finestra di watch e poichè verrà visualizzata questa finestra non modale di dialogo,sarà possibile modificare elementi del watch
    ''' altrimenti se cliccato una seconda volta ti ritorna la finestra
    ''' </summary>
    Private Sub WatchButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WatchButton.Click

        If Not isConnected Then
            MessageBox.Show(GetResource("810"))
            Exit Sub
        End If


        'qui mi carico reglistWatch affinchè possa riprendere le variabili watch
        Dim xRoot2 As New XmlRootAttribute()
        ' The root name must match the one stored in Watch.xml, or Deserialize throws. The file is
        ' reloaded on every click, even when the window is already open.
        xRoot2.ElementName = "ArrayOfRegisterLineWatch"
        Dim reader2 As New XmlSerializer(GetType(List(Of RegisterLine)), xRoot2)
        Dim stream2 As New StreamReader(My.Settings.DirectoryXml + "Watch.xml")
        Try
            Me.reglistWatch = DirectCast(reader2.Deserialize(stream2), List(Of RegisterLine))
        Finally
            stream2.Close()
        End Try


        'modifica o non permetto l'apertura di diverse finestre di watch
        If Me.OwnedForms.Contains(frmWatch) Then
            'la forma è già stata creata e mostrata, la portiamo quindi in primo piano
            frmWatch.BringToFront()
        Else
            'se non sono già comparse non esiste la finestra allora devo crearla...
            frmWatch = New frmWatch(lineslist, reglistWatch)
            frmWatch.Show(Me)
        End If
    End Sub

#End Region

#Region "LOG"


    ''' <summary>
    ''' bottone che crea comparsa il pannello che mostra il log dell'applicazione
    ''' </summary>
    Private Sub LogButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LogButton.Click
        If LogPanel.IsExpanded Then
            LogPanel.Collapse()
        Else
            LogPanel.Expand()
        End If
    End Sub

    ''' <summary>
    ''' bottone che apre la pagina web del dispositivo in cui caricare il cruscotto
    ''' </summary>
    Private Sub web_page_btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles web_page_btn.Click
        Try
            ' The device address is opened in the default browser. Any failure, such as no device
            ' recorded, shows the error message instead.
            Process.Start("http://" + ultimoDeviceCollegato.Ip)
        Catch ex As Exception
            MsgBox(GetResource("825"), MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

End Class
