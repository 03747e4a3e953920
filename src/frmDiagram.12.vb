' Builds and maintains the companion comment nodes that sit beside each shape node of a diagram,
' and runs pre-compile checks on the saved program data. AggiungiNodiCommento creates or reuses an
' info node and an icon node per shape, links them by attachment, and fills them from two XML
' files. The defaults file says which labels to show, and Dati.xml holds each node's values,
' breakpoint and comment. The removal routines strip these companions while detaching the
' NodeDeleting/NodeDeleted handlers. The remaining routines switch the debug ribbon groups,
' rebuild the shared table of registers in use, and verify that call targets exist as pages.
Imports System.Xml
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.Layout
Imports MindFusion.Drawing
Imports MindFusion.Diagramming.Serialization
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Styles
Imports Telerik.WinControls.Commands
Imports Telerik.WinControls.Layouts
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.Enumerations
Imports System.Math


Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form


#Region "Gestione Nodi Commenti"
    ''' <summary>
    ''' When nodeList is given, only its shape nodes get companions; otherwise every shape node in
    ''' the diagram does.
    ''' </summary>
    Private Sub AggiungiNodiCommento(ByRef diagram As Diagram, Optional ByRef nodeList As DiagramNodeCollection = Nothing)
        Dim NodeMoved As List(Of Object) = New List(Of Object)

        If nodeList IsNot Nothing Then
            'Aggiungo solo nodi commenti appena selezionati:
            For Each nodo As DiagramNode In nodeList
                If TypeOf nodo Is MindFusion.Diagramming.ShapeNode Then
                    Dim snode As ShapeNode = CType(nodo, ShapeNode)
                    ' Shape nodes with no Id, or with Id "-1", get no companions.
                    If snode.Id IsNot Nothing Then
                        If snode.Id <> "-1" Then
                            NodeMoved.Add(nodo.Id)
                        End If
                    End If
                End If
            Next
        Else
            'Aggiungo una volta solo tutti nodi commenti:
            For Each nodo As DiagramNode In diagram.Nodes()
                If TypeOf nodo Is MindFusion.Diagramming.ShapeNode Then
                    Dim snode As ShapeNode = CType(nodo, ShapeNode)
                    If snode.Id IsNot Nothing Then
                        If snode.Id <> "-1" Then
                            NodeMoved.Add(nodo.Id)
                        End If
                    End If
                End If
            Next
        End If

        ' Each id yields two companion ids by prefixing it, e.g. "12" gives "commentInfo12" and
        ' "commentIcone12". Looking these up first lets repeated calls reuse existing companions
        ' instead of creating duplicates.
        For Each nodoMosso In NodeMoved
            Dim nodeText As String = nodoMosso.ToString
            Dim txtDescrizione As String = ""
            Dim nodoInfoComment As NodeCommentoInfo = diagram.FindNodeById("commentInfo" & nodeText)
            If nodoInfoComment Is Nothing Then
                nodoInfoComment = New NodeCommentoInfo(diagram)
                ' The info node is placed 20 units right of the shape's X at the same Y, 40 wide
                ' and 13 tall. The icon node below starts at Y+13 and is 7 tall, so together they
                ' form a 20-unit-high block.
                nodoInfoComment.Bounds = New RectangleF(diagram.FindNodeById(nodoMosso).Bounds.X + 20.0F, diagram.FindNodeById(nodoMosso).Bounds.Y, 40, 13)
                nodoInfoComment.AllowIncomingLinks = False
                nodoInfoComment.AllowOutgoingLinks = False
                nodoInfoComment.EnabledHandles = MindFusion.Diagramming.AdjustmentHandles.None
                nodoInfoComment.EnabledHandles = MindFusion.Diagramming.AdjustmentHandles.Move
                nodoInfoComment.HandlesStyle = HandlesStyle.InvisibleMove
                Dim idNodoprginfo As String = "commentInfo" & nodeText
                nodoInfoComment.Id = idNodoprginfo
                nodoInfoComment.TextID = "Id: " & nodeText.ToString
            End If
            Dim NodoImmaginiComment As NodeCommentoIcone = diagram.FindNodeById("commentIcone" & nodeText)
            If NodoImmaginiComment Is Nothing Then

                NodoImmaginiComment = New NodeCommentoIcone(diagram)
                NodoImmaginiComment.Bounds = New RectangleF(diagram.FindNodeById(nodoMosso).Bounds.X + 20.0F, diagram.FindNodeById(nodoMosso).Bounds.Y + 13.0F, 40, 7)
                NodoImmaginiComment.AllowIncomingLinks = False
                NodoImmaginiComment.AllowOutgoingLinks = False

                NodoImmaginiComment.EnabledHandles = MindFusion.Diagramming.AdjustmentHandles.None
                NodoImmaginiComment.EnabledHandles = MindFusion.Diagramming.AdjustmentHandles.Move


                NodoImmaginiComment.HandlesStyle = HandlesStyle.InvisibleMove
                Dim idNodoprgicone As String = "commentIcone" & nodeText
                NodoImmaginiComment.Id = idNodoprgicone

                'stabilisco la gerarchia e di posizionamento dei nodi associati
                nodoInfoComment.AttachTo(diagram.FindNodeById(nodoMosso), AttachToNode.TopRight)

                Dim piana As DiagramNode = diagram.FindNodeById(nodoMosso)
                piana.AttachTo(NodoImmaginiComment, AttachToNode.BottomRight)


                NodoImmaginiComment.AttachTo(nodoInfoComment, AttachToNode.BottomRight)
            End If

            Dim BPresent As Boolean = False
            Dim IsComment As Boolean = False
            Dim XDoc As XmlDocument = New XmlDocument
            Dim XMLFile As String = ""

            Try
                ' An empty devFirmware selects DefaultDati.xml; otherwise the name carries the
                ' firmware, e.g. "DefaultDati-" & devFirmware & ".xml".
                If devFirmware = "" Then
                    XMLFile = My.Settings.DirectoryXml & "DefaultDati.xml"
                Else
                    XMLFile = My.Settings.DirectoryXml & "DefaultDati-" & devFirmware & ".xml"
                End If

                XDoc.Load(XMLFile)
            Catch ex As Exception
                ' Return leaves the whole method, so the companions for this shape are not added
                ' and the remaining shapes are not processed.
                MessageBox.Show(Generic.GetResource("807") & devFirmware)
                Return
            End Try


            Dim xlAzioni As XmlNodeList = XDoc.SelectNodes("dati/azioni/azione")

            For Each azione As XmlElement In xlAzioni
                ' The action definition is matched by its function attribute against the shape's
                ' Tag.
                If azione.GetAttribute("function") = diagram.FindNodeById(nodoMosso).Tag Then
                    Dim xLabels As XmlNodeList = azione.SelectNodes("form/label")
                    For Each [label] As XmlElement In xLabels
                        ' Only labels flagged inLabel="true" contribute lines. Break and Comment
                        ' are read inside this loop, so the icons reflect them only when the
                        ' function has at least one such label.
                        If [label].GetAttribute("inLabel") = "true" Then
                            Dim xdoc2 As XmlDocument = New XmlDocument
                            Dim XMLFile2 As String = My.Settings.DirectoryXml & "Dati.xml"
                            xdoc2.Load(XMLFile2)
                            Dim xlNodi As XmlNodeList = xdoc2.SelectNodes("dati/nodo")

                            For Each nodoInside As XmlElement In xlNodi
                                ' The Dati.xml entry is matched by the shape's Id. Each of its
                                ' child elements carries a name, a value and optionally a type.
                                If nodoInside.GetAttribute("id") = diagram.FindNodeById(nodoMosso).Id.ToString Then
                                    For Each att As XmlElement In nodoInside
                                        Dim attName As String = att.GetAttribute("name")
                                        'recupero breakpoint
                                        If attName = "Break" Then
                                            BPresent = ValoreCheckBox(att.GetAttribute("value"))
                                        End If

                                        If attName = "Comment" Then
                                            If att.GetAttribute("value") = String.Empty Then
                                                IsComment = False
                                            Else
                                                IsComment = True
                                            End If
                                        End If



                                        If [label].GetAttribute("name") = att.GetAttribute("name") Then
                                            Dim insertText As String = ""
                                            If att.HasAttribute("type") Then
                                                ' "%R" is prefixed only for typed values whose type
                                                ' is neither 5 nor 6 and whose name lacks "Mask".
                                                ' The same two types are left out of the register
                                                ' table in CaricaTabellaRegistriInUso.
                                                If att.GetAttribute("type") <> "5" And att.GetAttribute("type") <> "6" And att.GetAttribute("name").Contains("Mask") = False Then
                                                    insertText = "%R"
                                                End If
                                            End If
                                            ' Each matched label adds one line "name: value", e.g.
                                            ' "Source: %R100".
                                            txtDescrizione = txtDescrizione & [label].GetAttribute("name") & ": " & insertText & att.GetAttribute("value") & vbCrLf
                                        End If
                                    Next
                                End If
                            Next
                        End If

                    Next
                End If
            Next

            nodoInfoComment.Image = Nothing
            nodoInfoComment.Image2 = Nothing
            nodoInfoComment.Text1 = ""
            nodoInfoComment.Text2 = ""
            ' The text is split on both CR and LF, and empty entries are dropped, so each CRLF
            ' pair yields no blank field.
            Dim nCampi As String() = txtDescrizione.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            ' With four or more fields, both companions widen from 40 to 60 units while keeping
            ' the same position and heights.
            If nCampi.Count >= 4 Then
                nodoInfoComment.Bounds = New RectangleF(diagram.FindNodeById(nodoMosso).Bounds.X + 20.0F, diagram.FindNodeById(nodoMosso).Bounds.Y, 60, 13)
                NodoImmaginiComment.Bounds = New RectangleF(diagram.FindNodeById(nodoMosso).Bounds.X + 20.0F, diagram.FindNodeById(nodoMosso).Bounds.Y + 13.0F, 60, 7)
            End If
            For i As Integer = 0 To (nCampi.Count - 1)
                ' The first three fields go to Text1 and the rest to Text2. "%R" is removed from
                ' Coil lines that carry it.
                If i < 3 Then
                    If nCampi(i).Contains("Coil") And nCampi(i).Contains("%R") Then
                        ' Only the first "%R" occurrence is removed, e.g. "Coil: %R5" becomes
                        ' "Coil: 5".
                        Dim pos As Byte = nCampi(i).IndexOf("%R")
                        nCampi(i) = nCampi(i).Remove(pos, 2)
                    End If
                    nodoInfoComment.Text1 = nodoInfoComment.Text1 & nCampi(i) & vbCrLf
                ElseIf i >= 3 Then
                    nodoInfoComment.Text2 = nodoInfoComment.Text2 & nCampi(i) & vbCrLf
                End If
            Next

            If BPresent = True Then
                ' The breakpoint and comment icons are loaded from image paths held in the
                ' settings, and are cleared when their flag is false.
                NodoImmaginiComment.ImageBreakpoint = LoadImage(My.Settings.IconaBreakpoint)
            Else
                NodoImmaginiComment.ImageBreakpoint = Nothing
            End If

            If IsComment = True Then
                NodoImmaginiComment.ImageCommento = LoadImage(My.Settings.IconaCommento)
            Else
                NodoImmaginiComment.ImageCommento = Nothing
            End If

            ' The icon node's text comes from ReadCommentFromXML, independently of the label scan
            ' above.
            NodoImmaginiComment.Text = ReadCommentFromXML(NodoImmaginiComment)

            ' The companions are added and the form repainted once per processed shape.
            diagram.Nodes().Add(nodoInfoComment)
            diagram.Nodes().Add(NodoImmaginiComment)
            Refresh()

        Next
    End Sub

    ''' <summary>
    ''' Removes every NodeCommentoIcone and NodeCommentoInfo from the diagram. Ids are collected
    ''' first so that the Nodes collection is not modified while it is being enumerated.
    ''' </summary>
    Private Sub RimuoviNodiCommento(ByRef diagram As Diagram)
        Dim NodeToRemove As List(Of Object) = New List(Of Object)
        For Each nodo As DiagramNode In diagram.Nodes()
            If TypeOf nodo Is NodeCommentoIcone Or TypeOf nodo Is NodeCommentoInfo Then
                NodeToRemove.Add(nodo.Id)
            End If
        Next
        For Each idNodo In NodeToRemove
            ' The delete handlers are detached around each removal, so NodeDeleting/NodeDeleted
            ' logic does not run for companion nodes.
            RemoveHandler diagram.NodeDeleting, AddressOf NodeDeleting
            RemoveHandler diagram.NodeDeleted, AddressOf NodeDeleted
            diagram.Nodes.Remove(diagram.FindNodeById(idNodo))
            AddHandler diagram.NodeDeleting, AddressOf NodeDeleting
            AddHandler diagram.NodeDeleted, AddressOf NodeDeleted
        Next
    End Sub
    ''' <summary>
    ''' Accepts either a Diagram or a DiagramNodeCollection; any other object is ignored.
    ''' </summary>
    Private Sub RimuoviNodiCommentoTest(ByRef diagramOrNodecollection As Object)
        If TypeOf diagramOrNodecollection Is Diagram Then
            Dim NodeToRemove As List(Of Object) = New List(Of Object)
            For Each nodo As DiagramNode In CType(diagramOrNodecollection, Diagram).Nodes()
                If TypeOf nodo Is NodeCommentoIcone Or TypeOf nodo Is NodeCommentoInfo Then
                    NodeToRemove.Add(nodo.Id)
                End If
            Next
            For Each idNodo In NodeToRemove
                RemoveHandler CType(diagramOrNodecollection, Diagram).NodeDeleting, AddressOf NodeDeleting
                RemoveHandler CType(diagramOrNodecollection, Diagram).NodeDeleted, AddressOf NodeDeleted
                CType(diagramOrNodecollection, Diagram).Nodes.Remove(CType(diagramOrNodecollection, Diagram).FindNodeById(idNodo))
                AddHandler CType(diagramOrNodecollection, Diagram).NodeDeleting, AddressOf NodeDeleting
                AddHandler CType(diagramOrNodecollection, Diagram).NodeDeleted, AddressOf NodeDeleted
            Next
        ElseIf TypeOf diagramOrNodecollection Is DiagramNodeCollection Then
            Dim NodeToRemove As List(Of Object) = New List(Of Object)
            ' In the collection branch, the node instances are removed directly instead of being
            ' looked up by id.
            Dim NodeInstToRemove As List(Of DiagramNode) = New List(Of DiagramNode)
            For Each nodo As DiagramNode In CType(diagramOrNodecollection, DiagramNodeCollection)
                If TypeOf nodo Is NodeCommentoIcone Or TypeOf nodo Is NodeCommentoInfo Then
                    NodeToRemove.Add(nodo.Id)
                    NodeInstToRemove.Add(nodo)
                End If
            Next
            For Each Item As DiagramNode In NodeInstToRemove
                ' The handlers toggled here belong to tabbeddiagramview_graph.Diagram, not to the
                ' collection passed in.
                RemoveHandler tabbeddiagramview_graph.Diagram.NodeDeleting, AddressOf NodeDeleting
                RemoveHandler tabbeddiagramview_graph.Diagram.NodeDeleted, AddressOf NodeDeleted
                CType(diagramOrNodecollection, DiagramNodeCollection).Remove(Item)
                AddHandler tabbeddiagramview_graph.Diagram.NodeDeleting, AddressOf NodeDeleting
                AddHandler tabbeddiagramview_graph.Diagram.NodeDeleted, AddressOf NodeDeleted
            Next
        End If

    End Sub
#End Region


#Region "visualizzazione barra debug"
    ''' <summary>
    ''' Both the debug and download ribbon groups are enabled only when the label text is exactly
    ''' "Debug", and disabled for any other text. Nothing changes while either group is Nothing.
    ''' </summary>
    Private Sub RadLabelElement3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadLabelElement3.TextChanged
        If debugGroup IsNot Nothing And downloadGroup IsNot Nothing Then
            If CType(sender, RadLabelElement).Text = "Debug" Then
                CType(debugGroup, RadRibbonBarGroup).Enabled = True
                CType(downloadGroup, RadRibbonBarGroup).Enabled = True
            Else
                CType(debugGroup, RadRibbonBarGroup).Enabled = False
                CType(downloadGroup, RadRibbonBarGroup).Enabled = False
            End If
        End If
    End Sub
#End Region

#Region "Controlli preverifica compilazione"
    ''' <summary>
    ''' CaricaTabellaRegistriInUso only appends to the shared table, so clearing it first keeps a
    ''' reload from duplicating entries.
    ''' </summary>
    Private Sub PulisciTabellaRegistriInUso()
        Generic.RegLinesTable.Clear()
    End Sub

    ''' <summary>
    ''' Every Dati.xml root child that has a function attribute contributes the registers named in
    ''' its Source/Dest attributes, tagged with the function node's id.
    ''' </summary>
    Private Sub CaricaTabellaRegistriInUso()
        Dim XDoc As XmlDocument = New XmlDocument
        Dim XMLFile As String = My.Settings.DirectoryXml & "Dati.xml"
        XDoc.Load(XMLFile)
        Dim root As XmlElement = XDoc.DocumentElement
        For Each nodo As XmlElement In root.ChildNodes
            If nodo.HasAttribute("function") Then
                ' Integer.Parse throws if the id is not numeric, which stops the whole load.
                Dim idFunzUse As Integer = Integer.Parse(nodo.GetAttribute("id"))

                For Each att As XmlElement In nodo.ChildNodes
                    ' The match is by substring, so names such as "Source1" or "DestTrue" also
                    ' qualify.
                    If att.GetAttribute("name").Contains("Source") Or att.GetAttribute("name").Contains("Dest") Then
                        Dim RegLineUse As New RegisterLineInUse
                        RegLineUse.IdFunzione = idFunzUse
                        Dim tiSourceString As Integer
                        Dim tiSourceType As Integer
                        ' An entry is recorded only when both value and type parse as integers;
                        ' other entries are skipped silently.
                        If Integer.TryParse(att.GetAttribute("value"), tiSourceString) And Integer.TryParse(att.GetAttribute("type"), tiSourceType) Then
                            RegLineUse.Registro = tiSourceString
                            RegLineUse.TipoDato = tiSourceType

                            If RegLineUse.TipoDato <> 5 And RegLineUse.TipoDato <> 6 Then
                                Generic.RegLinesTable.Add(RegLineUse) 'se sorgente digitale - discreti non considerarli
                            End If
                        End If
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks that every Dest/DestTrue of a call, ifcall or while node names an existing page,
    ''' matched against the page Tag. All failures are collected into one message, shown once and
    ''' appended to messageCompile. The result is False if any target is missing.
    ''' </summary>
    Private Function VerificaCall() As Boolean
        Dim ret As Boolean = True
        Dim msgerror As String = ""
        Dim XDoc As XmlDocument = New XmlDocument
        Dim XMLFile As String = My.Settings.DirectoryXml & "Dati.xml"
        XDoc.Load(XMLFile)
        Dim root As XmlElement = XDoc.DocumentElement
        For Each nodo As XmlElement In root.ChildNodes
            If nodo.GetAttribute("function") = "call" Or nodo.GetAttribute("function") = "ifcall" Or nodo.GetAttribute("function") = "while" Then
                For Each att As XmlElement In nodo.ChildNodes

                    If att.GetAttribute("name") = "Dest" Or att.GetAttribute("name") = "DestTrue" Then
                        Dim resultsfound = tabbeddiagramview_graph.Document.Pages.Where(Function(p) p.Tag = att.GetAttribute("value"))
                        Dim result = resultsfound.Select(Function(p) p)
                        If result.Count < 1 Then
                            ' The resource string is formatted with the node id and the missing
                            ' destination value, one line per failure.
                            msgerror = msgerror & String.Format(Generic.GetResource("819") & vbCrLf, nodo.GetAttribute("id"), att.GetAttribute("value"))
                            ret = False
                        End If
                    End If
                Next
            End If

        Next
        If ret = False Then
            MessageBox.Show(msgerror, Generic.GetResource("820"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            messageCompile = messageCompile & msgerror
        End If
        Return ret
    End Function
#End Region


End Class
