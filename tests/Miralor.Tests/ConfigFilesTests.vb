Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports System.Xml.Serialization

''' <summary>
''' Variables, scheduler, display pages and tables: each window opened from the ribbon,
''' its edits written to its file on close and read back when it opens again.
''' </summary>
Public Class ConfigFilesTests

    ''' <summary>Clicks a command of the ribbon and gives the window it opens.</summary>
    Private Function Open(Of T As Form)(main As frmDiagram, menu As String) As T
        ' The command goes to ClickMenu on a new Button tagged with its name. The newest open form
        ' of type T is returned, and Last throws if the command opened none.
        main.ClickMenu(New Button With {.Tag = menu}, EventArgs.Empty)
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>Types text into a box key by key, as the user does.</summary>
    Private Sub Type(box As TextBoxBase, text As String)
        ' WndProc is taken from TextBox, so box must be a TextBox or derive from it. Each
        ' character goes in as a WM_CHAR message (&H102) carrying its code, through the box's own
        ' key handling, so limits such as MaxLength apply where setting Text would skip them.
        ' Reading Handle creates the window if it is not there yet.
        Dim wndProc = GetType(TextBox).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each c In text
            wndProc.Invoke(box, {Message.Create(box.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
        Next
    End Sub

    ''' <summary>Answers the next open or save file dialog with a full path.</summary>
    Private Sub AnswerFileDialog(path As String)
        ' This is started before the button that opens the dialog. It ticks every 30 ms until a
        ' visible form whose type is named DialogForm appears.
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 30}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible)
                                   If f Is Nothing Then Return
                                   ' Stopping first means the dialog is answered once, even if it
                                   ' stays open for another tick. The path goes into the first
                                   ' drop-down-style combo box, and then the accept button is
                                   ' clicked.
                                   timer.Stop()
                                   f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                                   CType(f.AcceptButton, Button).PerformClick()
                               End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub VariablesStringsAndTextsComeBackUnchanged()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Generic.language = "english"
                   Dim main = Ui.StartOffline()
                   Dim f = Open(Of frmVariabili)(main, "Variables")
                   f.listVariables.CurrentRow = f.listVariables.Rows(3)
                   ' The "&" in each saved text checks that the files written on close keep it and
                   ' give it back unchanged.
                   f.txtLabel.Text = "Pump & valve"
                   f.btnSave.PerformClick()
                   ' An empty location is refused before any field of the variable changes.
                   f.txtLabel.Text = "Lost"
                   f.txtLocationReg.Text = ""
                   f.btnSave.PerformClick()
                   ' Pages(1) holds the strings and Pages(2) the texts, and each has its own list,
                   ' fields and save button.
                   f.Variables.SelectedPage = f.Variables.Pages(1)
                   f.listStrings.CurrentRow = f.listStrings.Rows(2)
                   ' The box is emptied first and then typed into key by key, so its length limit
                   ' applies. The text is 32 characters long, and the last one, "!", does not fit.
                   f.txtString.Text = ""
                   Type(f.txtString, "On & off, then on again & again!")
                   f.btnSaveStrings.PerformClick()
                   f.Variables.SelectedPage = f.Variables.Pages(2)
                   f.listText.CurrentRow = f.listText.Rows(1)
                   f.txtDescription.Text = "Temp & press"
                   f.txtText.Text = "T=#003 & $002"
                   f.btnSaveDescription.PerformClick()
                   f.Close()
                   ' Opened and closed twice: what one opening reads is what the next close writes.
                   For round = 1 To 2
                       f = Open(Of frmVariabili)(main, "Variables")
                       f.listVariables.CurrentRow = f.listVariables.Rows(3)
                       ' Row 3 still shows the first save's label, so the refused save left "Lost"
                       ' unsaved.
                       Assert.Equal("Pump & valve", f.txtLabel.Text)
                       f.listStrings.CurrentRow = f.listStrings.Rows(2)
                       ' A string holds at most 31 characters: the rest of the typing is refused.
                       Assert.Equal("On & off, then on again & again", f.txtString.Text)
                       f.listText.CurrentRow = f.listText.Rows(1)
                       Assert.Equal("Temp & press", f.txtDescription.Text)
                       Assert.Equal("T=#003 & $002", f.txtText.Text)
                       f.Close()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub TheVariableTypeChoosesTheFieldsShown()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Dim main = Ui.StartOffline()
                   Dim f = Open(Of frmVariabili)(main, "Variables")
                   ' Row 7 switches between types without saving. Only the last type,
                   ' String(EPROM), and its alternation fields are kept by btnOk1, as the window
                   ' opened next shows.
                   f.listVariables.CurrentRow = f.listVariables.Rows(7)
                   f.txtType.SelectedIndex = f.txtType.FindStringExact("Date")
                   ' For a Date the location box is hidden. String(EPROM) shows it again, along
                   ' with the alternation group, and hides the format group.
                   Assert.False(f.txtLocationReg.Visible)
                   f.txtType.SelectedIndex = f.txtType.FindStringExact("String(EPROM)")
                   Assert.True(f.GroupAltern.Visible)
                   Assert.False(f.groupFormat.Visible)
                   Assert.True(f.txtLocationReg.Visible)
                   f.checkAltern.Checked = True
                   f.txtTriggerReg.Text = "120"
                   f.txtMask.Text = "4"
                   f.btnOk1.PerformClick()
                   f = Open(Of frmVariabili)(main, "Variables")
                   f.listVariables.CurrentRow = f.listVariables.Rows(7)
                   Assert.True(f.GroupAltern.Visible)
                   Assert.Equal({"120", "4"}, {f.txtTriggerReg.Text, f.txtMask.Text})
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AWizardEntryKeepsItsDatesWhenReadInAnotherCulture()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Generic.language = "english"
                   Dim main = Ui.StartOffline()
                   ' The entry below is made and saved under en-US, and the file records that
                   ' culture's name.
                   Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
                   Dim s = Open(Of frmScheduler)(main, "Scheduler")
                   ' The wizard handler is registered before btnWizard opens the wizard. It sets
                   ' type 1, a title and a start date, and leaves the end date alone.
                   Ui.WhenShown(Of frmWizard)(Sub(w)
                                                  w.cmbType.SelectedIndex = 1
                                                  w.txtTitolo.Text = "Log & Co"
                                                  w.DateFrom.Value = New Date(2024, 3, 5)
                                                  w.btnOk.PerformClick()
                                              End Sub)
                   s.btnWizard.PerformClick()
                   Assert.Equal("Log & Co", s.txtTitolo.Text)
                   s.Close()
                   ' Scheduler.xml is read with XmlSerializer, apart from the form, so the file
                   ' itself must hold one entry with ID 1, TipoFunzione 144 and culture "en-US".
                   Dim saved = CType(New XmlSerializer(GetType(List(Of Scheduler))).Deserialize(New StringReader(File.ReadAllText(Global.Miralor.My.MySettings.Default.DirectoryXml & "Scheduler.xml"))), List(Of Scheduler))
                   Assert.Equal({1, 144, "en-US"}, {saved.Single().ID, saved.Single().TipoFunzione, saved.Single().Cultura})

                   ' Read twice in Italian: the first reading rewrites the dates in it-IT.
                   Thread.CurrentThread.CurrentCulture = New CultureInfo("it-IT")
                   For round = 1 To 2
                       s = Open(Of frmScheduler)(main, "Scheduler")
                       s.RadListViewLogger.SelectedItem = s.RadListViewLogger.Items(0)
                       ' Both the start date given in the wizard and an end date this test never
                       ' set come back unchanged under it-IT.
                       Assert.Equal(New Date(2024, 3, 5), s.DateFrom.Value.Date)
                       Assert.Equal(New Date(2099, 12, 31), s.DateTo.Value.Date)
                       s.Close()
                   Next
                   ' Neither reading in it-IT shows a message, so dates written in another culture
                   ' raise no warning.
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub ADisplayPageWithEachKindOfObjectComesBack()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Generic.language = "english"
                   Dim main = Ui.StartOffline()
                   Dim d = Open(Of frmDisplay)(main, "Display")
                   ' Each button adds one object to the new page. The label's text is typed after
                   ' its button and still reaches that label.
                   d.Button_Number.PerformClick()
                   d.Button_Label.PerformClick()
                   d.TextBox_Label.Text = "Hi & bye"
                   ' The pencil adds no object: five come back, numbered 1 to 5, with the progress
                   ' bar third.
                   d.Button_Pencil.PerformClick()
                   d.Button_ProgressBar.PerformClick()
                   d.Button_Picture.PerformClick()
                   d.Button_Rectangle.PerformClick()
                   d.Close()
                   d = Open(Of frmDisplay)(main, "Display")
                   ' Each list item is a pair whose Value is the shown text: "[n]" and a name.
                   Dim objects = d.ListBox_Objects.Items.Cast(Of KeyValuePair(Of String, String))().Select(Function(i) i.Value)
                   Assert.Equal({"[1] %R26", "[2] Hi & bye", "[3] PBar", "[4] Pic", "[5] Rect"}, objects)
                   d.Close()
                   Dim pages = CType(New XmlSerializer(GetType(List(Of DisplayPage))).Deserialize(New StringReader(File.ReadAllText(Global.Miralor.My.MySettings.Default.DirectoryXml & "DisplayComponents.xml"))), List(Of DisplayPage))
                   ' The file names each kind with TypeComp, giving "Picture" where the list shows
                   ' "Pic", and the label keeps its "&".
                   Assert.Equal({"Number", "Label", "PBar", "Picture", "Rect"}, pages.Single().ListComponent.Select(Function(c) c.TypeComp))
                   Assert.Equal("Hi & bye", pages.Single().ListComponent(1).Label)
               End Sub)
    End Sub

    <Fact>
    Public Sub ATableSavedToAFileIsLoadedBack()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Generic.language = "english"
                   Dim main = Ui.StartOffline()
                   Dim t = Open(Of frmTables)(main, "Tables")
                   ' The table has three points, inputs i * 5 (5, 10, 15) and outputs i * 1.5
                   ' (1.5, 3, 4.5). The outputs are written with the current culture's ToString,
                   ' so the expected lines use (1.5).ToString() rather than a fixed "1.5".
                   t.ComboBox_Name.Text = "Lin"
                   t.TextBox_NPoints.Text = "3"
                   For i = 1 To 3
                       t.Panel1.Controls("TextBox_Input" & i).Text = (i * 5).ToString()
                       t.Panel1.Controls("TextBox_Output" & i).Text = (i * 1.5).ToString()
                   Next
                   ' Forward adds the table to the form's list, which Cancel_btn empties below.
                   t.Button_Forward.PerformClick()
                   Dim path = Global.Miralor.My.MySettings.Default.DirectoryFiles & "lin.csv"
                   AnswerFileDialog(path)
                   t.Button_SaveToFile.PerformClick()
                   ' The file holds one value per line: the name, the point count, the three
                   ' inputs, then the three outputs.
                   Assert.Equal({"Lin", "3", "5", "10", "15", (1.5).ToString(), "3", (4.5).ToString()}, File.ReadAllLines(path))

                   ' Deleted from the form, then loaded from the file and added again.
                   t.Cancel_btn.PerformClick()
                   Assert.Empty(t.TableList.Items)
                   ' The name and points are cleared first, so the values checked after loading
                   ' can only come from the file.
                   t.ComboBox_Name.Text = ""
                   For i = 1 To 3
                       t.Panel1.Controls("TextBox_Input" & i).Text = "0"
                       t.Panel1.Controls("TextBox_Output" & i).Text = "0"
                   Next
                   AnswerFileDialog(path)
                   t.Button_LoadFromFile.PerformClick()
                   Assert.Equal("Lin", t.ComboBox_Name.Text)
                   Assert.Equal("3", t.TextBox_NPoints.Text)
                   Assert.Equal("10", t.Panel1.Controls("TextBox_Input2").Text)
                   Assert.Equal((4.5).ToString(), t.Panel1.Controls("TextBox_Output3").Text)
                   ' OK sets nameTablesComponent and writes Tables.xml. Its first entry holds the
                   ' single table, with the outputs stored as numbers.
                   t.Button_OK.PerformClick()
                   Assert.Equal("Lin", t.nameTablesComponent)
                   Dim saved = CType(New XmlSerializer(GetType(List(Of Tables))).Deserialize(New StringReader(File.ReadAllText(Global.Miralor.My.MySettings.Default.DirectoryXml & "Tables.xml"))), List(Of Tables))
                   Assert.Equal({1.5, 3.0, 4.5}, saved(0).ListTables.Single().Output)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheFormsRefuseOrWarnOfAStartAfterTheEndAndRefuseATableOutside2To26Points()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Generic.language = "english"
                   Dim main = Ui.StartOffline()
                   ' The wizard gets an empty list of its own, so a refused entry shows as that
                   ' list staying empty.
                   Dim list As New List(Of Scheduler)
                   Dim w As New frmWizard(list)
                   w.Show()
                   w.DateFrom.Value = New Date(2024, 6, 2)
                   w.DateTo.Value = New Date(2024, 6, 1)
                   w.btnOk.PerformClick()
                   Ui.Pump()
                   Assert.Empty(list)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains(Generic.GetResource("860")))
                   w.Close()

                   ' The scheduler saves a start after the end; shown again, the entry warns and
                   ' still shows its own fields, not those of the entry shown before.
                   Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
                   Dim s = Open(Of frmScheduler)(main, "Scheduler")
                   ' The wizard makes two entries, A then B. The dates and time set after the loop
                   ' go to the entry shown, B, and are saved with a start after the end.
                   For Each title In {"A", "B"}
                       Ui.WhenShown(Of frmWizard)(Sub(x)
                                                      x.cmbType.SelectedIndex = 1
                                                      x.txtTitolo.Text = title
                                                      x.btnOk.PerformClick()
                                                  End Sub)
                       s.btnWizard.PerformClick()
                   Next
                   s.DateFrom.Value = New Date(2024, 6, 2)
                   s.DateTo.Value = New Date(2024, 6, 1)
                   s.txtTime.Text = "5"
                   s.btnSave.PerformClick()
                   s.RadListViewLogger.SelectedItem = s.RadListViewLogger.Items(0)
                   ' Messages are cleared after moving to the first entry. So the warning counted
                   ' is the one shown when the second entry, with its start after its end, is
                   ' selected.
                   Ui.Messages.Clear()
                   s.RadListViewLogger.SelectedItem = s.RadListViewLogger.Items(1)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains(Generic.GetResource("860")))
                   Assert.Equal({"B", "5"}, {s.txtTitolo.Text, s.txtTime.Text})
                   s.Close()

                   Ui.Messages.Clear()
                   Dim t = Open(Of frmTables)(main, "Tables")
                   t.TextBox_NPoints.Text = "27"
                   t.TextBox_NPoints.Text = "1"
                   t.TextBox_NPoints.Text = "26"
                   Ui.Pump()
                   ' 27 and 1 are each refused with message 840. 26 is kept and shows the 26th
                   ' input box.
                   Assert.Equal(2, Ui.Messages.Where(Function(m) m.Contains(Generic.GetResource("840"))).Count())
                   Assert.True(t.Panel1.Controls("TextBox_Input26").Visible)

                   ' Text that is not a number is refused with a message, and adds no table.
                   t.TextBox_NPoints.Text = "x"
                   t.ComboBox_Name.Text = "T"
                   t.TextBox_NPoints.Text = "27"
                   t.Button_Forward.PerformClick()
                   t.TextBox_NPoints.Text = "2"
                   t.Panel1.Controls("TextBox_Input1").Text = "a"
                   t.Button_Forward.PerformClick()
                   Ui.Pump()
                   ' The counts run on from the clear made before Tables was opened: the two 840
                   ' messages above plus two more here, and two 561 messages. Neither Forward adds
                   ' a table.
                   Assert.Equal(4, Ui.Messages.Where(Function(m) m.Contains(Generic.GetResource("840"))).Count())
                   Assert.Equal(2, Ui.Messages.Where(Function(m) m.Contains(Generic.GetResource("561"))).Count())
                   Assert.Empty(t.TableList.Items)
               End Sub)
    End Sub

End Class
