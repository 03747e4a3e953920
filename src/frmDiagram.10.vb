' Validates the diagram, flattens its pages into one node list and fills the VetRAM header,
' returning False at the first failed check with the message text appended to messageCompile. Each
' page is first checked as a MindFusion graph: it must form a single connected component, and
' every block must have the link counts its tag requires. The page titled main is then moved to
' the front, and every page's nodes are appended to Me.nodes, with functionList recording where
' each page starts. offsetFunz is sized from the node, scheduler and display-component counts
' before each node and scheduler goes to its Elabora routine, and the header count is rewritten
' from contComandi at the end.
Imports MindFusion.Diagramming

Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form


    ' *** procedura di compilazione 
    Private Function CompileForDownload(ByVal myDiagram As MindFusion.Diagramming.DiagramDocument) As Boolean
        Dim actualPage As MindFusion.Diagramming.DiagramPage
        Dim listanodi As DiagramNodeCollection
        Dim listaPaginea As ObservableCollection(Of DiagramPage)
        '----------- Blocco verifica validita' -----------
        Me.messageCompile = ""
        ' Dobbiamo cercare tutti i livelli per poter effettuare una copia dei nodi stessi
        If Not VerificaCall() Then Return False
        If Not UtilizzoPagineCall() Then Return False


        If Not VerificaCoerenzaBlocchiFirmware() Then

            Return False
        End If
        ' Validation works on the passed document and edits its pages in place, while the
        ' flattening below reads tabbeddiagramview_graph.Document.
        For Each dpage As MindFusion.Diagramming.Diagram In myDiagram.Pages
            RimuoviNodiCommento(dpage)
            Dim myGraph As New MindFusion.Graphs.Graph
            Dim dictionarydiagramnodevertex As New Dictionary(Of DiagramNode, MindFusion.Graphs.Vertex)
            Dim dictionarydiagramlinkedge As New Dictionary(Of DiagramLink, MindFusion.Graphs.Edge)
            ' AutoDeleteItems is turned off on the subordinate group of every block except the Id
            ' -1 ones before any node is removed, because that flag governs whether a group's
            ' attached items are deleted along with its master node.
            For Each dblocco In dpage.Nodes
                If dblocco.Id.ToString <> "-1" Then
                    dblocco.SubordinateGroup.AutoDeleteItems = False
                End If
            Next


            ' Untagged blocks are removed from the page itself, not from a copy. Id -1 nodes
            ' (START and END) are kept even though they carry no tag.
            Dim listaDeleteShape As List(Of ShapeNode) = (From nodo As DiagramNode In dpage.Nodes
                        Where nodo.Tag = Nothing And nodo.Id.ToString <> "-1").Select(
                        Function(nodo)
                            Return CType(nodo, ShapeNode)
                        End Function).ToList()

            Dim shape As ShapeNode
            For Each shape In listaDeleteShape
                dpage.Nodes.Remove(shape)
            Next

            '-------------- Compilazione ------------------

            ' Generazione dei Vertici del Diagramma
            For Each dblocco As DiagramNode In dpage.Nodes
                ' One vertex per remaining node, so each link below can find both of its ends
                ' through the dictionary.
                dictionarydiagramnodevertex.Add(dblocco, myGraph.AddVertex())
            Next
            ' Generazione degli archi
            For Each dlink As DiagramLink In dpage.Links
                ' The edges model links only for the connectivity test; link direction does not
                ' matter for it.
                Dim originVertex As MindFusion.Graphs.Vertex = dictionarydiagramnodevertex(dlink.Origin)
                Dim destinationVertex As MindFusion.Graphs.Vertex = dictionarydiagramnodevertex(dlink.Destination)
                dictionarydiagramlinkedge.Add(dlink, myGraph.AddEdge(originVertex, destinationVertex))
            Next
            ' More than one component means some group of blocks is not linked to the rest. For
            ' example, two separate chains on one page give 2 and fail with message 813. A page
            ' with no nodes gives 0 and passes.
            If myGraph.GetConnectedComponents().Length > 1 Then
                Dim value As Integer = myGraph.GetConnectedComponents().Length
                value.ToString()
                System.Windows.Forms.MessageBox.Show(Me, Generic.GetResource("813"),
                                                     "Validation ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                messageCompile += Generic.GetResource("813")
                Return False
            End If

            For Each dblocco As DiagramNode In dpage.Nodes
                ' Only real blocks are checked; START and END carry Id -1 and are skipped. Each
                ' failure selects the offending block so the user can see it, shows the message
                ' and stops the whole compile.
                If dblocco.Id <> -1 Then


                    ' il sistema verifica che tutti i blocchi abbiano un link entrante
                    ' escludendo tutti i blocchi che hanno come proprieta' -1
                    ' verifico tutti i blocchi vengano connessi
                    If dblocco.IncomingLinks.Count = 0 Then
                        dpage.Selection.Change(dblocco)
                        System.Windows.Forms.MessageBox.Show(Me, Generic.GetResource("814"),
                                                             "Validation block ID " & dblocco.Id.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        messageCompile += Generic.GetResource("814")
                        Return False
                    End If
                    ' verifico la coerenza dei tag i blocchi IF e Return non hanno

                    If CType(dblocco, ShapeNode).Tag <> "ifgoto" And CType(dblocco, ShapeNode).Tag <> "return" Then
                        ' Plain blocks must have exactly one outgoing link, so a block with 0 or 2
                        ' fails with message 815.
                        If dblocco.OutgoingLinks.Count = 1 Then

                        Else
                            dpage.Selection.Change(dblocco)
                            System.Windows.Forms.MessageBox.Show(Me, Generic.GetResource("815"),
                                                                 "Validation block ID " & dblocco.Id.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            messageCompile += Generic.GetResource("815")
                            Return False
                        End If


                    End If
                    ' A conditional block needs exactly two outgoing links, one for each branch.
                    If CType(dblocco, ShapeNode).Tag = "ifgoto" Then
                        If dblocco.OutgoingLinks.Count = 2 Then

                        Else
                            dpage.Selection.Change(dblocco)
                            System.Windows.Forms.MessageBox.Show(Me, Generic.GetResource("815"),
                                                                 "Validation block ID " & dblocco.Id.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            messageCompile += Generic.GetResource("815")
                            Return False

                        End If

                    End If
                    If CType(dblocco, ShapeNode).Tag = "return" Then

                        ' A return block ends the flow, so any outgoing link is an error.
                        If dblocco.OutgoingLinks.Count <> 0 Then
                            dpage.Selection.Change(dblocco)
                            System.Windows.Forms.MessageBox.Show(Me, Generic.GetResource("815"),
                                                                 "Validation block ID " & dblocco.Id.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            messageCompile += Generic.GetResource("815")
                            Return False
                        End If
                    End If
                End If
            Next
        Next

        ' preparo l'inserting di nuove funzioni
        functionList.Clear()

        ' la prima pagina deve essere il blocco principale altrimento rimando i blocchi per far in modo tale che il blocco principale sia alla prima posizione
        listaPaginea = Me.tabbeddiagramview_graph.Document.Pages

        ' The title comparison ignores case, so Main or MAIN is also accepted as the first page.
        If listaPaginea(0).Title.ToLower <> "main" Then
            actualPage = (From page As MindFusion.Diagramming.DiagramPage In listaPaginea
                Where page.Title.ToLower = "main"
                Select page).FirstOrDefault

            ' Moving the main page to index 0 makes its nodes the first entries of Me.nodes and
            ' its functionList offset 0.
            listaPaginea.Remove(actualPage)
            listaPaginea.Insert(0, actualPage)

        End If

        '----------------------------------------------------
        Me.nodes = New MindFusion.Diagramming.DiagramNodeCollection
        listanodi = New DiagramNodeCollection
        Dim start_block As ShapeNode
        Dim end_block As ShapeNode
        For Each page In listaPaginea
            ' The page's nodes are cloned, so the removals and reordering below change only this
            ' copy, not the page.
            listanodi = page.Nodes.Clone()
            RimuoviNodiCommentoTest(listanodi)
            ' START and END are recognised by Id -1 together with their text, not by their tag.
            start_block = (From nodo As DiagramNode In listanodi
                               Where nodo.Id = -1 And CType(nodo, ShapeNode).Text = "START"
                               Select nodo).FirstOrDefault
            end_block = (From nodo As DiagramNode In listanodi
                               Where nodo.Id = -1 And CType(nodo, ShapeNode).Text = "END"
                               Select nodo).FirstOrDefault

            ' il primo blocco della pagina è lo start
            If start_block.OutgoingLinks.Count = 0 Then
                System.Windows.Forms.MessageBox.Show(Generic.GetResource("816"), "Error",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                messageCompile += Generic.GetResource("816")
                Return False
            End If

            ' The block that START's first link points to is the page's entry point. It is moved
            ' to index 0 of the copy, so the offset stored in functionList points at it.
            Dim iniziale_block As ShapeNode = start_block.OutgoingLinks(0).Destination
            listanodi.Remove(start_block) ' rimuovo il nodo start dalla lista del diagramma
            listanodi.Remove(end_block) ' rimuovo il nodo end dalla lista del diagramma, d'ora in poi si utilizzera' solo l'end della prima pagina
            ' d'ora in poi end_block indichera' il nodo di end generale
            listanodi.Remove(iniziale_block) ' rimuovo il nodo iniziale della pagina
            listanodi.Insert(0, iniziale_block) ' reinserisco il nodo iniziale per la pagina
            ' rimuovo tutti i nodi che non hanno task perche' sono commenti
            Dim listaDeleteShapeInPage As List(Of ShapeNode) = (From nodo As DiagramNode In listanodi
                        Where nodo.Tag = Nothing
                        Select CType(nodo, ShapeNode)).ToList()
            Dim shape As ShapeNode
            For Each shape In listaDeleteShapeInPage
                listanodi.Remove(shape)
            Next
            ' Each page title maps to the index of its first node in the flat list. For example,
            ' if main leaves 5 nodes, the next page is stored with offset 5.
            functionList.Add(page.Title, Me.nodes.Count)


            For Each nodo In listanodi
                Me.nodes.Add(nodo)
            Next

        Next

        ' *** procedura di compilazione inserimento

        contFunzioni = 0
        contComandi = 0
        ' The header begins with 2 bytes for the command count and 2 bytes for the scheduler
        ' count. After it come 12-byte entries (ID, code and parameters): one per node, then one
        ' per scheduler, then one per display component. offsetFunz starts after the node entries.
        offsetram = 4 ' inizio della ram

        '    aree funzioni       12 bytes 4 per ID + 4 per codice + 4 per Parametri

        offsetFunz = 4 + Me.nodes.Count * 12 ' partenza della prima funzione 
        Dim vett(3) As Byte
        Dim vett1(1) As Byte


        Dim temporaneo As Integer = Me.nodes.Count
        ' Only the first two bytes returned by Trasf are copied into VetRAM(0) and VetRAM(1). This
        ' value is provisional and is overwritten after all nodes are processed.
        vett = Compilatore.Trasf(temporaneo, 1)
        For i = 0 To vett1.Length - 1
            vett1(i) = vett(i)
        Next
        Dim j As Int16 = 0
        For Each elem As Integer In vett1
            temporaneo = elem
            VetRAM(j) = CType(temporaneo, Byte)
            j += 1
        Next

        ' The scheduler list is read from Scheduler.xml under My.Settings.DirectoryXml. Its count
        ' goes into header bytes 2 and 3.
        Dim myXmlListaSched As New Xml.Serialization.XmlSerializer(GetType(List(Of Scheduler)))
        Dim myReaderListaSched As New System.IO.StreamReader(My.Settings.DirectoryXml & "Scheduler.xml")
        Me.listaScheduler = myXmlListaSched.Deserialize(myReaderListaSched)
        myReaderListaSched.Close()
        temporaneo = Me.listaScheduler.Count

        vett = Compilatore.Trasf(temporaneo, 1)

        For i = 0 To vett1.Length - 1
            vett1(i) = vett(i)
        Next
        j = 2

        For Each elem As Integer In vett1
            temporaneo = elem
            VetRAM(j) = CType(temporaneo, Byte)
            j += 1
        Next
        ' For example, 10 nodes, 2 schedulers and display pages holding 3 and 1 components give
        ' offsetFunz = 4 + 120 + 24 + 48 = 196.
        offsetFunz += 12 * Me.listaScheduler.Count
        myXmlListaSched = New Xml.Serialization.XmlSerializer(GetType(List(Of DisplayPage)))
        myReaderListaSched = New System.IO.StreamReader(My.Settings.DirectoryXml & "DisplayComponents.xml")
        listPages = myXmlListaSched.Deserialize(myReaderListaSched)
        myReaderListaSched.Close()
        Dim contDisplay As Integer = 0
        For Each pg As DisplayPage In listPages
            contDisplay += pg.ListComponent.Count
        Next
        offsetFunz += 12 * contDisplay

        Dim indice As Int16
        ' The index passed to each Elabora routine is the node's position in the flat list, which
        ' matches its 12-byte entry slot.
        For Each item As DiagramNode In nodes
            ' Elaborazione del tag e verifica
            indice = Me.nodes.IndexOf(item)
            If CType(item, ShapeNode).Tag = "display" Then ' se è un display non ho codici da compilare
                ElaboraDisplay(item, indice)

            ElseIf CType(item, ShapeNode).Tag = "linearizzazione" Then ' non ho gestione pagina
                ElaboraLinearizzazione(item, indice)
            Else
                ElaboraNodo(item, indice)
                ' The compile stops as soon as Generic.controllo_spazio_programma is set after a
                ' plain node has been processed.
                If Generic.controllo_spazio_programma Then
                    Return False
                End If
            End If
        Next


        For Each item As Scheduler In listaScheduler
            indice = Me.listaScheduler.IndexOf(item)
            ' Dates saved under en-US are parsed with that culture and turned back into strings by
            ' CStr, which formats them in the current culture before ElaboraScheduler reads them.
            If item.Cultura = "en-US" Then
                item.DataInizio = CStr(DateTime.Parse(item.DataInizio, New Globalization.CultureInfo("en-US", False)))
                item.DataFine = CStr(DateTime.Parse(item.DataFine, New Globalization.CultureInfo("en-US", False)))
            End If
            ElaboraScheduler(item)
        Next
        ' sistemo il vettore della grandezza dei nodi

        temporaneo = contComandi - Me.listaScheduler.Count
        ' The final count is contComandi minus the scheduler count. For example, 14 commands and 2
        ' schedulers write 12 into VetRAM(0) and VetRAM(1), replacing the provisional node count.
        vett = Compilatore.Trasf(temporaneo, 1)

        For i = 0 To vett1.Length - 1
            vett1(i) = vett(i)
        Next
        j = 0

        For Each elem As Integer In vett1
            temporaneo = elem
            VetRAM(j) = CType(temporaneo, Byte)
            j += 1
        Next

        ' functionList is emptied once the compile has finished, so its page offsets are available
        ' only while this method runs.
        Me.functionList.Clear()

        Dim listaapp As New MindFusion.Diagramming.DiagramNodeCollection

        Dim numittemmp As Integer = Me.tabbeddiagramview_graph.Diagram.Nodes.Count

        ' The log reports offsetFunz as a share of the VetRAM length. For example, 196 against
        ' 1000 elements prints about 19.60 % in the current culture's percent format.
        Generic.writelog(Generic.GetResource("804") & (offsetFunz / VetRAM.Count).ToString("P"))

        Return True
    End Function

End Class
