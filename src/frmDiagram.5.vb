' Keeps the tabbed diagram view and the Dati.xml data file in step as pages are added, removed and
' renamed, and as node properties are edited in the property grid. A new page is filled from an
' XML diagram file in the configured directory and then fixed up. Removing a page deletes its
' nodes' entries from Dati.xml once the user confirms. A property edit writes the value into
' Dati.xml and then rebuilds the comment nodes. Each change to Dati.xml loads the whole file,
' edits it and saves it back.
Imports System.IO
Imports System.Xml

Imports MindFusion.Common.Layout
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.Layout

Imports Miralor.Style
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Localization


Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form

    Private Sub TabbedDiagramView_GraphCurrentPageChanged(ByVal sender As Object, ByVal e As System.EventArgs, Optional ByVal fileName As String = "default_call.xml") Handles tabbeddiagramview_graph.PageAdded
        Handler(tabbeddiagramview_graph.Diagram)

        ' The title is read before LoadFromXml and set again afterwards, so the new page keeps the
        ' title it was added with whatever the loaded file holds.
        Dim appoggio As String = CType(e, MindFusion.Diagramming.DiagramPageEventArgs).DiagramPage.Title

        Dim fileFull As String = My.Settings.DirectoryXml & fileName

        tabbeddiagramview_graph.Diagram.LoadFromXml(fileFull)
        CType(e, MindFusion.Diagramming.DiagramPageEventArgs).DiagramPage.Title = appoggio

        ' The fix-ups run after loading so that they act on the nodes read from the file.
        NoResizeShapeFixUp(CType(e, MindFusion.Diagramming.DiagramPageEventArgs).DiagramPage.Nodes)
        IDFixUp()

        'aggiungo nodi commento
        AggiungiNodiCommento(tabbeddiagramview_graph.Diagram, Nothing)

    End Sub

    Private Sub TabbedDiagramView_GraphPageRemoving(ByVal sender As Object, ByVal e As MindFusion.Diagramming.DiagramPageValidationEventArgs) Handles tabbeddiagramview_graph.PageRemoving
        Dim risp As String

        ' Only the page currently shown can be removed, and never the page tagged "main"; any
        ' other removal request is cancelled below.
        If e.DiagramPage.Title = tabbeddiagramview_graph.CurrentPage.Title _
            And CType(e.DiagramPage, MindFusion.Diagramming.Diagram).Tag <> "main" Then

            risp = MsgBox(GetResource("823"), vbYesNo)

            If risp = vbYes Then

                'provvedo alla cancellazione dei riferimenti al nodo nel file dati
                Dim nodes As MindFusion.Diagramming.DiagramNodeCollection = CType(e.DiagramPage, MindFusion.Diagramming.Diagram).Nodes()

                ' Dati.xml is loaded, cleaned of entries whose "id" attribute matches this node
                ' and saved again once for every node on the page.
                For Each nodo As DiagramNode In nodes


                    Dim app As XmlDocument = New XmlDocument

                    Dim filename As String = My.Settings.DirectoryXml + "Dati.xml"
                    app.Load(filename)
                    Dim NODI As XmlElement = CType(app.SelectSingleNode("descendant::dati"), XmlElement)
                    Dim toremove As XmlNodeList = app.SelectNodes("dati/nodo")
                    For Each nodone As XmlElement In toremove
                        If nodone.GetAttribute("id") = nodo.Id Then
                            NODI.RemoveChild(nodone)
                        End If
                    Next

                    app.Save(filename)

                Next
            ElseIf risp = vbNo Then
                e.Cancel = True
                Return
            End If
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub TabbedDiagramView_GraphPageRenamed(ByVal sender As Object, ByVal e As MindFusion.Diagramming.WinForms.PageRenamedEventArgs) Handles tabbeddiagramview_graph.PageRenamed
        ' Setting the new title and then the old one leaves the "main" page with its name
        ' unchanged.
        If e.OldTitle = "main" Then
            e.Page.Title = e.NewTitle
            e.Page.Title = e.OldTitle
        Else
            ' variatore becomes 1 if any page in the document already carries the requested title;
            ' in that case the rename is undone after the message.
            Dim variatore As Int32 = 0
            For Each pagina As MindFusion.Diagramming.DiagramPage In tabbeddiagramview_graph.Document.Pages
                If e.NewTitle = pagina.Title Then
                    variatore = 1
                End If
            Next
            If variatore = 0 Then
                e.Page.Title = e.NewTitle
            Else
                MsgBox(GetResource("800"))
                e.Page.Title = e.NewTitle
                e.Page.Title = e.OldTitle
            End If
        End If
    End Sub
    Private Sub OnPropertyValueChanged(ByVal s As Object, ByVal e As PropertyGridItemValueChangedEventArgs) Handles radpropertygrid_nodes.PropertyValueChanged
        If tabbeddiagramview_graph.Diagram.Selection.Nodes.Count <> 0 Then

            Dim propertyName As String = CType(CType(e, Telerik.WinControls.UI.RadPropertyGridEventArgs).Item, Telerik.WinControls.UI.PropertyGridItem).Name
            Dim propertyValue As String = CType(CType(e, Telerik.WinControls.UI.RadPropertyGridEventArgs).Item, Telerik.WinControls.UI.PropertyGridItem).Value

            ' The first selected node's parent id is the key under which the edited property is
            ' stored in Dati.xml.
            Dim parentNodeID As String = GetParentNodeID(tabbeddiagramview_graph.Diagram.Selection.Nodes.First())
            ModificaProprietaNodo(parentNodeID, propertyName, propertyValue)

            'aggiorno visualizzazione del commento
            RimuoviNodiCommento(tabbeddiagramview_graph.Diagram)
            ' Removing and re-adding the comment nodes makes them show the value just saved.
            AggiungiNodiCommento(tabbeddiagramview_graph.Diagram, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Every child of a matching "dati/nodo" element whose "name" attribute equals propertyName
    ''' gets its "value" attribute set; for example, node "N1" with property "Label" set to "X"
    ''' updates the Label entry under id N1. With no match, the file is saved unchanged.
    ''' </summary>
    Private Sub ModificaProprietaNodo(ByVal nodeId As String, ByVal propertyName As String, ByVal propertyValue As String)
        Dim documento As New XmlDocument
        Dim percorso As String = My.Settings.DirectoryXml & "Dati.xml"

        documento.Load(percorso)

        Dim nodes As XmlNodeList = documento.SelectNodes("dati/nodo")
        For Each node1 As XmlElement In nodes
            If node1.GetAttribute("id") = nodeId Then
                For Each node2 As XmlElement In node1.ChildNodes
                    If node2.GetAttribute("name") = propertyName Then
                        node2.SetAttribute("value", propertyValue)
                    End If
                Next
            End If
        Next

        documento.Save(percorso)

    End Sub

End Class
