Imports System.Windows.Forms

''' <summary>frmSearch against the device stand-in: TCP connect, discovery, Set as controller, Set IP.</summary>
<Collection("device")>
Public Class SearchTests

    ''' <summary>
    ''' An xUnit collection fixture: one device process serves every test class in the "device"
    ''' collection, and tests in that collection do not run in parallel. State a test changes on the
    ''' device therefore carries over to the next test.
    ''' </summary>
    Private ReadOnly device As DeviceFixture

    ''' <summary>
    ''' xUnit passes the shared fixture to the constructor.
    ''' </summary>
    Public Sub New(device As DeviceFixture)
        Me.device = device
    End Sub

    Private Function ControllerXml() As String
        ' Reads the controller file as raw text, so a before/after comparison catches any change
        ' at all.
        Return IO.File.ReadAllText(Global.Miralor.My.MySettings.Default.DirectoryXml & "controller.xml")
    End Function

    ''' <summary>
    ''' Polls cond for up to 5 seconds, pumping messages in 50 ms steps. On timeout it simply
    ''' returns and leaves the failure to the caller's assertions.
    ''' </summary>
    Private Sub WaitFor(cond As Func(Of Boolean))
        Dim until = DateTime.Now.AddSeconds(5)
        While Not cond() AndAlso DateTime.Now < until
            Ui.Pump(50)
        End While
    End Sub

    ''' <summary>Opens frmSearch, binds 127.0.0.1 and searches 127.0.0.1 until the stand-in shows.</summary>
    Private Function Discover(Optional f As frmSearch = Nothing) As frmSearch
        ' With no form given, it builds and binds a new frmSearch. With a form given, the binding
        ' is kept and only the search is repeated.
        If f Is Nothing Then
            TestEnv.FreshData()
            Generic.language = "english"
            Tabella_caratteri.carica_tabelle() ' as frmMain's Load does before it opens frmSearch
            f = New frmSearch()
            f.Show()
            ' Selects the search page before using its controls.
            f.RadPageView1.SelectedPage = f.RadPageViewPage1
            ' Mono's host entry holds no loopback address here: list it, as on a host that has it.
            If Not f.Bind_list.Nodes.Any(Function(n) n.Text = "127.0.0.1") Then f.Bind_list.Nodes.Add("127.0.0.1")
            f.Bind_list.Nodes.First(Function(n) n.Text = "127.0.0.1").Selected = True
            f.Bind_btn.PerformClick()
        End If
        f.radtetxbox_searchmask.Text = "127.0.0.1"
        f.radbutton_search.PerformClick()
        ' Waits until the first device node has its five detail lines (IP, MAC, Mask, Modbus
        ' Address, Init), as the discovery test checks.
        WaitFor(Function() f.radtreeview_controller.Nodes.Count > 0 AndAlso f.radtreeview_controller.Nodes(0).Nodes.Count = 5)
        Return f
    End Function

    ''' <summary>Answers the next InputBox with the given text.</summary>
    Private Sub AnswerInput(text As String)
        ' Polls every 30 ms for a visible form whose type is exactly Form, which excludes
        ' frmSearch and the program's other Form subclasses. It fills that form's first TextBox
        ' and sets DialogResult to OK, which closes a modal form. Call it before the click that
        ' opens the box, because that click blocks until the box closes.
        Dim timer As New Timer With {.Interval = 30}
        AddHandler timer.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType() Is GetType(Form) AndAlso x.Visible)
                                   If box IsNot Nothing Then
                                       timer.Stop()
                                       box.Controls.OfType(Of TextBox)().First().Text = text
                                       box.DialogResult = DialogResult.OK
                                   End If
                               End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub TcpConnectWritesTheControllerFileAndClosesWithOk()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Generic.language = "english"
                   ' ShowDialog blocks, so the answer is registered first. It fills the IP and the
                   ' fixture's port, which changes per run, and presses OK.
                   Dim f As New frmSearch()
                   Ui.WhenShown(Of frmSearch)(Sub(s)
                                                  s.txt_IP.Text = "127.0.0.1"
                                                  s.txt_port.Text = device.Port.ToString()
                                                  s.radbutton_ok.PerformClick()
                                              End Sub)
                   Assert.Equal(DialogResult.OK, f.ShowDialog())
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("Connected"))
                   Dim d = XDocument.Load(Global.Miralor.My.MySettings.Default.DirectoryXml & "controller.xml").Root
                   ' IP and Port must echo what was typed. Address and Firmware must match the
                   ' values asserted here.
                   Assert.Equal("127.0.0.1", d.Element("IP").@value)
                   Assert.Equal(device.Port.ToString(), d.Element("Port").@value)
                   Assert.Equal("1", d.Element("Address").@value)
                   Assert.Equal("9BA8", d.Element("Firmware").@value)
               End Sub)
    End Sub

    <Fact>
    Public Sub DiscoveryShowsTheDeviceInTheTree()
        Ui.Run(Sub()
                   Dim f = Discover()
                   Try
                       Dim node = f.radtreeview_controller.Nodes(0)
                       ' The root node reads "<IP>><name>".
                       Assert.Equal("127.0.0.1>MIRALOR", node.Text)
                       ' Init is the device's run state, which the other tests change.
                       Assert.Equal({"IP: 127.0.0.1", "MAC: 00-11-22-33-44-55", "Mask: 255.255.255.0", "Modbus Address: 1"},
                                    node.Nodes.Select(Function(n) n.Text).Take(4).ToArray())
                       Assert.StartsWith("Init: ", node.Nodes(4).Text)
                   Finally
                       f.Close()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SetAsControllerOnARefusedConnectionLeavesTheControllerFile()
        Ui.Run(Sub()
                   Dim f = Discover()
                   Try
                       Dim before = ControllerXml()
                       ' Selects the device's second detail line (index 1, the MAC line) rather
                       ' than the device node itself.
                       f.radtreeview_controller.SelectedNode = f.radtreeview_controller.Nodes(0).Nodes(1)
                       f.setascontroller_item.PerformClick()
                       Assert.Contains(Ui.Messages, Function(m) m.Contains("Socket Timeout"))
                       Assert.DoesNotContain(Ui.Messages, Function(m) m.Contains("Device set as controller."))
                       ' A refused connection must leave controller.xml unchanged and keep the
                       ' form open, with no success message.
                       Assert.Equal(before, ControllerXml())
                       Assert.True(f.Visible)
                   Finally
                       f.Close()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SetIpAddressIsTakenByTheDeviceWithThatMac()
        ' The setting is written before Run, outside the test thread.
        Global.Miralor.My.MySettings.Default.SetIpAddress = "127.0.0.1"
        Ui.Run(Sub()
                   Dim f = Discover()
                   Try
                       f.radtreeview_controller.SelectedNode = f.radtreeview_controller.Nodes(0)
                       ' The answer is queued before the click because the input box blocks the
                       ' click until it closes.
                       AnswerInput("127.0.0.42")
                       f.setipaddress_item.PerformClick()
                       ' Searches again with the same bound form to read the device's new IP.
                       Discover(f)
                       Assert.Equal("IP: 127.0.0.42", f.radtreeview_controller.Nodes(0).Nodes(0).Text)
                       f.radtreeview_controller.SelectedNode = f.radtreeview_controller.Nodes(0)
                       ' Sets the IP back to 127.0.0.1. The device is shared by the collection,
                       ' and other tests search and connect at that address.
                       AnswerInput("127.0.0.1")
                       f.setipaddress_item.PerformClick()
                       Discover(f)
                       Assert.Equal("IP: 127.0.0.1", f.radtreeview_controller.Nodes(0).Nodes(0).Text)
                   Finally
                       f.Close()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub BadAddressesAreRefused()
        Ui.Run(Sub()
                   Dim f = Discover()
                   Try
                       ' "300.1.2" has only three parts, and 300 is above 255.
                       f.radtetxbox_searchmask.Text = "300.1.2"
                       f.radbutton_search.PerformClick()
                       Assert.Contains(Ui.Messages, Function(m) m.Contains("Invalid search address."))

                       f.RadPageView1.SelectedPage = f.RadPageViewPage2
                       f.txt_IP.Text = "300.1.1.1"
                       ' An out-of-range IP fails validation and turns the box light pink. A valid
                       ' IP then passes validation.
                       Assert.False(f.ValidateChildren())
                       Assert.Equal(System.Drawing.Color.LightPink, f.txt_IP.TextBoxElement.BackColor)
                       f.txt_IP.Text = "10.0.0.1"
                       Assert.True(f.ValidateChildren())

                       f.txt_IP.Text = ""
                       ' OK with an empty IP shows a message instead of closing the form.
                       f.radbutton_ok.PerformClick()
                       Assert.Contains(Ui.Messages, Function(m) m.Contains("Enter the IP address."))
                       Assert.True(f.Visible)
                   Finally
                       f.Close()
                   End Try
               End Sub)
    End Sub

End Class
