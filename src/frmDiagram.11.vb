' Part of a diagram form. It checks that every function used by a node in Dati.xml is defined as
' an action in the defaults file for the current firmware. It walks a flow diagram one step at a
' time for simulation, builds comment labels attached to nodes, and handles the log panel,
' register grid, options and wheel scrolling. VerificaCoerenzaBlocchiFirmware stores the code from
' getFirmwareCode in devFirmware, which reloadComment later reads to pick its defaults file.
' NextStep keeps state between calls in IFcase, a stack of branch links not yet taken, and
' shapes_simulation, the shapes already visited.
Imports MindFusion.Diagramming
Imports MindFusion.Drawing
Imports Telerik.WinControls
Imports Miralor.Generic
Imports MindFusion.Diagramming.Layout
Imports System.Xml
Imports MindFusion.Diagramming.Export
Imports Telerik.WinControls.UI

Partial Public Class frmDiagram
   Inherits System.Windows.Forms.Form
   'creo un nuova istanza di register


   Private Function VerificaCoerenzaBlocchiFirmware() As Boolean
      ' The firmware code picks the defaults file: an empty code loads DefaultDati.xml, while a
      ' code such as "A1" loads DefaultDati-A1.xml.
      devFirmware = getFirmwareCode()
      'prendo i function dalle azioni
      Dim nomefile As String = ""
      If devFirmware = "" Then
         nomefile = My.Settings.DirectoryXml & "DefaultDati.xml"
      Else
         nomefile = My.Settings.DirectoryXml & "DefaultDati-" & devFirmware & ".xml"
      End If
      Dim doc As New XmlDocument()
      ' Clearing the resolver means external resources that the file refers to are not fetched
      ' while it loads.
      doc.XmlResolver = Nothing
      doc.Load(nomefile)
      ' This LINQ query is deferred, so each Count call in the loop below scans the action list
      ' again.
      Dim collectionFunctionAzioni = From node In doc.SelectNodes("/dati/azioni/azione") Where CType(node, XmlElement).HasAttribute("function") Select CType(node, XmlElement).GetAttribute("function")
      'prendo i function dei nodi 
      nomefile = My.Settings.DirectoryXml & "Dati.xml"
      Dim doc3 As New XmlDocument()
      doc3.XmlResolver = Nothing
      doc3.Load(nomefile)
      ' The XPath is absolute, so it is evaluated from the document root even though it is called
      ' on DocumentElement.
      Dim collectionFunctionNodi = From node In doc3.DocumentElement.SelectNodes("/dati/nodo") Where CType(node, XmlElement).HasAttribute("function") Select CType(node, XmlElement).GetAttribute("function")
      Dim messaggio As String = ""

      Dim result As Boolean = True
      ' A function missing from the actions is listed once for every node that uses it, so repeats
      ' are possible.
      For Each a In collectionFunctionNodi
         If collectionFunctionAzioni.Where(Function(c) c = a).Select(Function(c) c).Count = 0 Then
            result = False
            messaggio = "  " & messaggio & a & vbCrLf
         End If

      Next
      If result = False Then
         MessageBox.Show(Me, GetResource("817") & vbCrLf & messaggio, GetResource("818"))
         ' The same text is added to messageCompile, so the failure also shows up in the compile
         ' report.
         messageCompile = messageCompile & GetResource("817") & vbCrLf & messaggio
      End If

      Return result
   End Function

   ''' <summary>
   ''' The start node is the one whose Id is -1 and whose text is "START". Nothing is returned when
   ''' no node matches.
   ''' </summary>
   Private Function FindStartNode() As ShapeNode
      Dim diagram = tabbeddiagramview_graph.Diagram
      For Each node In diagram.Nodes
         If node.Id = -1 And CType(node, ShapeNode).Text = "START" Then
            Return node
         End If
      Next
      Return Nothing
   End Function

   ''' <summary>
   ''' A BpmnDataBasedXor merge pops the last pending link from IFcase and jumps to its destination.
   ''' An "ifgoto" node follows one branch and pushes the other onto IFcase. When link 0 is labelled
   ''' "true", link 0 is followed and link 1 is pushed; otherwise link 1 is followed and link 0 is
   ''' pushed. END returns itself without being recorded. Any other node follows its first outgoing
   ''' link.
   ''' </summary>
   Private Function NextStep(ByVal node As ShapeNode) As ShapeNode
      Dim result As ShapeNode = Nothing
      If node.Shape.Id = "BpmnDataBasedXor" Then
         Dim temp As ShapeNode = IFcase.Last.Destination
         IFcase.Remove(IFcase.Last)
         result = temp
      ElseIf node.Tag = "ifgoto" Then
         Dim ifID As Integer
         If node.OutgoingLinks(0).Text = "true" Then
            ifID = 0
            IFcase.Add(node.OutgoingLinks(1))
         Else
            ifID = 1
            IFcase.Add(node.OutgoingLinks(0))
         End If

         result = TryCast(node.OutgoingLinks(ifID).Destination, ShapeNode)
      ElseIf node.Id = -1 And node.Text = "END" Then
         result = node
         Return node
      Else
         result = TryCast(node.OutgoingLinks(0).Destination, ShapeNode)
      End If
      ' When the chosen shape was already visited, this loop keeps moving through visited shapes
      ' until it reaches one that was not. Ordinary shapes follow link 0. At an "ifgoto" it takes
      ' the false link if that link is still pending in IFcase, and the true link otherwise.
      If shapes_simulation.Contains(result) Then
         Dim endwhile As Integer = 1

         While endwhile = 1

            Dim getIndex As Integer = 0
            Dim trueId As Integer = 0
            Dim falseId As Integer = 0
            If result.Tag = "ifgoto" Then
               If CType(result, ShapeNode).OutgoingLinks(0).Text = "true" Then
                  trueId = 0
                  falseId = 1
               Else
                  trueId = 1
                  falseId = 0
               End If


               If IFcase.Contains(CType(result, ShapeNode).OutgoingLinks(falseId)) Then
                  getIndex = falseId
               Else
                  getIndex = trueId
               End If
            End If

            ' The flag is cleared before moving on, so the last pass still advances result to the
            ' unvisited destination.
            If Not shapes_simulation.Contains(CType(result.OutgoingLinks(getIndex).Destination, ShapeNode)) Then
               endwhile = 0
            End If
            result = TryCast(result.OutgoingLinks(getIndex).Destination, ShapeNode)
         End While

      End If
      ' Recording the returned shape makes later calls skip past it.
      shapes_simulation.Add(result)
      Return result
   End Function
   Private Sub datagridview_register_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles datagridview_register.CellDoubleClick
      ' The row's bound item is looked up in lineslist. Its index and the watch form are passed to
      ' a modeless editor window.
      Dim index = lineslist.IndexOf(datagridview_register.CurrentRow.DataBoundItem())
      Dim frmSetRegisterValue As New frmSetRegister(lineslist, index, Me.frmWatch)
      frmSetRegisterValue.Show(Me)

   End Sub

   Private Sub radCollapsiblePanel1_Collapsed(sender As System.Object, e As System.EventArgs) Handles LogPanel.Collapsed
      LogButton.Text = "Show Log"
      ' Controls.Find searches nested controls. First throws if no SplitPanel6 exists. The panel
      ' is sized to the log panel's width minus 3.
      CType(Me.Controls.Find("SplitPanel6", True).First, SplitPanel).SizeInfo.AbsoluteSize = New System.Drawing.Size(LogPanel.Size.Width - 3, SplitPanel6.Size.Height)
      Me.Refresh()
   End Sub

   Private Sub radCollapsiblePanel1_Expanded(sender As System.Object, e As System.EventArgs) Handles LogPanel.Expanded
      LogButton.Text = "Hide Log"
      RiposizionaPannello3()
   End Sub
   Private Sub RiposizionaPannello3()
      ' The option is read only once and then cached in the nullable field. When overlay is on,
      ' the split panel is left at its current size.
      If Not OverlayLogPanel.HasValue Then
         OverlayLogPanel = f_letturaOpzioniBoolean("overlaplogpanel")
      End If
      If Not OverlayLogPanel Then
         CType(Me.Controls.Find("SplitPanel6", True).First, SplitPanel).SizeInfo.AbsoluteSize = New System.Drawing.Size(LogPanel.Size.Width - 3, SplitPanel6.Size.Height)
         Me.Refresh()
      End If

   End Sub

   ''' <summary>
   ''' Returns the value attribute of the last device/Firmware element, or an empty string if there
   ''' is none. No return type is declared, so the result is typed Object.
   ''' </summary>
   Private Function getFirmwareCode()
      Dim result As String = ""
      Dim docc As New XmlDocument()
      docc.XmlResolver = Nothing
      Dim namefilecontroller As String = My.Settings.DirectoryXml & "controller.xml"
      docc.Load(namefilecontroller)
      Dim x = docc.SelectNodes("device/Firmware")
      For Each valuecontroller As XmlElement In x
         result = valuecontroller.GetAttribute("value")
      Next
      Return result
   End Function

   Private Sub optionsButton_click()
      Dim x As New frmSettings()
      If x.ShowDialog(Me) = DialogResult.OK Then
         ' The option is read again so the next RiposizionaPannello3 call uses the new setting.
         OverlayLogPanel = f_letturaOpzioniBoolean("overlaplogpanel")
         mOptionClosed = True
         LogPanel.Collapse()

      End If
   End Sub

   Private Sub reloadComment(nodeParent As DiagramNode)
      ' Nodes with Id -1, which are START and END, get no comment.
      If Not nodeParent.Id = -1 Then
         Dim comment As New ShapeNode()
         Dim idNodoParent As String = CStr(nodeParent.Id)
         ' The comment is a 40x20 box placed 20 units to the right of its parent. Its id is
         ' "comment" plus the parent id, and it cannot take links.
         comment = tabbeddiagramview_graph.Diagram.Factory.CreateShapeNode(nodeParent.Bounds.X + 20, nodeParent.Bounds.Y, 40, 20)
         comment.Shape = Shape.FromId("rectangle")
         comment.AllowIncomingLinks = False
         comment.AllowOutgoingLinks = False
         Dim identifier As String = "comment" & idNodoParent
         comment.Id = identifier
         comment.Text = ""
         comment.AttachTo(nodeParent, CType(5, AttachToNode))
         ' The two nodes are attached to each other, and both groups auto-delete, so deleting
         ' either node also removes the other.
         nodeParent.AttachTo(comment, CType(7, AttachToNode))
         nodeParent.SubordinateGroup.AutoDeleteItems = True
         comment.SubordinateGroup.AutoDeleteItems = True
         comment.EnabledHandles = AdjustmentHandles.None
         ' This assignment replaces the previous one, so moving is the only adjustment allowed.
         comment.EnabledHandles = AdjustmentHandles.Move
         comment.HandlesStyle = CType(7, MindFusion.Diagramming.HandlesStyle)

         'a questo punto abbiamo il nodo parent e il nodo comment
         'recupero le azioni 
         Dim doc As New XmlDocument()
         doc.XmlResolver = Nothing
         Dim nomefile As String
         Try
            If devFirmware = "" Then
               nomefile = My.Settings.DirectoryXml & "DefaultDati.xml"
            Else
               nomefile = My.Settings.DirectoryXml & "DefaultDati-" & devFirmware & ".xml"
            End If
            doc.Load(nomefile)
         Catch exc As Exception
            MessageBox.Show(GetResource("807") & devFirmware)
            ' If loading fails, the method exits after the comment box has already been created
            ' and attached, so the box stays empty.
            Exit Sub
         End Try


         Dim collectionAzioni As XmlNodeList = doc.SelectNodes("dati/azioni/azione")
         Dim commento As String
         For Each azione As XmlElement In collectionAzioni

            ' Only actions whose function matches the parent's Tag are used.
            If azione.GetAttribute("function") = nodeParent.Tag Then 'seleziono l'azioni specifica
               Dim formlabels As XmlNodeList = azione.SelectNodes("form/label")
               For Each formelement As XmlElement In formlabels
                  If formelement.GetAttribute("inLabel") = "true" Then
                     Dim docGenerale As New XmlDocument()
                     docGenerale.XmlResolver = Nothing
                     Dim namefileDefault As String = My.Settings.DirectoryXml & "Dati.xml"
                     ' Dati.xml is loaded again for every label marked inLabel="true".
                     docGenerale.Load(namefileDefault)
                     Dim nodoinside As XmlNodeList = docGenerale.SelectNodes("dati/nodo")
                     For Each nodo As XmlElement In nodoinside
                        If nodo.GetAttribute("id") = nodeParent.Id.ToString() Then

                           For Each child As XmlElement In nodo
                              If formelement.GetAttribute("name") = child.GetAttribute("name") Then
                                 ' For each child of the node with the parent's id whose name
                                 ' matches the label, one line "name: value" is added.
                                 commento = commento & formelement.GetAttribute("name") & ": " & child.GetAttribute("value") & vbCrLf
                              End If
                           Next
                        End If
                     Next


                  End If
               Next
            End If
         Next
         comment.Text = commento

      End If
   End Sub

   Private Sub diagramm_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tabbeddiagramview_graph.MouseWheel
      Dim delta = e.Delta
      Dim meta = Me.tabbeddiagramview_graph.Size.Height
      ' Scrolling happens only while ScrollY is positive or when the wheel turns down. One notch
      ' gives a delta of 120, so ScrollY moves by 24: down for a negative delta, up for a positive
      ' one.
      If tabbeddiagramview_graph.ScrollY > 0 Or delta < 0 Then
         With tabbeddiagramview_graph
            .ScrollY = .ScrollY - (delta / 5)
         End With
      End If
   End Sub
End Class
