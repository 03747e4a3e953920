Imports System.IO
Imports System.Xml.Serialization
Public Class frmTables

#Region "Private"

    Private table As Tables 'tabella contenente riferimento a ListTables definita nel blocco
    Private listTables As New List(Of TablesComponent) 'lista tabelle definita per fomno
    Private countTable As Integer = 0
    Public nameTablesComponent As String
    Private Property pathFile As String

#End Region

    Public Sub SetLanguage()
        Me.Text = GetResource("600")
        GroupBox1.Text = GetResource("601")
        Button_LoadFromFile.Text = GetResource("602")
        Button_SaveToFile.Text = GetResource("603")
        Label1.Text = GetResource("604")
        Label2.Text = GetResource("605")
        GroupBox2.Text = GetResource("606")
        Label3.Text = GetResource("607")
        Label6.Text = GetResource("608")
        GroupBox3.Text = GetResource("609")
        Button_Annulla.Text = GetResource("610")
        Button_OK.Text = GetResource("611")
    End Sub

    Public Sub New(ByRef _table As Tables, Optional ByRef _nameTablesComponent As String = "")

        ' This call is required by the designer.
        InitializeComponent()

        table = _table   'definita tabella generale contenente riferimento a listTable

        ' ByRef does not write back through this field. Callers read nameTablesComponent after the
        ' dialog closes.
        nameTablesComponent = _nameTablesComponent   'definita stringa passata in input al costruttore della form.

    End Sub

    Private Sub frmTables_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetLanguage()
        ToXMLPages()
        ' This fires TextChanged, so 8 rows show when the form opens.
        TextBox_NPoints.Text = 8 'assegnato numero di punti di Default = 8

        If table.Name <> "" Then 'se nome table non è vuoto popolo lista tabelle e aggiorno quella in XML.
            listTables = table.ListTables
            updateListTables()
        Else
            ' countTable stays 0 in this class, so an unnamed table becomes "Table0".
            table.Name = "Table" & countTable.ToString()
        End If
    End Sub

    Private Sub frmTables_Close(sender As Object, e As EventArgs) Handles MyBase.FormClosed
        ' This runs on every close, including Annulla, so changes already pushed into
        ' table.ListTables are written either way.
        ToXMLPages() 'aggiornata lista tabelle nell'XML al Close della form.
    End Sub

    Private Sub TextBox_NPoints_TextChanged(sender As Object, e As EventArgs) Handles TextBox_NPoints.TextChanged
        'Popolo tabella di input e output !!!! (una volta calcolati i punti devo farne definire i valori in output)
        setInvisible()
        loadPoints() 'imposta input fisso = 0 e output che será 0 SE NON VENGONO MODIFICATE
    End Sub

    Private Sub loadPoints()
        ' Empty or non-numeric text counts as 0 points. The range 2 to 26 matches the 26 rows laid
        ' out in the designer, where rows 1 and 2 are always visible.
        Dim intPoint As Integer
        Integer.TryParse(TextBox_NPoints.Text, intPoint)
        If intPoint < 2 Or intPoint > 26 Then
            MessageBox.Show(GetResource("840")) ' "Non è possibile definire la Tabella con meno di 2 punti o con piú di 26 punti. (Lookup)"
        Else
            For i = 3 To intPoint   ' ho gia definito Label_1 e Label_2
                CType(Panel1.Controls("Label_" & i.ToString), Label).Visible = True
                CType(Panel1.Controls("TextBox_Input" & i.ToString), TextBox).Visible = True
                CType(Panel1.Controls("Label_sep" & i.ToString), Label).Visible = True
                CType(Panel1.Controls("TextBox_Output" & i.ToString), TextBox).Visible = True
            Next
        End If

    End Sub

    Private Sub setInvisible()
        For i = 3 To 26
            CType(Panel1.Controls("Label_" & i.ToString), Label).Visible = False
            CType(Panel1.Controls("TextBox_Input" & i.ToString), TextBox).Visible = False
            CType(Panel1.Controls("Label_sep" & i.ToString), Label).Visible = False
            CType(Panel1.Controls("TextBox_Output" & i.ToString), TextBox).Visible = False
        Next
    End Sub

    Private Sub Button_Annulla_Click(sender As Object, e As EventArgs) Handles Button_Annulla.Click

        Me.Close()

    End Sub

    Private Sub Button_Forward_Click(sender As Object, e As EventArgs) Handles Button_Forward.Click
        'In questo blocco verifico che il nome della table sia settato, compilo la lista di Input e Output.
        ' verificare se c'è una tabella che ha lo stesso nome e se presente la tolgo dalla listTables e la sostituisco con quella che definita ora
        Dim tabComponent As New TablesComponent
        Dim listInput As New List(Of Double)
        Dim listOutput As New List(Of Double)

        If ComboBox_Name.Text <> "" Then
            tabComponent.Name = ComboBox_Name.Text
            Try
                tabComponent.NPorte = TextBox_NPoints.Text

                For np = 1 To tabComponent.NPorte
                    ' Box text converts implicitly to Double. Non-numeric text, or a point count
                    ' past the 26 rows, adds no table.
                    listInput.Add(CType(Panel1.Controls("TextBox_Input" & np.ToString), TextBox).Text)
                    listOutput.Add(CType(Panel1.Controls("TextBox_Output" & np.ToString), TextBox).Text)
                Next
            Catch
                MessageBox.Show(GetResource("561"))
                Exit Sub
            End Try

            tabComponent.Input = listInput
            tabComponent.Output = listOutput

            ' A table with the same name is replaced. The new one goes to the end of the list, so
            ' its position in TableList changes.
            If checkExist(tabComponent) Is Nothing Then
            Else
                listTables.Remove(checkExist(tabComponent))
            End If

            listTables.Add(tabComponent)
            nameTablesComponent = tabComponent.Name

            updateListTables()

            table.ListTables = listTables 'aggiornamento della ListTables del Blocco (istanza passata in input alla Form)
        Else
            MessageBox.Show(GetResource("841")) 'Devi definire il nome della Table da creare. (Lookup)
        End If
    End Sub

    Private Sub updateListTables()
        ' Unbinding first lets the new BindingSource replace the old rows. Each rebinding fires
        ' SelectedIndexChanged.
        TableList.DataSource = Nothing

        If Not listTables Is Nothing Then
            Dim NewListTables As New Dictionary(Of String, String)

            ' Dictionary keys must be unique. Button_Forward keeps names unique by replacing
            ' same-named tables.
            For Each tabItem As TablesComponent In listTables
                NewListTables.Add(tabItem.Name.ToString, tabItem.Name.ToString)
            Next

            If Not NewListTables.Count = 0 Then
                TableList.DataSource = New BindingSource(NewListTables, Nothing)
                TableList.DisplayMember = "Value"
                TableList.ValueMember = "Key"

                If nameTablesComponent <> "" Then
                    TableList.SetSelected(TableList.FindStringExact(nameTablesComponent), True)
                Else
                    TableList.SetSelected(TableList.FindStringExact(NewListTables.Last.Value), True)
                End If
            End If
        End If
    End Sub

    Private Sub TableList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TableList.SelectedIndexChanged
        'In questo blocco carico i valori della tabella Selezionata.
        'Carico tutti i valori della tabella dopo aver verificato che la lista tabelle non sia vuota.
        Try
            Dim index As Integer = TableList.SelectedIndex
            ' TableList rows are built from listTables in the same order, so SelectedIndex doubles
            ' as the index into listTables. The Catch absorbs the index of -1 raised while the
            ' list is being rebound.
            Dim tabComponent As TablesComponent = listTables(index)

            ' Setting the point count first fires TextChanged, which resets the visible rows. The
            ' loop below then fills the values of those rows.
            TextBox_NPoints.Text = tabComponent.NPorte
            ComboBox_Name.Text = tabComponent.Name

            For i = 0 To tabComponent.NPorte - 1
                CType(Panel1.Controls("Label_" & (i + 1).ToString), Label).Visible = True
                CType(Panel1.Controls("TextBox_Input" & (i + 1).ToString), TextBox).Visible = True
                CType(Panel1.Controls("TextBox_Input" & (i + 1).ToString), TextBox).Text = tabComponent.Input(i)
                CType(Panel1.Controls("Label_sep" & (i + 1).ToString), Label).Visible = True
                CType(Panel1.Controls("TextBox_Output" & (i + 1).ToString), TextBox).Visible = True
                CType(Panel1.Controls("TextBox_Output" & (i + 1).ToString), TextBox).Text = tabComponent.Output(i)
            Next
        Catch 'niente deve apparire al click sulla combo vuota prima che venga riempita
        End Try


    End Sub

    Private Sub Button_SaveToFile_Click(sender As Object, e As EventArgs) Handles Button_SaveToFile.Click
        'Seleziono dalla TableList la table da salvare su file su verificando pero che sia selezionato qualcosa
        'dalla lista TableList nel caso non sia selezionato nessuna tabella avverto l'utente che deve selezionarne almeno una.

        Dim index As Integer = TableList.SelectedIndex

        If index <> -1 Then
            Dim tabComponent As TablesComponent = listTables(index)
            ' Clearing pathFile makes saveToFile always ask for a file.
            pathFile = ""
            saveToFile(tabComponent)
        Else
            MessageBox.Show(GetResource("842")) 'Devi selezionare una tabella da salvare su File.
        End If

    End Sub

    Private Sub saveToFile(tabComponent As TablesComponent)
        'verifico se il file in cui salvare è già indicato altrimenti apro la finestra in cui chiedo il nome del
        'file sul quale salvare.
        Try

            If pathFile = "" Then
                Dim myStream As Stream
                Dim saveFileDialog1 As New SaveFileDialog()

                saveFileDialog1.Filter = "csv files (*.csv)|*.csv|(*.*)|*.*"
                saveFileDialog1.FilterIndex = 1
                saveFileDialog1.RestoreDirectory = True

                If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                    ' OpenFile creates or truncates the file. Only its name is kept, and the
                    ' stream is closed at once.
                    myStream = saveFileDialog1.OpenFile
                    If (myStream IsNot Nothing) Then
                        pathFile = saveFileDialog1.FileName.ToString()
                        myStream.Close()
                    End If
                End If
            End If

            If CreaFileCSV(pathFile, tabComponent) = True Then
                End
            End If

        Catch

        End Try
    End Sub

    Public Function CreaFileCSV(CartellaDestinaione As String, tabComponent As TablesComponent) As Boolean

        CreaFileCSV = False

        Try
            Dim FilePer As String = CartellaDestinaione

            Dim objWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(FilePer, False)
            ' Layout written: name, point count, then one input per line, then one output per
            ' line. Two points (0,1) and (10,5) under name T give the lines T, 2, 0, 10, 1, 5.
            ' loadFile reads the same order.
            objWriter.WriteLine(tabComponent.Name)
            objWriter.WriteLine(tabComponent.NPorte)
            For i = 0 To tabComponent.Input.Count - 1
                Dim a As String = tabComponent.Input(i)
                objWriter.Write(a)
                objWriter.WriteLine()
            Next
            ' The bound is Input.Count, so Output must hold at least as many values as Input.
            For i = 0 To tabComponent.Input.Count - 1
                Dim a As String = tabComponent.Output(i)
                objWriter.Write(a)
                objWriter.WriteLine()
            Next
            objWriter.Close() 'chiusura file

            CreaFileCSV = False

        Catch ex As Exception

            MsgBox(GetResource("843"), 0 + 16, "ERROR")
            CreaFileCSV = False
        Finally

        End Try

    End Function

    Private Function checkExist(tabComponent As TablesComponent) As TablesComponent
        'ritorno il TablesComponent se è presente nella lista altrimenti Nothing
        'utilizzata per verificare se esiste già una table con lo stesso nome.

        If listTables.Count > 0 Then
            For l As Integer = 0 To listTables.Count - 1
                If listTables(l).Name = tabComponent.Name Then
                    Return listTables(l)
                End If
            Next
        End If

        Return Nothing

    End Function

    Private Sub Button_LoadFromFile_Click(sender As Object, e As EventArgs) Handles Button_LoadFromFile.Click
        pathFile = ""
        loadFile()
    End Sub

    Private Sub loadFile()

        'apre la form in cui posso inserire il path del file da cui verranno caricati i dati della tabella.
        'carica e scrive nella maschera tutti i dati della tabella.
        Try
            Dim myStream As Stream
            Dim openFileDialog1 As New OpenFileDialog()

            openFileDialog1.Filter = "csv files (*.csv)|*.csv|(*.*)|*.*"
            openFileDialog1.InitialDirectory = My.Settings.DirectoryXml
            openFileDialog1.FilterIndex = 1
            openFileDialog1.RestoreDirectory = True

            If openFileDialog1.ShowDialog() = DialogResult.OK Then
                myStream = openFileDialog1.OpenFile
                If (myStream IsNot Nothing) Then
                    pathFile = openFileDialog1.FileName.ToString()
                    myStream.Close()
                End If
            End If

            ' If the dialog was cancelled, pathFile is still empty, opening fails and the Catch
            ' leaves the form as it was. A non-numeric line stops reading partway, with the
            ' earlier boxes already filled.
            Dim reader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(pathFile)
            Dim indexOut As Integer = 1
            Dim valorePunto As Double
            ComboBox_Name.Text = reader.ReadLine() 'inserita la Name della tabella; 
            ' Assigning this text fires TextChanged, which shows exactly NPoints rows before they
            ' are filled.
            TextBox_NPoints.Text = reader.ReadLine() 'impostato valore NPoints
            'in questo modo una volta inserito NPoints mi viene calcolata la tabella da comporre con i suoi valori:
            'viene costruito un record per linea, in ordine scrivo uno dopo l'altro i valori di input e output.

            For i As Integer = 1 To CInt(TextBox_NPoints.Text) * 2
                If i <= CInt(TextBox_NPoints.Text) Then
                    valorePunto = reader.ReadLine()
                    CType(Panel1.Controls("TextBox_Input" & i.ToString), TextBox).Text = valorePunto
                Else
                    valorePunto = reader.ReadLine()
                    CType(Panel1.Controls("TextBox_Output" & indexOut.ToString), TextBox).Text = valorePunto
                    indexOut += 1
                End If
            Next

            reader.Close() 'chiusura file

        Catch

        End Try
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        ' If the name is empty or a value is refused, this shows the message, but the form still
        ' closes below.
        Button_Forward_Click(sender, e) 'aggiunto alla lista aggiornato

        ToXMLPages() 'GENERA XML aggiornato per XMl reader /COMPILER Java

        If TableList.SelectedItem IsNot Nothing Then
            ' SelectedItem is a KeyValuePair from the dictionary binding, and Value is read late
            ' bound.
            nameTablesComponent = TableList.SelectedItem.Value
        End If

        Me.Close()
    End Sub

    Private Sub ToXMLPages()

        Dim UciteToXML As New List(Of Tables)
        UciteToXML.Add(table)

        Dim writer = New XmlSerializer(GetType(List(Of Tables)))
        ' The path is a plain concatenation, so DirectoryXml must end with a separator. The file
        ' is overwritten with only this table, wrapped in a one-item list.
        Dim file = New StreamWriter(My.Settings.DirectoryXml & "Tables.xml")
        writer.Serialize(file, UciteToXML)
        file.Close()

    End Sub

    Private Sub Cancel_btn_Click(sender As Object, e As EventArgs) Handles Cancel_btn.Click
        If (TableList.SelectedIndex <> -1) Then 'se è selezionata una tabella
            Dim index As Integer = TableList.SelectedIndex
            Dim tabComponent As TablesComponent = listTables(index) 'elemento selezionato nella listTables
            listTables.Remove(tabComponent) 'cancella dalla lista

            ' Cleared so updateListTables selects the last table instead of the deleted name.
            nameTablesComponent = ""
            updateListTables()

            table.ListTables = listTables 'aggiornata lista delle tabelle del componente tabella
        End If
    End Sub


End Class
