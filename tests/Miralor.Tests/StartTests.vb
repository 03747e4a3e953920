''' <summary>The program's start and the data files it reads.</summary>
Public Class StartTests

    <Fact>
    Public Sub OfflineStartOpensTheEditorWithTheMainPage()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Dim main = Ui.StartOffline()
                   Assert.True(main.Visible)
                   Dim page = main.tabbeddiagramview_graph.CurrentPage
                   Assert.Equal("main", page.Title)
                   Dim texts = page.Nodes.OfType(Of MindFusion.Diagramming.ShapeNode)().Select(Function(n) n.Text).ToList()
                   Assert.Contains("START", texts)
                   Assert.Contains("END", texts)
                   Assert.NotEmpty(main.ribbonbar_toolbar.CommandTabs)
                   ' Expects the first control on each palette page to be a ListView. CType throws
                   ' otherwise.
                   Dim palette = main.radpageview_shapelist.Pages.SelectMany(Function(p) CType(p.Controls(0), ListView).Items.Cast(Of ListViewItem)()).Select(Function(i) i.ImageKey).ToList()
                   Dim shipped = XDocument.Load(Global.Miralor.My.MySettings.Default.DirectoryXml & "Shapes.xml").Descendants("item").Select(Function(i) i.@function)
                   ' Both lists are sorted, so order does not matter but duplicates still count:
                   ' the palette must offer each function from Shapes.xml exactly as often as the
                   ' file lists it.
                   Assert.Equal(shipped.OrderBy(Function(x) x), palette.OrderBy(Function(x) x))
                   Assert.NotEmpty(main.datagridview_register.Rows)
                   Dim controller = XDocument.Load(Global.Miralor.My.MySettings.Default.DirectoryXml & "controller.xml")
                   ' Only the last Firmware element in controller.xml is checked.
                   Assert.Equal("9BA8", controller.Root.Elements("Firmware").Last().@value)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheStartDialogListsTheShippedModel()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Dim m As New frmMain()
                   m.Show()
                   ' At least one device model in the start dialog's list must end in " - 9BA8".
                   Assert.Contains(m.ComboBox_DevXml.Items.Cast(Of Object)(), Function(i) i.ToString().EndsWith(" - 9BA8"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TextsComeInTheChosenLanguage()
        ' No Ui.Run is needed here, since GetResource opens no window. Generic.language is shared
        ' state, so the test switches it back to english at the end.
        TestEnv.FreshData()
        Generic.language = "italian"
        Assert.Equal("Dispositivo non connesso.", Generic.GetResource("810"))
        Generic.language = "english"
        Assert.Equal("Device not connected.", Generic.GetResource("810"))
    End Sub

    <Fact>
    Public Sub PrintShowsThePreviewAndAboutTheVersion()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Dim main = Ui.StartOffline()
                   Dim preview As String = Nothing
                   ' Print is expected to show a modal form. The timer catches the first visible
                   ' modal form, keeps its title and closes it, which lets ClickMenu return.
                   Dim timer As New Timer With {.Interval = 30}
                   AddHandler timer.Tick, Sub()
                                              Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.Modal)
                                              If f IsNot Nothing Then
                                                  timer.Stop()
                                                  preview = f.Text
                                                  f.Close()
                                              End If
                                          End Sub
                   timer.Start()
                   main.ClickMenu(New Button With {.Tag = "Print"}, EventArgs.Empty)
                   Assert.Contains("preview", preview, StringComparison.OrdinalIgnoreCase)
                   main.ClickMenu(New Button With {.Tag = "About"}, EventArgs.Empty)
                   ' About is found in OpenForms after ClickMenu returns, so it is not shown
                   ' modally. Single throws unless exactly one frmAbout is open.
                   Dim about = Application.OpenForms.OfType(Of frmAbout)().Single()
                   ' The label must show the program assembly's full version after "Vers. ".
                   Assert.Equal("Vers. " & GetType(frmAbout).Assembly.GetName().Version.ToString(), about.RadLabel2.Text)
               End Sub)
    End Sub

End Class
