Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form

    ' The project's own files in DirectoryXml that a project file carries besides the pages.
    Private ReadOnly FileProgetto As String() = {"Dati.xml", "Variabili.xml", "VariabiliString.xml", "VariabiliText.xml", "Scheduler.xml",
                                                 "controller.xml", "DisplayComponents.xml", "Tables.xml", "Watch.xml", "RegisterLineSaveOpen.xml"}
    Private Const FiltroProgetto As String = "Miralor project (*.mlr)|*.mlr|(*.*)|*.*"

    ''' <summary>
    ''' Saves the whole project in one XML file: a "progetto" root holding "pagine" (the view's
    ''' SaveToXml document) and one "file" element per project file (attribute name) with that file's
    ''' root element. The file is asked for only when pathFile is empty. Returns 0 when nothing was
    ''' saved, so the caller keeps the window open.
    ''' </summary>
    Private Function SaveDiagram() As Integer
        Dim fileName As String = pathFile
        If String.IsNullOrEmpty(fileName) Then
            Dim saveFileDialog1 As New SaveFileDialog()
            saveFileDialog1.Filter = FiltroProgetto
            saveFileDialog1.RestoreDirectory = True
            If saveFileDialog1.ShowDialog() <> DialogResult.OK Then Return 0
            fileName = saveFileDialog1.FileName
        End If
        Try
            ' RegisterLineSaveOpen.xml takes the register names and types now in the grid.
            Dim root As New System.Xml.Serialization.XmlRootAttribute
            root.ElementName = "ArrayOfRegisterLineSaveOpen"
            Dim xmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(List(Of RegisterLine)), root)
            Using writer As New System.IO.StreamWriter(My.Settings.DirectoryXml & "RegisterLineSaveOpen.xml")
                xmlSerializer.Serialize(writer, lineslist)
            End Using

            tabbeddiagramview_graph.SaveToXml(My.Settings.DirectoryXml & "temp.xml")
            Dim progetto As New XElement("progetto", New XElement("pagine", XElement.Load(My.Settings.DirectoryXml & "temp.xml")))
            For Each nome As String In FileProgetto
                progetto.Add(New XElement("file", New XAttribute("name", nome), XElement.Load(My.Settings.DirectoryXml & nome, LoadOptions.PreserveWhitespace)))
            Next
            progetto.Save(fileName)
        Catch ex As Exception
            MsgBox(GetResource("843") & vbCrLf & ex.Message)
            Return 0
        End Try
        pathFile = fileName
        Me.Text = fileName
        tabbeddiagramview_graph.Document.Dirty = False
        Return 1
    End Function

    ''' <summary>
    ''' Opens a project written by SaveDiagram. A fileName skips the file dialog.
    ''' </summary>
    Private Sub OpenDiagram(Optional ByVal fileName As String = "")
        If tabbeddiagramview_graph.Document.Dirty Then
            Dim valore As String = MsgBox(GetResource("822"), MsgBoxStyle.YesNoCancel)
            If valore = MsgBoxResult.Yes Then
                If SaveDiagram() = 0 Then Exit Sub
            ElseIf valore = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If
        If fileName = "" Then
            Dim openFileDialog1 As New OpenFileDialog()
            openFileDialog1.Filter = FiltroProgetto
            openFileDialog1.RestoreDirectory = True
            If openFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fileName = openFileDialog1.FileName
        End If

        ' A file that is not a project leaves the open project as it is.
        Dim progetto As XElement
        Dim pagine As XElement
        Try
            progetto = XElement.Load(fileName, LoadOptions.PreserveWhitespace)
            pagine = progetto.Element("pagine").Elements().First()
        Catch ex As Exception
            MsgBox(fileName & vbCrLf & ex.Message)
            Exit Sub
        End Try

        ClearData()
        For Each file As XElement In progetto.Elements("file")
            Dim nome As String = CStr(file.Attribute("name"))
            If FileProgetto.Contains(nome) Then file.Elements().First().Save(My.Settings.DirectoryXml & nome)
        Next

        ' Loading replaces every page and fires no PageAdded, so each page gets Handler here.
        pagine.Save(My.Settings.DirectoryXml & "temp.xml")
        tabbeddiagramview_graph.LoadFromXml(My.Settings.DirectoryXml & "temp.xml")
        Dim diList As ObservableCollection(Of DiagramPage) = tabbeddiagramview_graph.Document.Pages
        Dim main As DiagramPage = diList.FirstOrDefault(Function(page) page.Title.ToLower = "main")
        If main IsNot Nothing AndAlso diList(0) IsNot main Then
            diList.Remove(main)
            diList.Insert(0, main)
        End If
        tabbeddiagramview_graph.CurrentPage = diList(0)

        ' cont goes past the highest numeric block id, so new and pasted blocks get new ids.
        cont = 0
        For Each page As DiagramPage In diList
            page.Tag = page.Title
            Handler(CType(page, Diagram))
            For Each nodo As DiagramNode In page.Nodes
                Dim id As Integer
                If Integer.TryParse(CStr(nodo.Id), id) AndAlso id > cont Then cont = id
                ' START and END (Id -1) can be moved but not resized.
                If CStr(nodo.Id) = "-1" Then
                    nodo.EnabledHandles = AdjustmentHandles.None
                    nodo.EnabledHandles = AdjustmentHandles.Move
                    nodo.HandlesStyle = HandlesStyle.EasyMove
                End If
            Next
        Next

        PulisciTabellaRegistriInUso()
        CaricaTabellaRegistriInUso()
        LoadRegister()
        For Each page As DiagramPage In diList
            AggiungiNodiCommento(CType(page, Diagram), Nothing)
        Next

        pathFile = fileName
        Me.Text = fileName
        tabbeddiagramview_graph.Document.Dirty = False
    End Sub

End Class
