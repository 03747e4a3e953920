' Shows data for diagram nodes and keeps each node's two companion nodes up to date, using two XML
' files in My.Settings.DirectoryXml. Dati.xml holds per-node values in dati/nodo elements, keyed
' by an id attribute. DefaultDati.xml, or DefaultDati-<firmware code>.xml when devFirmware is set,
' lists under dati/azioni/azione which form labels of each function are shown (inLabel="true"). A
' main node with id N is paired with an info node "commentInfoN" and an icon node "commentIconeN",
' and removing the prefix gives back N. A double-click opens frmData modally, then rebuilds the
' companions from both files, and may add a tab for a linked page. The counter cont is shared by
' NodeDoubleClicked and IDFixUp to hand out new numeric ids.
Imports MindFusion.Diagramming
Imports MindFusion.Common
Imports MindFusion

Imports System.IO
Imports System.Xml

Imports System.ComponentModel
Imports System.Xml.Serialization

Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form

#Region "Visualizza Info Nodo"

    ''' <summary>
    ''' Builds a property store that starts with the node id. For the matching nodo it adds one row
    ''' per descendant label that the defaults file marks inLabel="true" for the same function and
    ''' label name. Example: nodo function="x" has label name="Coil" value="5", and azione
    ''' function="x" has form/label name="Coil" inLabel="true"; the grid then shows ID plus Coil =
    ''' 5. Labels with no such definition are not shown.
    ''' </summary>
    Private Sub StampaInfoNodoSuPannello(nodeId As String)
        Try
            Dim prop As New Telerik.WinControls.UI.RadPropertyStore

            '1) aggiungo id nodo
            Dim proprIDnodo As New Telerik.WinControls.UI.PropertyStoreItem(GetType(String), "ID", nodeId)
            ' Read-only so the grid cannot edit the id.
            proprIDnodo.ReadOnly = True
            prop.Add(proprIDnodo)

            '2) aggiungo prop del nodo
            Dim doc As New XmlDocument()
            ' With no resolver, loading does not fetch external DTDs or entities.
            doc.XmlResolver = Nothing
            Dim xmlFilePath As String = My.Settings.DirectoryXml & "Dati.xml"
            doc.Load(xmlFilePath)
            Dim nodi As XmlNodeList = doc.SelectNodes("dati/nodo")
            For Each nod As XmlElement In nodi
                ' Ids are compared as text, so "07" does not match "7". Each nodo carrying the
                ' same id adds its rows again.
                If (nod.GetAttribute("id") = nodeId) Then

                    Dim function_ As String = nod.GetAttribute("function") 'nome funzione
                    Dim labels As XmlNodeList = nod.SelectNodes("descendant::label")
                    For Each label In labels 'LABEL valore nodo
                        Dim labelNome As String = label.GetAttribute("name") 'nome label
                        'vado a recuperarmi l'etichetta
                        Dim azioni_doc As New XmlDocument()
                        azioni_doc.XmlResolver = Nothing
                        Dim defaultdati_path As String
                        ' Uses devFirmware as it was last set; NodeDoubleClicked refreshes it from
                        ' getFirmwareCode. Empty selects the generic file, and a code such as "A1"
                        ' selects DefaultDati-A1.xml.
                        If devFirmware = "" Then
                            defaultdati_path = My.Settings.DirectoryXml & "DefaultDati.xml"
                        Else
                            defaultdati_path = My.Settings.DirectoryXml & "DefaultDati-" & devFirmware & ".xml"
                        End If
                        ' The defaults file is loaded again for every label of the node.
                        azioni_doc.Load(defaultdati_path)
                        Dim azioni As XmlNodeList = azioni_doc.SelectNodes("dati/azioni/azione") 'label vuote
                        For Each azione As XmlElement In azioni 'controllo che ho nodo appropriato
                            Dim function_label As String = azione.GetAttribute("function") 'prendo nome funzione
                            If (function_ = function_label) Then
                                Dim form_labels As XmlNodeList = azione.SelectNodes("descendant::form/label")
                                For Each form_label As XmlElement In form_labels
                                    ' Here inLabel must be exactly lowercase "true", while
                                    ' NodeDoubleClicked lowercases the attribute before comparing.
                                    If (form_label.GetAttribute("inLabel") = "true") And (form_label.GetAttribute("name") = labelNome) Then

                                        Dim proprValore As New Telerik.WinControls.UI.PropertyStoreItem(GetType(String),
                                                                                                          form_label.GetAttribute("name"),
                                                                                                          label.GetAttribute("value"))
                                        prop.Add(proprValore)

                                    End If
                                Next
                            End If
                        Next
                    Next

                End If
            Next

            ' If no nodo matched, the grid shows only the ID row.
            radpropertygrid_nodes.SelectedObject = prop

        Catch ex As Exception
            ' On any failure the grid is cleared, so it shows no other node's fields.
            radpropertygrid_nodes.SelectedObject = Nothing
            MessageBox.Show("Err")
        End Try
    End Sub

    ''' <summary>
    ''' Shows only the Comment value of the node, with no ID row. It reads direct children only, not
    ''' descendants as StampaInfoNodoSuPannello does, and each child named Comment adds its own row.
    ''' </summary>
    Private Sub StampaCommentoNodoSuPannello(nodeId As String)
        Try
            Dim prop As New Telerik.WinControls.UI.RadPropertyStore

            Dim doc As New XmlDocument()
            doc.XmlResolver = Nothing
            Dim xmlFilePath As String = My.Settings.DirectoryXml & "Dati.xml"
            doc.Load(xmlFilePath)
            Dim nodi As XmlNodeList = doc.SelectNodes("dati/nodo")
            For Each nod As XmlElement In nodi
                If (nod.GetAttribute("id") = nodeId) Then
                    Dim labels As XmlNodeList = nod.ChildNodes
                    ' Every child of the nodo must be an element. A text or comment child fails
                    ' this cast, and the exception clears the panel.
                    For Each label As XmlElement In labels
                        If (label.GetAttribute("name") = "Comment") Then

                            Dim proprValore As New Telerik.WinControls.UI.PropertyStoreItem(GetType(String),
                                                                                              "Comment",
                                                                                              label.GetAttribute("value"))
                            prop.Add(proprValore)

                        End If
                    Next
                End If
            Next

            radpropertygrid_nodes.SelectedObject = prop

        Catch ex As Exception
            radpropertygrid_nodes.SelectedObject = Nothing
            MessageBox.Show("Err")
        End Try


    End Sub

#End Region

#Region "Nodo Puntato"
    ''' <summary>
    ''' Created on the first pointed node that has a comment, then reused for later hovers.
    ''' </summary>
    Private ToolTipCommentoNodo As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Reacts only to icon companion nodes whose HasComment is set. Other node types pass through
    ''' with no effect.
    ''' </summary>
    Private Sub NodePointed(sender As Object, e As NodeEventArgs)
        If TypeOf e.Node Is NodeCommentoIcone Then
            Dim myNode = CType(e.Node, NodeCommentoIcone)
            If myNode.HasComment Then
                If ToolTipCommentoNodo Is Nothing Then
                    ToolTipCommentoNodo = New System.Windows.Forms.ToolTip
                End If

                ' The text is read again from Dati.xml on each hover, not taken from the node's
                ' Text.
                Dim commento As String = ReadCommentFromXML(myNode)

                ' Cursor.Position is in screen coordinates. Subtracting the form's Location gives
                ' an offset from the form's outer corner: cursor (500,300) with the form at
                ' (100,50) gives (400,250). The tip is shown for 1000 ms.
                ToolTipCommentoNodo.Show(commento, Me, Cursor.Position.X - Me.Location.X, Cursor.Position.Y - Me.Location.Y, 1000)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the icon id back into its main node's id and returns the value of the first direct
    ''' child named Comment. It returns "" when no nodo or no Comment matches.
    ''' </summary>
    Private Function ReadCommentFromXML(n As NodeCommentoIcone) As String

        ' Replace removes every occurrence of the prefix, so "commentIcone12" becomes "12".
        Dim parentId As String = n.Id.ToString.Replace("commentIcone", "") 'nodo commento è legato al suo parent

        Dim doc As New XmlDocument()
        doc.XmlResolver = Nothing
        Dim xmlFilePath As String = My.Settings.DirectoryXml & "Dati.xml"
        doc.Load(xmlFilePath)
        Dim nodi As XmlNodeList = doc.SelectNodes("dati/nodo")
        For Each nod As XmlElement In nodi
            If (nod.GetAttribute("id") = parentId) Then
                Dim labels As XmlNodeList = nod.ChildNodes
                For Each label As XmlElement In labels
                    If (label.GetAttribute("name") = "Comment") Then
                        Return label.GetAttribute("value")
                    End If
                Next
            End If
        Next

        ' Callers use this empty string directly as tooltip or node text.
        Return ""
    End Function
#End Region

#Region "Creazione Link"

#End Region

#Region "Nodo Doppio Click"
    ''' <summary>
    ''' Maps a main node or either companion to the main node's id as text. For example
    ''' "commentInfo7" and "commentIcone7" both give "7". A missing Id or any other object type
    ''' gives "".
    ''' </summary>
    Private Function GetParentNodeID(node As Object) As String
        Dim idOUT As String = ""
        If TypeOf node Is ShapeNode Then
            If Not CType(node, ShapeNode).Id Is Nothing Then
                idOUT = CType(node, ShapeNode).Id.ToString
            End If
        ElseIf TypeOf node Is NodeCommentoInfo Then
            If Not CType(node, NodeCommentoInfo).Id Is Nothing Then
                idOUT = CType(node, NodeCommentoInfo).Id.ToString.Replace("commentInfo", "")
            End If
        ElseIf TypeOf node Is NodeCommentoIcone Then
            If Not CType(node, NodeCommentoIcone).Id Is Nothing Then
                idOUT = CType(node, NodeCommentoIcone).Id.ToString.Replace("commentIcone", "")
            End If
        End If
        Return idOUT
    End Function

    ''' <summary>
    ''' Left-button path: find the main node from the diagram's ActiveItem, show frmData for it,
    ''' then rebuild the companions' text and icons from the XML. For call/ifcall/while nodes it may
    ''' also open the linked page. A right-button double-click returns before anything changes.
    ''' </summary>
    Private Sub NodeDoubleClicked(sender As Object, e As NodeEventArgs)
        Dim paginaCollegata As String

        If (e.MouseButton = MouseButtons.Right) Then

            Return 'quando tasto desto su lavoro non lo voglio, lo vogliamo solo a sinistra
        Else

            Dim functionName As String
            Dim _Id As Integer
            Dim nodo As DiagramNode

            ' A node with no Id yet gets the next value of the shared counter. The counter is
            ' raised before use, so with cont = 9 the node becomes 10.
            If (CType(sender, Diagram).ActiveItem.Id Is Nothing) Then

                nodo = CType(CType(sender, Diagram).ActiveItem, DiagramNode)

                cont = cont + 1
                nodo.Id = cont

                functionName = CType(nodo.Tag, String) 'tag sarebbe tag XML
                _Id = CType(nodo.Id, Integer)

            ElseIf CType(sender, Diagram).ActiveItem.Id.ToString.Contains("commentInfo") Then

                ' The text left after removing the prefix is converted to Integer for
                ' FindNodeById, so "commentInfo12" looks up node 12. "commentInfo" is tested
                ' before "commentIcone".
                Dim idNodoAffianco As Integer = CType(sender, Diagram).ActiveItem.Id.ToString.Replace("commentInfo", "")
                nodo = CType(sender, Diagram).FindNodeById(idNodoAffianco)

                functionName = CType(nodo.Tag, String) 'tag sarebbe tag XML
                _Id = CType(nodo.Id, Integer)

            ElseIf CType(sender, Diagram).ActiveItem.Id.ToString.Contains("commentIcone") Then

                Dim idNodoAffianco As Integer = CType(sender, Diagram).ActiveItem.Id.ToString.Replace("commentIcone", "")
                nodo = CType(sender, Diagram).FindNodeById(idNodoAffianco)

                functionName = CType(nodo.Tag, String) 'tag sarebbe tag XML
                _Id = CType(nodo.Id, Integer)

            ElseIf CType(sender, Diagram).ActiveItem.Id = -1 Then
                Return
            Else
                nodo = CType(CType(sender, Diagram).ActiveItem, DiagramNode)

                functionName = CType(nodo.Tag, String) 'tag sarebbe tag XML
                _Id = CType(nodo.Id, Integer)
            End If

            'Creo array con tutti i titoli delle pagine aperte
            Dim PaginheAperte As New List(Of String)
            ' These titles are passed to frmData and later used to decide whether the linked page
            ' is already open.
            For Each pag As DiagramPage In Me.tabbeddiagramview_graph.Document.Pages
                PaginheAperte.Add(pag.Title)
            Next

            'Aprod finestra frmData e le mando tag XML attuale
            Dim frm As New frmData(functionName, _Id, PaginheAperte.ToArray)

            'Il file Default lo devo aprire per sapere cosa fare sul Dati
            devFirmware = getFirmwareCode()
            ' ris collects the "Name: value" lines for the info companion, one line per shown
            ' label, each ending in vbCrLf.
            Dim ris As String = ""
            Dim NodeXDoc As New XmlDocument
            NodeXDoc.XmlResolver = Nothing
            Dim Dati_path As String
            ' The defaults file is loaded before the dialog. If loading fails, the message shows
            ' resource 807 followed by the firmware code, the form is disposed and nothing else
            ' runs.
            Try
                If devFirmware = "" Then
                    Dati_path = My.Settings.DirectoryXml & "DefaultDati.xml"
                Else
                    Dati_path = My.Settings.DirectoryXml & "DefaultDati-" & devFirmware & ".xml"
                End If
                NodeXDoc.Load(Dati_path)
            Catch ex As Exception
                MessageBox.Show(GetResource("807") & devFirmware)
                frm.Dispose()
                Exit Sub
            End Try


            ' Modal, so the code below runs only after the dialog closes. Dati.xml is read below
            ' at that point.
            frm.ShowDialog(Me) 'apro finestra dialogo
            frm.Dispose()


            ' For this function Tables.xml is read again and the first table goes into the field
            ' table. An empty list leaves table as it was.
            If functionName = "linearizzazione" Then
                Dim listaTabelle As New List(Of Tables)
                Dim serializer As New XmlSerializer(GetType(List(Of Tables)))
                Dim streamReader As New StreamReader(My.Settings.DirectoryXml & "Tables.xml")
                Try
                    listaTabelle = serializer.Deserialize(streamReader)
                Finally
                    streamReader.Close()
                End Try
                If listaTabelle.Count > 0 Then
                    table = listaTabelle(0)
                End If
            End If


            Dim NodeID As String = CType(nodo.Id, String)
            ' Existing companions are reused. New ones are placed 20 units right of the node's X:
            ' a 40x13 info box with a 40x7 icon box below it at Y+13.
            Dim infoCommento As NodeCommentoInfo = CType(sender, Diagram).FindNodeById("commentInfo" & NodeID)
            If infoCommento Is Nothing Then
                infoCommento = New NodeCommentoInfo(CType(sender, Diagram))
                infoCommento.Bounds = New RectangleF(nodo.Bounds.X + 20, nodo.Bounds.Y, 40, 13)
                infoCommento.AllowIncomingLinks = False
                infoCommento.AllowOutgoingLinks = False
                infoCommento.EnabledHandles = AdjustmentHandles.None
                ' This second assignment replaces the first, leaving only the move handle enabled.
                infoCommento.EnabledHandles = AdjustmentHandles.Move
                infoCommento.HandlesStyle = HandlesStyle.InvisibleMove
                Dim idcommInfo As String = "commentInfo" & NodeID
                infoCommento.Id = idcommInfo
                infoCommento.TextID = "Id: " & NodeID.ToString
            End If
            Dim nodeCommentoIcona As NodeCommentoIcone = CType(sender, Diagram).FindNodeById("commentIcone" & NodeID)
            If nodeCommentoIcona Is Nothing Then
                nodeCommentoIcona = New NodeCommentoIcone(CType(sender, Diagram))
                nodeCommentoIcona.Bounds = New RectangleF(nodo.Bounds.X + 20, nodo.Bounds.Y + 13, 40, 7)
                nodeCommentoIcona.AllowIncomingLinks = False
                nodeCommentoIcona.AllowOutgoingLinks = False
                nodeCommentoIcona.EnabledHandles = AdjustmentHandles.None
                nodeCommentoIcona.EnabledHandles = AdjustmentHandles.Move
                nodeCommentoIcona.HandlesStyle = HandlesStyle.InvisibleMove
                Dim idcommIcone As String = "commentIcone" & NodeID
                nodeCommentoIcona.Id = idcommIcone

                ' GESTIONE DELL'ATTACC AL NODO PER MUOVERE TUTTO INSIEME
                infoCommento.AttachTo(nodo, AttachToNode.TopRight)
                ' These attachments are made only when the icon companion is newly created. The
                ' chain runs from the info node to the node, the node to the icon, and the icon to
                ' the info node.
                nodo.AttachTo(nodeCommentoIcona, AttachToNode.BottomRight)
                nodeCommentoIcona.AttachTo(infoCommento, AttachToNode.BottomRight)
            End If

            'Xml Default_path
            Dim booleanBreakpoinIsTrue As Boolean = False
            ' Filled in while scanning the node's children. For Break, Comment and the linked
            ' page, the last child seen wins.
            Dim booleanCommentoIsTrue As Boolean = False
            paginaCollegata = "" 'pagina collegata
            Dim azioni As XmlNodeList = NodeXDoc.SelectNodes("dati/azioni/azione")
            For Each azione As XmlElement In azioni
                ' nodo.Tag holds the function name, which is matched against each azione's
                ' function attribute.
                If azione.GetAttribute("function") = nodo.Tag Then
                    Dim labels As XmlNodeList = azione.SelectNodes("form/label")
                    For Each label As XmlElement In labels
                        ' Lowercased, so "True" and "TRUE" count as well.
                        If label.GetAttribute("inLabel").ToLower = "true" Then 'stampo solo se ha etichetta = true
                            '--->trovo nodi Dati interessati
                            Dim DatiXDoc As New XmlDocument
                            DatiXDoc.XmlResolver = Nothing
                            Dim DatiXMLFilePath As String = My.Settings.DirectoryXml & "Dati.xml"
                            ' Dati.xml is loaded again for every inLabel label.
                            DatiXDoc.Load(DatiXMLFilePath)
                            Dim Dati = DatiXDoc.SelectNodes("dati/nodo")
                            For Each dato As XmlElement In Dati
                                If dato.GetAttribute("id") = nodo.Id.ToString Then
                                    If label.GetAttribute("type") = "RWBlockControl" Then
                                        ' The data attribute holds device and address separated by
                                        ' '|', so "D1|100" gives "Device: D1" and "Address: 100".
                                        ris = ris & "Device: " & dato.GetAttribute("data").Split("|"c)(0) & vbCrLf _
                                         & "Address: " & dato.GetAttribute("data").Split("|"c)(1) & vbCrLf
                                    Else
                                        For Each Children As XmlElement In dato
                                            Dim childrenString As String = Children.GetAttribute("name")
                                            '--->verifico break e commento
                                            If childrenString = "Break" Then
                                                ' These checks run for every inLabel label, so the
                                                ' flags are set again on each pass with the same
                                                ' result.
                                                booleanBreakpoinIsTrue = ValoreCheckBox(Children.GetAttribute("value"))
                                            End If
                                            If childrenString = "Comment" Then
                                                If Children.GetAttribute("value") = String.Empty Then
                                                    booleanCommentoIsTrue = False
                                                Else
                                                    booleanCommentoIsTrue = True
                                                End If
                                            End If
                                            ' Either name sets the title of the linked page that a
                                            ' call/ifcall/while node may open below.
                                            If (childrenString = "Dest") Or (childrenString = "DestTrue") Then
                                                paginaCollegata = Children.GetAttribute("value") 'nextState
                                            End If
                                            '--->stampo le label  
                                            If label.GetAttribute("name") = Children.GetAttribute("name") Then
                                                Dim valueB As String = ""
                                                ' A "%R" prefix is added when the child has a type
                                                ' attribute other than "5" or "6" and its name has
                                                ' no "Mask". For example, name="Coil" type="1"
                                                ' value="12" gives "Coil: %R12", and type="5" gives
                                                ' "Coil: 12".
                                                If Children.HasAttribute("type") Then
                                                    If Not Children.GetAttribute("type") = "5" And Not Children.GetAttribute("type") = "6" And Not Children.GetAttribute("name").Contains("Mask") Then
                                                        valueB = "%R"
                                                    End If
                                                End If
                                                ris = ris & label.GetAttribute("name") & ": " & valueB & Children.GetAttribute("value") & vbCrLf
                                            End If
                                        Next
                                    End If
                                End If
                            Next
                        End If
                    Next
                End If
            Next

            ' Cleared first so that a second double-click replaces the text instead of adding to
            ' it.
            infoCommento.Image = Nothing
            infoCommento.Image2 = Nothing
            infoCommento.Text1 = ""
            infoCommento.Text2 = ""
            ' CR and LF are split on separately, and RemoveEmptyEntries drops the empty pieces
            ' between them, so each array entry is one line.
            Dim arr() As String = ris.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            ' With four or more lines both companions widen from 40 to 60.
            If arr.Count >= 4 Then
                infoCommento.Bounds = New RectangleF(nodo.Bounds.X + 20, nodo.Bounds.Y, 60, 13)
                nodeCommentoIcona.Bounds = New RectangleF(nodo.Bounds.X + 20, nodo.Bounds.Y + 13, 60, 7)
            End If
            For iLine As Integer = 0 To arr.Count - 1
                ' The first three lines go to Text1 and the rest to Text2. In those first three,
                ' lines containing "Coil" lose their first "%R", so "Coil: %R12" is shown as
                ' "Coil: 12".
                If iLine < 3 Then
                    If arr(iLine).Contains("Coil") Then
                        Dim posR As Integer
                        ' If "%R" is missing, IndexOf returns -1 and the line is left as it is.
                        posR = arr(iLine).IndexOf("%R") 'devo togliere "%R"
                        If posR >= 0 Then
                            arr(iLine) = arr(iLine).Remove(posR, 2)
                        End If
                    End If
                    infoCommento.Text1 = infoCommento.Text1 & arr(iLine) & vbCrLf
                ElseIf iLine >= 3 Then
                    infoCommento.Text2 = infoCommento.Text2 & arr(iLine) & vbCrLf
                End If
            Next

            If booleanBreakpoinIsTrue = True Then
                ' Icons are loaded from the paths held in the settings.
                nodeCommentoIcona.ImageBreakpoint = LoadImage(My.Settings.IconaBreakpoint)
            Else
                nodeCommentoIcona.ImageBreakpoint = Nothing
            End If
            If booleanCommentoIsTrue = True Then
                nodeCommentoIcona.ImageCommento = LoadImage(My.Settings.IconaCommento)
            Else
                nodeCommentoIcona.ImageCommento = Nothing
            End If

            ' The icon node's Text gets the stored comment, or "" when there is none.
            nodeCommentoIcona.Text = ReadCommentFromXML(nodeCommentoIcona)

            'aggiungo  su Diagramma_attivo comment
            CType(sender, Diagram).Nodes.Add(infoCommento)
            CType(sender, Diagram).Nodes.Add(nodeCommentoIcona)

            'NOTE =  E' UN CASO SPECIALE. 
            '        IN QUESTO CASO IL PROGRAMMA DEVE APRIRE UNA PAGINA MA NON E' SCONTATO SE LA PAGINA SIA GIA APERTA.

            '-ho già la pagina aperta
            '-ho la pagina apert ma non selezionata
            '-apro la pagina (preferito)  - OK , sempre. In questo modo l'utente NON sbaglierà pagine. in effetti con (1)(2) l'utente può cambiare man mano il tab attivo.
            If (((nodo.Tag = "call") Or (nodo.Tag = "ifcall") Or (nodo.Tag = "while")) And
                (Not PaginheAperte.Exists(Function(titolo) titolo = paginaCollegata)) And paginaCollegata <> String.Empty) Then        'se apro un pannello chiamato ed effettivamente lo apro
                ' Added only for a non-empty title that was not among the pages open before the
                ' dialog. The title is also copied into Tag.
                Dim fogli_xml As New MindFusion.Diagramming.DiagramPage
                fogli_xml.Title = paginaCollegata  'con pagine già aperte CONFRONTO
                fogli_xml.Tag = fogli_xml.Title
                tabbeddiagramview_graph.Document.Pages.Add(fogli_xml)

                'fa schifo e non ottimizzata ma non stiamo a stare a fare i super mega architetti
                tabbeddiagramview_graph.CurrentPage = fogli_xml
                ' The page-changed handler is called directly with the new page and
                ' "default_call.xml".
                TabbedDiagramView_GraphCurrentPageChanged(Nothing, New DiagramPageEventArgs(fogli_xml), "default_call.xml")

                ' After loading, the new page's nodes go through NoResizeShapeFixUp, nodes marked
                ' "-2" get real ids, and AggiungiNodiCommento runs on the current diagram.
                NoResizeShapeFixUp(fogli_xml.Nodes)
                IDFixUp()
                AggiungiNodiCommento(tabbeddiagramview_graph.Diagram, Nothing) ' COSTRUISCI TUTTO DI NUOVO - in questo caso inserisco spazio 

            End If

            ' The main node is selected and NodeActivated gets the same event arguments, so that
            ' follow-up runs for it.
            nodo.Selected = True
            NodeActivated(sender, e)
            Me.Refresh()

        End If
    End Sub

    ''' <summary>
    ''' Gives every node in the current diagram whose Id is "-2" the next value of cont. For each
    ''' one it writes a matching nodo function="return" to Dati.xml. Example: with cont = 9 the node
    ''' becomes 10 and Dati gains nodo id="10". The file is loaded and saved once per such node.
    ''' </summary>
    Private Sub IDFixUp()
        For Each myNode As DiagramNode In Me.tabbeddiagramview_graph.Diagram.Nodes

            If myNode.Id.ToString = "-2" Then 'se è nuovo allora
                cont = cont + 1
                myNode.Id = cont

                '--->trovo nodi Dati interessati
                Dim XDocLavora As New XmlDocument
                XDocLavora.XmlResolver = Nothing
                Dim DatiXMLFilePath As String = My.Settings.DirectoryXml & "Dati.xml"
                XDocLavora.Load(DatiXMLFilePath)
                Dim RootD As XmlElement = XDocLavora.SelectSingleNode("descendant::dati")

                Dim Dati = XDocLavora.SelectNodes("dati/nodo")
                ' Any existing entry with the new id is removed first, so the id ends up with one
                ' entry.
                For Each dato As XmlElement In Dati 'rimuovo nodo se esiste
                    If dato.GetAttribute("id") = cont Then
                        RootD.RemoveChild(dato)
                    End If
                Next

                Dim el0 As XmlElement
                ' An empty namespace gives a plain nodo element like the others under dati.
                el0 = XDocLavora.CreateNode(XmlNodeType.Element, "nodo", "")
                el0.SetAttribute("function", "return")
                el0.SetAttribute("id", (cont))
                RootD.AppendChild(el0)
                XDocLavora.Save(DatiXMLFilePath)
            End If

        Next
    End Sub

#End Region

End Class
