Imports System.Reflection
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.WinForms

''' <summary>
''' Compile and download, run to breakpoint, animate and the register panel, on diagrams built
''' as the drop and frmData build them, against the device stand-in.
''' </summary>
<Collection("device")>
Public Class CompileAndRunTests

    ''' <summary>
    ''' These flags find non-public instance members. The tests use them to reach frmDiagram's
    ''' private fields and handlers and TabbedDiagramView's CreateLink.
    ''' </summary>
    Private Const Privato As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    ''' <summary>
    ''' This is the fixture shared by the "device" collection. Only its Port is used, as the TCP
    ''' port that every connection in these tests dials on 127.0.0.1.
    ''' </summary>
    Private ReadOnly device As DeviceFixture

    ' The image of the program of BuildProgram, worked out from DefaultDati-9BA8.xml: 5 commands,
    ' no schedulers; records of move, call, ifgoto, return, Delay (next, code, function pointer,
    ' function number, length, Dest/false link, Break); then the function bytes of move (K_Long 5
    ' to UInt %R100, mask UInt 65535), ifgoto (%R100 > K_Long 7) and Delay (3).
    Private Shared ReadOnly Immagine As Byte() = {
        5, 0, 0, 0,
        1, 0, 9, 64, 0, 1, 0, 13, 0, 0, 0, 0,
        0, 0, 1, 77, 0, 2, 0, 0, 0, 2, 0, 0,
        4, 0, 4, 77, 0, 3, 0, 11, 0, 0, 0, 1,
        0, 0, 5, 88, 0, 4, 0, 0, 0, 0, 0, 0,
        3, 0, 17, 88, 0, 5, 0, 1, 0, 0, 0, 0,
        6, 5, 0, 0, 0, 0, 100, 0, 0, 255, 255, 0, 0,
        0, 100, 0, 0, 0, 2, 6, 7, 0, 0, 0,
        3}

    Public Sub New(device As DeviceFixture)
        ' xUnit passes the collection fixture in, and keeping it here lets each test reach the
        ' same device.
        Me.device = device
    End Sub

    Private Function StartConnected() As frmDiagram
        ' Fresh data is set up before the window opens. Connect must then answer "Connected"
        ' before anything else is set up, or the assertion ends the test there.
        TestEnv.FreshData()
        Dim main = Ui.StartOffline()
        Assert.Equal("Connected", Generic.Connect(Miralor.Device.ConnectionType.SocketTcp, "127.0.0.1", device.Port.ToString(), "2000", "", "", "1"))
        ' Every later value uses the same loopback address and device port as Connect, so
        ' XMLController and the Device put into Generic.ultimoDeviceCollegato name the endpoint
        ' that was just connected.
        Generic.XMLController("127.0.0.1", device.Port.ToString(), "2000", 1, "9BA8", "TCP")
        Generic.ultimoDeviceCollegato = New Miralor.Device(Miralor.Device.ConnectionType.SocketTcp, "1", "127.0.0.1", device.Port.ToString(), "", "", 0, 0, 0, 0, 0, "")
        Return main
    End Function

    Private Sub Ribbon(main As frmDiagram, command As String)
        ' ClickMenu is handed a new Button whose Tag holds the command name, so a ribbon command
        ' runs by its tag without looking up the ribbon item.
        main.ClickMenu(New Button With {.Tag = command}, EventArgs.Empty)
    End Sub

    Private Function Campo(main As frmDiagram, nome As String) As Object
        ' GetField gives Nothing for a name that frmDiagram does not declare as a non-public
        ' instance field. GetValue on Nothing then throws NullReferenceException, so a misspelt
        ' name fails the test at once.
        Return GetType(frmDiagram).GetField(nome, Privato).GetValue(main)
    End Function

    ''' <summary>
    ''' A block dropped on the current page (as the drop makes it) and saved by frmData: labels
    ''' "Name=value" or "Name=value:type", then Break (0 unless given) and Comment.
    ''' </summary>
    Private Function Blocco(main As frmDiagram, funzione As String, id As Integer, ParamArray etichette As String()) As ShapeNode
        ' The block goes on the page shown now, 20 high, with its top at 20 + 10 * (id Mod 10).
        ' For example, id 13 sits at 50 and id 14 at 60.
        Dim node = main.tabbeddiagramview_graph.Diagram.Factory.CreateShapeNode(40, 20 + 10 * (id Mod 10), 20, 20)
        node.Shape = Shape.FromId("rectangle")
        ' The same id is written below as the id attribute of the nodo element, which pairs the
        ' block with its saved labels.
        node.Tag = funzione
        node.Id = id
        ' The setting and the file name are joined with no separator, so DirectoryXml must end in
        ' one. Each call loads Dati.xml, adds one nodo and saves at once, so the file holds every
        ' block made so far.
        Dim file = Global.Miralor.My.MySettings.Default.DirectoryXml & "Dati.xml"
        Dim dati = XDocument.Load(file)
        Dim nodo As New XElement("nodo", New XAttribute("function", funzione), New XAttribute("id", id))
        ' The defaults come after the given labels, and the check below keeps only the first label
        ' of each name. So a given Break=1 stays and the default Break=0 is skipped, while a block
        ' with no Break gets Break=0 and an empty Comment.
        For Each e In etichette.Concat({"Break=0", "Comment="})
            ' The name is the text before the first "=", and the value is everything after it,
            ' split at ":" into value and type. "Source=5:6" gives value 5 and type 6,
            ' "Operator==" gives name Operator and value "=", and "Comment=" gives an empty value
            ' with no type. Parts after a second ":" are dropped.
            Dim nome = e.Split("="c)(0), valore = e.Substring(nome.Length + 1).Split(":"c)
            If nodo.Elements("label").Any(Function(l) l.Attribute("name").Value = nome) Then Continue For
            Dim label As New XElement("label", New XAttribute("name", nome), New XAttribute("value", valore(0)))
            If valore.Length > 1 Then label.Add(New XAttribute("type", valore(1)))
            nodo.Add(label)
        Next
        dati.Root.Add(nodo)
        dati.Save(file)
        Return node
    End Function

    ''' <summary>A link drawn by the user: the view offers it to LinkCreating, then adds it.</summary>
    Private Sub Collega(main As frmDiagram, da As DiagramNode, a As DiagramNode)
        ' CreateLink takes the source and target nodes, passed here as the argument array of
        ' Invoke.
        GetType(TabbedDiagramView).GetMethod("CreateLink", Privato).Invoke(main.tabbeddiagramview_graph, {da, a})
    End Sub

    Private Function Marcatore(main As frmDiagram, testo As String) As ShapeNode
        ' START and END markers are told apart from blocks by an Id of "-1". Only the current
        ' page's diagram is searched, so after NuovaPagina this finds the new page's markers, and
        ' First throws if the page has no marker with that text.
        Return main.tabbeddiagramview_graph.Diagram.Nodes.OfType(Of ShapeNode)().First(Function(n) CStr(n.Id) = "-1" AndAlso n.Text = testo)
    End Function

    ''' <summary>A page opened as a call block opens it (default_call.xml: START, return, END).</summary>
    Private Function NuovaPagina(main As frmDiagram, titolo As String) As DiagramPage
        ' Title and Tag both hold the name that a call block's Dest label gives, as in "Dest=sub".
        Dim pagina As New DiagramPage With {.Title = titolo, .Tag = titolo}
        main.tabbeddiagramview_graph.Document.Pages.Add(pagina)
        main.tabbeddiagramview_graph.CurrentPage = pagina
        ' CurrentPage is set first. The private page-changed handler is then called directly, with
        ' the template file name as its third argument, and that fills the new page from the
        ' template.
        GetType(frmDiagram).GetMethod("TabbedDiagramView_GraphCurrentPageChanged", Privato).Invoke(main, {Nothing, New DiagramPageEventArgs(pagina), "default_call.xml"})
        Return pagina
    End Function

    ''' <summary>
    ''' main: START, move, call "sub", END. sub: START, ifgoto (Break) true to Delay then return,
    ''' false to END. Returns the blocks in compile order.
    ''' </summary>
    Private Function BuildProgram(main As frmDiagram) As ShapeNode()
        ' Ids 11 to 14 stay distinct over both pages. The ":6" and ":0" suffixes become the type
        ' attribute of each label.
        Dim mossa = Blocco(main, "move", 11, "Source=5:6", "Dest=100:0", "Mask=65535:0")
        Dim chiamata = Blocco(main, "call", 12, "Dest=sub")
        Collega(main, Marcatore(main, "START"), mossa)
        Collega(main, mossa, chiamata)
        Collega(main, chiamata, Marcatore(main, "END"))
        ' From here on Blocco, Marcatore and Collega act on the "sub" page, because NuovaPagina
        ' made it current.
        NuovaPagina(main, "sub")
        ' Blocco does not make the return block: it is the one the template put on the page, found
        ' by its Tag, and First throws if there is none.
        Dim ritorno = main.tabbeddiagramview_graph.Diagram.Nodes.OfType(Of ShapeNode)().First(Function(n) CStr(n.Tag) = "return")
        Dim se = Blocco(main, "ifgoto", 13, "Source1=100:0", "Operator=>", "Source2=7:6", "Break=1")
        Dim attesa = Blocco(main, "Delay", 14, "Delay=3")
        Collega(main, Marcatore(main, "START"), se)
        ' Order matters here. The ifgoto's first link is its true branch and the second its false
        ' one, and case 815 shows that a single link is refused.
        Collega(main, se, attesa)
        Collega(main, se, Marcatore(main, "END"))
        Collega(main, attesa, ritorno)
        ' This is the compile's numbering: the main page's blocks first, then the sub page with
        ' the template's return before the Delay. Index 2, the ifgoto, is the command the run test
        ' expects at its breakpoint.
        Return {mossa, chiamata, se, ritorno, attesa}
    End Function

    Private Function Evidenziato(main As frmDiagram) As ShapeNode
        ' A block counts as highlighted when it has a solid orange brush, on any page.
        ' FirstOrDefault gives Nothing while no block is highlighted, and the polling loops below
        ' wait on that.
        Return main.tabbeddiagramview_graph.Document.Pages.SelectMany(Function(p) p.Nodes.OfType(Of ShapeNode)()).FirstOrDefault(
            Function(n) TypeOf n.Brush Is MindFusion.Drawing.SolidBrush AndAlso CType(n.Brush, MindFusion.Drawing.SolidBrush).Color = Drawing.Color.Orange)
    End Function

    <Fact>
    Public Sub CompileLaysOutTheProgramImage()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Dim main = Ui.StartOffline()
                   Dim blocchi = BuildProgram(main)
                   ' No connection is made in this test, so the compile runs offline. Pump runs
                   ' before Ui.Messages is read, as in every test here that checks messages after
                   ' a command.
                   Ribbon(main, "Compila")
                   Ui.Pump()
                   Assert.Contains(Ui.Messages, Function(m) m.Contains(Generic.GetResource("801")))
                   ' After compiling, offsetFunz equals the image length. Only that many leading
                   ' bytes of VetRAM are compared, so bytes past the image go unchecked.
                   Assert.Equal(Immagine.Length, CInt(Campo(main, "offsetFunz")))
                   Assert.Equal(Immagine, CType(Campo(main, "VetRAM"), Byte()).Take(Immagine.Length).ToArray())
                   ' Comparing with BuildProgram's array checks both which blocks were compiled
                   ' and their order. START and END are not among them.
                   Assert.Equal(blocchi, CType(Campo(main, "nodes"), DiagramNodeCollection).Cast(Of ShapeNode)().ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub CompileRefusesABrokenDiagram()
        ' Each case: a diagram that breaks one rule, and the message the compile shows.
        Dim casi As New List(Of Tuple(Of Action(Of frmDiagram), Func(Of String)))
        ' 819: a call to a page that is not there.
        casi.Add(Tuple.Create(Of Action(Of frmDiagram), Func(Of String))(
                 Sub(m)
                     ' No "sub" page is made, so the call names a missing page. The message is
                     ' formatted with the block id "11" and the page name.
                     Dim c = Blocco(m, "call", 11, "Dest=sub")
                     Collega(m, Marcatore(m, "START"), c)
                     Collega(m, c, Marcatore(m, "END"))
                 End Sub, Function() String.Format(Generic.GetResource("819"), "11", "sub")))
        ' 821: a page no call uses.
        casi.Add(Tuple.Create(Of Action(Of frmDiagram), Func(Of String))(
                 Sub(m) NuovaPagina(m, "altro"), Function() String.Format(Generic.GetResource("821"), "altro")))
        ' 817: a block of a function the model does not have (a diagram made for another model).
        casi.Add(Tuple.Create(Of Action(Of frmDiagram), Func(Of String))(
                 Sub(m)
                     ' Only the Break and Comment labels from Blocco's defaults are written for
                     ' this block.
                     Dim b = Blocco(m, "Encoder", 11)
                     Collega(m, Marcatore(m, "START"), b)
                     Collega(m, b, Marcatore(m, "END"))
                 End Sub, Function() Generic.GetResource("817")))
        ' 813: a block not linked to the rest.
        casi.Add(Tuple.Create(Of Action(Of frmDiagram), Func(Of String))(
                 Sub(m)
                     Dim b = Blocco(m, "move", 11, "Source=1:6", "Dest=100:0")
                     ' This Delay has no link at all, in or out.
                     Blocco(m, "Delay", 12, "Delay=1")
                     Collega(m, Marcatore(m, "START"), b)
                     Collega(m, b, Marcatore(m, "END"))
                 End Sub, Function() Generic.GetResource("813")))
        ' 814: a block linked onward but never reached.
        casi.Add(Tuple.Create(Of Action(Of frmDiagram), Func(Of String))(
                 Sub(m)
                     Dim b = Blocco(m, "move", 11, "Source=1:6", "Dest=100:0")
                     Dim d = Blocco(m, "Delay", 12, "Delay=1")
                     Collega(m, Marcatore(m, "START"), b)
                     Collega(m, b, Marcatore(m, "END"))
                     ' The Delay links into the move, but nothing links to the Delay, so it has a
                     ' way onward but no way in.
                     Collega(m, d, b)
                 End Sub, Function() Generic.GetResource("814")))
        ' 815: an ifgoto with only its true branch.
        casi.Add(Tuple.Create(Of Action(Of frmDiagram), Func(Of String))(
                 Sub(m)
                     ' "Operator==" stores the operator "=". The ifgoto has only one outgoing
                     ' link, to END.
                     Dim s = Blocco(m, "ifgoto", 11, "Source1=100:0", "Operator==", "Source2=1:6")
                     Collega(m, Marcatore(m, "START"), s)
                     Collega(m, s, Marcatore(m, "END"))
                 End Sub, Function() Generic.GetResource("815")))

        Ui.Run(Sub()
                   For Each caso In casi
                       ' Every case starts on fresh data in a new window, and that window is
                       ' disposed at the end of its pass, so one broken diagram cannot carry into
                       ' the next.
                       TestEnv.FreshData()
                       Dim main = Ui.StartOffline()
                       caso.Item1.Invoke(main)
                       ' Messages shown while the diagram was built are cleared, so the checks see
                       ' only what the compile shows.
                       Ui.Messages.Clear()
                       Ribbon(main, "Compila")
                       Ui.Pump()
                       ' The expected text is built only now, after the window is open. Trim lets
                       ' a resource with leading or trailing spaces still match inside the shown
                       ' message.
                       Dim atteso As String = caso.Item2.Invoke()
                       Assert.Contains(Ui.Messages, Function(m) m.Contains(atteso.Trim()))
                       ' Every refused compile also shows message 802 besides its own reason.
                       Assert.Contains(Ui.Messages, Function(m) m.Contains(Generic.GetResource("802")))
                       main.Dispose()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub DownloadedProgramRunsToItsBreakpoint()
        Ui.Run(Sub()
                   Dim main = StartConnected()
                   Dim blocchi = BuildProgram(main)
                   ' The handler is registered before the Download command, so it runs on the
                   ' download window when that window is shown. It picks the application only, no
                   ' logger, then clicks Download.
                   Ui.WhenShown(Of frmDownload)(Sub(f)
                                                    f.Application_checkbox.Checked = True
                                                    f.Logger_checkbox.Checked = False
                                                    f.Download_btn.PerformClick()
                                                End Sub)
                   Ribbon(main, "Download")
                   ' The device's EEPROM from address &H200 must hold exactly the compiled image,
                   ' byte for byte.
                   Assert.Equal(Immagine, Generic.readEprom("1", &H200, Immagine.Length).ToArray())

                   Ribbon(main, "RunTB")
                   ' The run gets up to 5 seconds, polled every 50 ms, to stop at the breakpoint.
                   ' If it never stops, Evidenziato stays Nothing and Assert.Same fails.
                   Dim fine = DateTime.Now.AddSeconds(5)
                   While Evidenziato(main) Is Nothing AndAlso DateTime.Now < fine
                       Ui.Pump(50)
                   End While
                   ' The ifgoto (command 2) holds the breakpoint.
                   Assert.Same(blocchi(2), Evidenziato(main))
                   ' Register 3 is read as two bytes, high byte first, so {0, 2} is the value 2,
                   ' the ifgoto's command number.
                   Assert.Equal(New Byte() {0, 2}, Generic.ReadRegister("1", 3, 1).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub AnimateWalksBothBranchesOfAnIfgotoToEnd()
        Ui.Run(Sub()
                   Dim main = StartConnected()
                   ' START, ifgoto: true to move, which loops back to the ifgoto; false to Delay, then END.
                   Dim se = Blocco(main, "ifgoto", 11, "Source1=100:0", "Operator=<", "Source2=3:6")
                   Dim mossa = Blocco(main, "move", 12, "Source=1:6", "Dest=100:0")
                   Dim attesa = Blocco(main, "Delay", 13, "Delay=1")
                   Collega(main, Marcatore(main, "START"), se)
                   Collega(main, se, mossa)
                   Collega(main, se, attesa)
                   Collega(main, mossa, se)
                   Collega(main, attesa, Marcatore(main, "END"))

                   ' The real ribbon item tagged "Animate" is found through every tab and group.
                   ' The same item is clicked twice: once to start the animation and once to stop
                   ' it.
                   Dim pulsante = main.ribbonbar_toolbar.CommandTabs.SelectMany(Function(t) t.Items).SelectMany(Function(g) g.Items).First(Function(b) CStr(b.Tag) = "Animate")
                   main.ClickMenu(pulsante, EventArgs.Empty)
                   Dim percorso As New List(Of ShapeNode)
                   Dim fine = DateTime.Now.AddSeconds(8)
                   ' This polls every 20 ms, for up to 8 seconds, until END is the last block
                   ' recorded.
                   While DateTime.Now < fine AndAlso (percorso.Count = 0 OrElse percorso.Last().Text <> "END")
                       Dim n = Evidenziato(main)
                       ' A block is added only when the highlight moves to a different block. So a
                       ' block held over many polls counts once, and polls with no highlight add
                       ' nothing.
                       If n IsNot Nothing AndAlso (percorso.Count = 0 OrElse percorso.Last() IsNot n) Then percorso.Add(n)
                       Ui.Pump(20)
                   End While
                   ' The second click stops the animation. The private threadAnimate field is then
                   ' read and given up to 5 seconds to end.
                   main.ClickMenu(pulsante, EventArgs.Empty)
                   Dim filo = CType(Campo(main, "threadAnimate"), Threading.Thread)
                   fine = DateTime.Now.AddSeconds(5)
                   While filo.IsAlive AndAlso DateTime.Now < fine
                       Ui.Pump(50)
                   End While

                   ' The ifgoto appears once: after the move, the highlight goes to the Delay
                   ' rather than back along the move's link, and that is how both branches get
                   ' walked.
                   Assert.Equal(New ShapeNode() {Marcatore(main, "START"), se, mossa, attesa, Marcatore(main, "END")}, percorso.ToArray())
                   Assert.False(filo.IsAlive)
                   ' Once stopped, no block is left orange.
                   Assert.Null(Evidenziato(main))
               End Sub)
    End Sub

    <Fact>
    Public Sub SetRegisterWritesTheDeviceOnlyForAnEditableRegister()
        Ui.Run(Sub()
                   Dim main = StartConnected()
                   Dim griglia = main.datagridview_register
                   Dim apri = Function(riga As Integer) As frmSetRegister
                                  ' DataGridView refuses an invisible cell as CurrentCell, so the
                                  ' first visible cell of the row is taken. The double-click
                                  ' handler is then called for column 0 of that row, and the
                                  ' newest open frmSetRegister is returned.
                                  griglia.CurrentCell = griglia.Rows(riga).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
                                  GetType(frmDiagram).GetMethod("datagridview_register_CellDoubleClick", Privato).Invoke(main, {griglia, New DataGridViewCellEventArgs(0, riga)})
                                  Ui.Pump()
                                  Return Application.OpenForms.OfType(Of frmSetRegister)().Last()
                              End Function

                   ' Grid row 10 is register 10, as the device read below shows.
                   Dim modulo = apri(10)
                   modulo.txtValue.Text = "-5"
                   modulo.btnOK.PerformClick()
                   ' -5 is stored as the 16-bit value 65531, which reads back high byte first as
                   ' FF FB.
                   Assert.Equal(New Byte() {&HFF, &HFB}, Generic.ReadRegister("1", 10, 1).ToArray())
                   ' Register 11 is changed on the device directly, not through the form, so the
                   ' refresh must read the device for row 11 to show 1234.
                   Generic.WriteRegister("1", 11, 1234)
                   main.RefreshButton.PerformClick()
                   ' ShowVal shows register 10 as signed: -5 rather than 65531.
                   Assert.Equal("-5", CStr(griglia.Rows(10).Cells("ShowVal").Value))
                   Assert.Equal("1234", CStr(griglia.Rows(11).Cells("ShowVal").Value))

                   ' Register 3 (the current command) is not editable: the form offers no OK and
                   ' writes nothing.
                   Dim prima = Generic.ReadRegister("1", 3, 1).ToArray()
                   modulo = apri(3)
                   Assert.False(modulo.btnOK.Enabled)
                   ' ScriviValore returns False for this register, and the reads before and after
                   ' match, so nothing reached the device.
                   Assert.False(modulo.ScriviValore("7"))
                   Assert.Equal(prima, Generic.ReadRegister("1", 3, 1).ToArray())
               End Sub)
    End Sub

End Class
