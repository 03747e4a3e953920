' Edits the layout of up to four display pages, each a list of components (numbers, labels,
' progress bars, lamp pictures and rectangles), and draws them as PictureBox children on a scaled
' preview canvas, PictureBox3. All state lives in listPages. It is deserialized from
' DisplayComponents.xml on load, changed in place by the add, edit, remove and move handlers, and
' serialized back when the form closes. The selected page and object come from the two list boxes'
' SelectedIndex, and most handlers assume that a component's or page's ID equals its position plus
' one. The renumbering and swap code keeps that true.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Public Class frmDisplay
    ''' <summary>
    ''' The whole model: pages in display order. LoadPageXML replaces this list with the
    ''' deserialized one, and ToXMLPages writes it back on close, so edits persist only through that
    ''' save.
    ''' </summary>
    Private listPages As New List(Of DisplayPage)
    ''' <summary>
    ''' Canvas pixels per display unit on each axis. Every position and size drawn on PictureBox3 is
    ''' multiplied by these, e.g. PosX 10 lands at x = 30, and the 132 by 32 unit canvas becomes 396
    ''' by 96 pixels.
    ''' </summary>
    Dim scalaX As Integer = 3
    Dim scalaY As Integer = 3
    ''' <summary>
    ''' Written only by addPage, where it becomes the new page's ID, one more than the current page
    ''' count.
    ''' </summary>
    Dim countPage As Integer = 0
    ''' <summary>
    ''' Field initializers run in declaration order, so listPages already exists here and this
    ''' starts at 0. The add-component handlers overwrite it with the current page's component count
    ''' before deriving the new ID.
    ''' </summary>
    Dim countComp As Integer = listPages.Count
    ''' <summary>
    ''' Fills control captions from the resource table by numeric key. Load calls it first, so
    ''' panels shown later already carry their text. Label_Object's caption is not set here but by
    ''' each get*Panell method.
    ''' </summary>
    Public Sub SetLanguage()
        GroupBox1.Text = Generic.GetResource("400")
        GroupBox3.Text = Generic.GetResource("401")
        Label_Format.Text = Generic.GetResource("407")
        Label_Reg.Text = Generic.GetResource("408")
        Label_Type.Text = Generic.GetResource("409")
        Label_Bit.Text = Generic.GetResource("410")
        Label_Position.Text = Generic.GetResource("411")
        Label_Direction.Text = Generic.GetResource("412")
        RadioButton_DirectionOrizz.Text = Generic.GetResource("413")
        RadioButton_DirectionVert.Text = Generic.GetResource("414")
        Label_Reverse.Text = Generic.GetResource("415")
        Lenght_RectLenght.Text = Generic.GetResource("417")
        Label_RectWidth.Text = Generic.GetResource("418")
        Label_RectLineWidth.Text = Generic.GetResource("419")
        Label_Lenght.Text = Generic.GetResource("420")
        Label_Width.Text = Generic.GetResource("421")
        Label_Max.Text = Generic.GetResource("422")
        Label_MIN.Text = Generic.GetResource("423")
        Label_Label.Text = Generic.GetResource("424")
        Label_Alternative.Text = Generic.GetResource("425")
        Digits.Text = Generic.GetResource("426")
        Decimals.Text = Generic.GetResource("427")
        checkSigned.Text = Generic.GetResource("428")
    End Sub

    ''' <summary>
    ''' Al caricamento del form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmDisplay_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetLanguage()
        ' Cleared so that no object caption shows until a component is selected and a panel method
        ' sets it.
        Label_Object.Text = ""
        ' Must run before the page-count test below, because it replaces listPages. When pages
        ' were loaded, it has already bound the page list.
        LoadPageXML()
        getNameDevice()
        ' 132 by 32 display units times the scale of 3 gives a 396 by 96 pixel canvas.
        ' modifyDrawnObject places components inside it at PosX and PosY times the same scale.
        PictureBox3.Size = New Size(CInt(132 * scalaX), CInt(32 * scalaY))
        ' An empty saved layout still ends up with one page, since most handlers index listPages
        ' with the page list's SelectedIndex.
        If listPages.Count() = 0 Then
            addPage()
        Else
            GroupBox_Number.Visible = True
            ' countComp is recomputed from the page's own list before each use, so this value
            ' lasts only until the next add button.
            countComp = listPages.Count() - 1
        End If
    End Sub

    ''' <summary>
    ''' Click sul tasto aggiungi pagina
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_AddPage_Click(sender As Object, e As EventArgs) Handles Button_AddPage.Click
        ' addPage already rebuilds the list. This second updatePages call also runs when addPage
        ' refuses a fifth page, which reselects the last page and redraws it.
        addPage()
        updatePages()
    End Sub

    ''' <summary>
    ''' Aggiunta di una pagina
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub addPage()
        ' Blocks a fifth page. A list loaded from XML is not trimmed here; a longer list only
        ' blocks further additions.
        If listPages.Count >= 4 Then
            MsgBox(Generic.GetResource("429"))
            Exit Sub
        End If
        ' The new ID is the position plus one, matching the numbering that correctIdPage restores.
        ' For example, with two pages the new one gets ID 3 and the name Page [3].
        countPage = listPages.Count + 1
        Dim newPage As New DisplayPage
        newPage.ID = countPage
        newPage.Name = "Page [" + countPage.ToString + "]"
        ' A new page starts without a component list. The add-component handlers create one on
        ' first use, and until then updateComponents throws on this page, which the page-change
        ' handler swallows.
        newPage.ListComponent = Nothing
        listPages.Add(newPage)
        updatePages()
    End Sub

    ''' <summary>
    ''' Aggiorna l'elenco delle pagine esistenti
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub updatePages()
        ' Unbinds before building the new source; the list is rebuilt from listPages each time
        ' rather than updated in place.
        ListBox_Pages.DataSource = Nothing
        ' Keys are page IDs as text, so two pages with the same ID make Add throw. correctIdPage
        ' and the swap handlers keep the IDs unique.
        Dim pagesDictionary As New Dictionary(Of String, String)
        For Each item As DisplayPage In listPages
            pagesDictionary.Add(item.ID.ToString(), item.Name.ToString())
        Next
        ListBox_Pages.DataSource = New BindingSource(pagesDictionary, Nothing)
        ListBox_Pages.DisplayMember = "Value"
        ListBox_Pages.ValueMember = "Key"
        ' Always selects the last page, which fires the page-change handler and so rebuilds the
        ' object list. Callers that want another page, such as the move buttons, reselect it
        ' afterwards. With no pages, Items(-1) throws.
        ListBox_Pages.SelectedItem = ListBox_Pages.Items(listPages.Count - 1)
        redrawObject()
    End Sub

    ''' <summary>
    '''  Aggiorna l'elenco dei componenti
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub updateComponents()
        ListBox_Objects.DataSource = Nothing
        ' The selected page's list is dereferenced before the Nothing check below, so a page that
        ' has never had a component throws here. Calls from the page list rely on the surrounding
        ' Try, and the add buttons assign a list before calling.
        If listPages(ListBox_Pages.SelectedIndex).ListComponent.Count > 0 Then
            Dim listComponents As New List(Of DisplayComponent)
            Dim currentPage As New DisplayPage
            Dim index As Integer = ListBox_Pages.SelectedIndex
            listComponents = listPages(index).ListComponent
            If listComponents IsNot Nothing Then
                Dim pagesDictionary As New Dictionary(Of String, String)
                For Each item As DisplayComponent In listComponents
                    ' Uses the same scheme as the page list: the component ID is the key and the
                    ' Typology caption is the shown text, so IDs must be unique within a page.
                    pagesDictionary.Add(item.ID.ToString(), item.Typology.ToString())
                Next
                ListBox_Objects.DataSource = New BindingSource(pagesDictionary, Nothing)
                ListBox_Objects.DisplayMember = "Value"
                ListBox_Objects.ValueMember = "Key"
                ' Selecting the last item opens its editor through
                ' ListBox_Objects_SelectedIndexChanged. redrawObject then rebuilds the whole
                ' canvas for the page.
                ListBox_Objects.SelectedItem = ListBox_Objects.Items(listComponents.Count - 1)
            End If
        End If
        ' Also runs when the page's list is empty, which clears the canvas to match.
        redrawObject()
    End Sub

    ''' <summary>
    ''' Click sul tasto per aggiunnge un numero
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_Number_Click(sender As Object, e As EventArgs) Handles Button_Number.Click
        ' All five add handlers follow the same path. They hide the editor, append a component
        ' with default values and an ID of count plus one, let updateComponents select it, draw
        ' it, and open its panel.
        notVisible()
        GroupBox_Number.Visible = True
        Dim currentPage As New DisplayPage
        Dim index As Integer = ListBox_Pages.SelectedIndex
        currentPage = listPages(index)
        Dim component As New DisplayComponent
        Dim listComp As New List(Of DisplayComponent)
        If currentPage.ListComponent IsNot Nothing Then
            listComp = currentPage.ListComponent
        End If
        ' IDs continue from the current count so that they stay equal to position plus one, e.g.
        ' three existing components give the new one ID 4.
        If currentPage.ListComponent Is Nothing Then
            countComp = 0
        Else
            countComp = currentPage.ListComponent.Count()
        End If
        component.ID = countComp + 1
        ' A new number defaults to register 26 with six digits, no decimals and a sign, shown as
        ' the format string %+6.0f. Format 4 is the Small entry loadRadDrop offers for numbers,
        ' and Type 1 is its Int entry.
        component.Reg = 26
        ' Elsewhere the text after the "[n] " prefix is taken, e.g. "[3] %R26" gives "%R26".
        component.Typology = "[" + component.ID.ToString + "] " + "%R" + component.Reg.ToString
        component.TypeComp = "number"
        component.PosX = 0
        component.PosY = 0
        component.Label = "%+6.0f"
        component.FormatDigits = 6
        component.FormatDecimal = 0
        component.FormatSigned = True
        component.Orizz = 1
        component.Format = 4
        component.Type = 1

        ' The final TypeComp must be Number with a capital N.
        ' ListBox_Objects_SelectedIndexChanged, loadRadDrop and the pencil handler all compare
        ' against that spelling.
        component.TypeComp = "Number"
        listComp.Add(component)
        currentPage.ListComponent = listComp
        ' updateComponents selects the new last item, so drawImages below finds this component
        ' through ListBox_Objects.SelectedIndex.
        updateComponents()
        drawImages()
        ' Filling the panel sets NumericUpDownX and NumericUpDownY. When those values change,
        ' their ValueChanged handlers write the same position back and redraw the component.
        getNumberPanell(component)
    End Sub

    ''' <summary>
    ''' Cilck sul tasto per aggiunnge una label
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_Label_Click(sender As Object, e As EventArgs) Handles Button_Label.Click
        notVisible()
        GroupBox_Number.Visible = True
        Dim currentPage As New DisplayPage
        Dim index As Integer = ListBox_Pages.SelectedIndex
        currentPage = listPages(index)
        Dim component As New DisplayComponent
        Dim listComp As New List(Of DisplayComponent)

        If currentPage.ListComponent IsNot Nothing Then
            listComp = currentPage.ListComponent
        End If
        If currentPage.ListComponent Is Nothing Then
            countComp = 0
        Else
            countComp = currentPage.ListComponent.Count()
        End If
        component.ID = countComp + 1
        component.Reg = 26
        component.Bit = 0
        component.PosX = 0
        component.PosY = 0
        component.Label = "New Label 0"
        component.Alternative = "New Label 0"
        component.Orizz = 1
        ' Format 1 is the Small label entry in loadRadDrop and maps to font size 8 in
        ' modifyDrawnObject.
        component.Format = 1
        ' The caption after "[n] " is the text modifyDrawnObject draws for labels, so the canvas
        ' shows New Label 0. The pencil handler later rewrites it from TextBox_Label.
        component.Typology = "[" + component.ID.ToString + "] " + component.Label
        component.TypeComp = "Label"
        listComp.Add(component)
        currentPage.ListComponent = listComp
        updateComponents()
        drawImages()
        getLabelPanell(component)
    End Sub

    ''' <summary>
    ''' Click sul tasto per aggiunnge una barra di avanzamento
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_ProgressBar_Click(sender As Object, e As EventArgs) Handles Button_ProgressBar.Click
        notVisible()
        GroupBox_Number.Visible = True
        Dim currentPage As New DisplayPage
        Dim index As Integer = ListBox_Pages.SelectedIndex
        currentPage = listPages(index)
        Dim component As New DisplayComponent
        Dim listComp As New List(Of DisplayComponent)
        If currentPage.ListComponent IsNot Nothing Then
            listComp = currentPage.ListComponent
        End If
        If currentPage.ListComponent Is Nothing Then
            countComp = 0
        Else
            countComp = currentPage.ListComponent.Count()
        End If
        component.ID = countComp + 1
        ' The caption text PBar, not TypeComp, selects the progress-bar branch in
        ' modifyDrawnObject.
        component.Typology = "[" + component.ID.ToString + "] " + "PBar"
        component.Reg = 26
        component.PosX = 0
        component.PosY = 0
        ' The default bar is 32 by 8 display units, drawn as 96 by 24 pixels when horizontal.
        component.ProgressBarLenght = 32
        component.ProgressBarMax = 0
        component.ProgressBarMin = 0
        component.ProgressBarWidth = 8
        component.Orizz = 1
        component.Type = 0
        ' Format 16 stays as set, because the pencil handler never overwrites Format for PBar.
        component.Format = 16
        component.TypeComp = "PBar"
        listComp.Add(component)
        currentPage.ListComponent = listComp
        updateComponents()
        drawImages()
        getProgBarPanell(component)
    End Sub

    ''' <summary>
    ''' Click sul tasto per aggiunnge una immagine
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_Picture_Click(sender As Object, e As EventArgs) Handles Button_Picture.Click
        notVisible()
        GroupBox_Number.Visible = True
        Dim currentPage As New DisplayPage
        Dim index As Integer = ListBox_Pages.SelectedIndex
        currentPage = listPages(index)
        Dim component As New DisplayComponent
        Dim listComp As New List(Of DisplayComponent)
        If currentPage.ListComponent IsNot Nothing Then
            listComp = currentPage.ListComponent
        End If
        If currentPage.ListComponent Is Nothing Then
            countComp = 0
        Else
            countComp = currentPage.ListComponent.Count()
        End If
        component.ID = countComp + 1
        ' The caption Pic selects the lamp branch in modifyDrawnObject. Format 14 is the Small
        ' lamp: 8 units, or 24 pixels, on the canvas.
        component.Typology = "[" + component.ID.ToString + "] " + "Pic"
        component.Reg = 26
        component.Bit = 1
        component.PosX = 0
        component.PosY = 0
        component.Orizz = 1
        component.Format = 14
        ' PicOn and PicOff hold "1" or "0", which decides the lamp bitmap each preview box in
        ' getPicPanell shows. Here the off preview starts dark and the on preview lit.
        component.PicOn = "1"
        component.PicOff = "0"
        component.TypeComp = "Picture"
        component.Type = 0
        listComp.Add(component)
        currentPage.ListComponent = listComp
        updateComponents()
        drawImages()
        getPicPanell(component)
    End Sub

    ''' <summary>
    ''' Click sul tasto per aggiunnge un rettangolo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_Rectangle_Click(sender As Object, e As EventArgs) Handles Button_Rectangle.Click
        notVisible()
        GroupBox_Number.Visible = True
        Dim currentPage As New DisplayPage
        Dim index As Integer = ListBox_Pages.SelectedIndex
        currentPage = listPages(index)
        Dim component As New DisplayComponent
        Dim listComp As New List(Of DisplayComponent)
        If currentPage.ListComponent IsNot Nothing Then
            listComp = currentPage.ListComponent
        End If
        If currentPage.ListComponent Is Nothing Then
            countComp = 0
        Else
            countComp = currentPage.ListComponent.Count()
        End If
        component.ID = countComp + 1
        ' The caption Rect selects drawRect in modifyDrawnObject. Rectangles get no format or type
        ' entries in loadRadDrop, and Format 17 stays because the pencil handler skips Format for
        ' Rect.
        component.Typology = "[" + component.ID.ToString + "] " + "Rect"
        component.TypeComp = "Rect"
        component.PosX = 0
        component.PosY = 0
        component.Orizz = 1
        ' 16 by 16 units with line width 1 draws a 48 by 48 pixel box with a 7 pixel pen.
        component.RectLenght = 16
        component.RectLineWidth = 1
        component.RectWidth = 16
        component.Format = 17
        listComp.Add(component)
        currentPage.ListComponent = listComp
        updateComponents()
        drawImages()
        getRecPanell(component)
    End Sub

    ''' <summary>
    ''' Cambiamento della pagina selezionata
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ListBox_Pages_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_Pages.SelectedIndexChanged
        ' The drawn controls belong to the previous page. Clearing them first means that a page
        ' which fails in updateComponents, such as one with no component list, shows an empty
        ' canvas.
        PictureBox3.Controls.Clear()
        ' Absorbs any exception from updateComponents, for example a page whose component list is
        ' Nothing, so changing page never stops the form.
        Try
            updateComponents()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Richiama il pannello dei valori di una label
    ''' </summary>
    ''' <param name="component"></param>
    ''' <remarks></remarks>
    Private Sub getLabelPanell(ByVal component As DisplayComponent)
        ' cleanValues and then loadRadDrop must come before the assignments below. loadRadDrop
        ' rebinds the dropdowns and resets them to index 0, which would undo an earlier
        ' SelectedValue.
        cleanValues()
        loadRadDrop(component)
        ' Implicit conversion (Option Strict off) turns the numeric properties into text here.
        TextBox_Reg.Text = component.Reg
        TextBox_Bit.Text = component.Bit
        ' When the value changes, the ValueChanged handlers write PosX and PosY back to the
        ' selected component and redraw it. A value outside the control's Minimum and Maximum
        ' throws.
        NumericUpDownX.Value = component.PosX
        NumericUpDownY.Value = component.PosY
        TextBox_Label.Text = component.Label
        TextBox_Alternative.Text = component.Alternative
        ' SelectedValue is matched against the dropdown keys as text, e.g. Format 2 selects the
        ' Medium label entry.
        RadDropDown_Format.SelectedValue = component.Format.ToString
        If component.Reverse = 1 Then
            CheckBox_PosReverse.Checked = True
        Else
            CheckBox_PosReverse.Checked = False
        End If
        If component.LabelCheck = 1 Then
            CheckBox_Alternative.Checked = True
        Else
            CheckBox_Alternative.Checked = False
        End If
        If component.Orizz = 1 Then
            RadioButton_DirectionOrizz.Checked = True
        Else
            RadioButton_DirectionVert.Checked = True
        End If
        Panel_Format.Visible = True
        Panel_Label.Visible = True
        Panel_PosDirRev.Visible = True
        Panel_RegType.Visible = True
        TextBox_Bit.Visible = True
        TextBox_Reg.Visible = True
        NumericUpDownX.Visible = True
        NumericUpDownY.Visible = True
        TextBox_Label.Visible = True
        TextBox_Alternative.Visible = True
        CheckBox_Alternative.Visible = True
        CheckBox_PosReverse.Visible = True
        Label_Bit.Visible = True
        Label_Format.Visible = True
        Label_Reg.Visible = True
        Label_Object.Visible = True
        Label_Object.Text = Generic.GetResource("402")
        Label_Direction.Visible = True
        Label_PosX.Visible = True
        Label_PosY.Visible = True
        Label_Position.Visible = True
        Label_Reverse.Visible = True
        Label_Label.Visible = True
        Label_Alternative.Visible = True
        ' cleanValues has already unticked the box, so setting it False again raises no
        ' CheckedChanged. This explicit step keeps the text box's enabled state right in that
        ' case.
        If CheckBox_Alternative.Checked Then
            TextBox_Alternative.Enabled = True
        ElseIf CheckBox_Alternative.Checked = False Then
            TextBox_Alternative.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Richiama il pannello dei valori di un numero
    ''' </summary>
    ''' <param name="component"></param>
    ''' <remarks></remarks>
    Private Sub getNumberPanell(ByVal component As DisplayComponent)
        ' Same order as getLabelPanell. TextBox_Label is left empty for numbers; their Label is
        ' rebuilt from the three format controls when the pencil button is pressed.
        cleanValues()
        loadRadDrop(component)
        TextBox_Reg.Text = component.Reg
        NumericUpDownX.Value = component.PosX
        NumericUpDownY.Value = component.PosY

        spinDigits.Value = component.FormatDigits
        spinDecimals.Value = component.FormatDecimal
        checkSigned.Checked = component.FormatSigned
        RadDropDown_Format.SelectedValue = component.Format.ToString
        ' Type is the key into the type list, e.g. 4 selects Float. The pencil handler reads the
        ' type back by its shown text when it builds the suffix.
        RadDropDown_Type.SelectedValue = component.Type.ToString()
        If component.Reverse = 1 Then
            CheckBox_PosReverse.Checked = True
        Else
            CheckBox_PosReverse.Checked = False
        End If
        If component.LabelCheck = 1 Then
            CheckBox_Alternative.Checked = True
        Else
            CheckBox_Alternative.Checked = False
        End If
        If component.Orizz = 1 Then
            RadioButton_DirectionOrizz.Checked = True
        Else
            RadioButton_DirectionVert.Checked = True
        End If

        Panel_Format.Visible = True
        Panel_Number.Visible = True
        Panel_PosDirRev.Visible = True
        Panel_RegType.Visible = True
        RadDropDown_Type.Visible = True
        CheckBox_PosReverse.Visible = True
        Label_Type.Visible = True
        Label_Object.Visible = True
        Label_Object.Text = Generic.GetResource("403")
        Label_Format.Visible = True
        Label_Reg.Visible = True
        Label_PosX.Visible = True
        Label_PosY.Visible = True
        Label_Direction.Visible = True
        Label_Label.Visible = True
        Label_Reverse.Visible = True
        Label_Position.Visible = True
        TextBox_Reg.Visible = True
        NumericUpDownX.Visible = True
        NumericUpDownY.Visible = True
        TextBox_Label.Visible = True
    End Sub

    ''' <summary>
    ''' Richiama il pannello dei valori di una barra di avazamento
    ''' </summary>
    ''' <param name="component"></param>
    ''' <remarks></remarks>
    Private Sub getProgBarPanell(ByVal component As DisplayComponent)
        ' Progress bars get no format entries from loadRadDrop, so Panel_Format stays hidden. Only
        ' position, register, type and bar sizes are shown.
        cleanValues()
        loadRadDrop(component)
        NumericUpDownX.Value = component.PosX
        NumericUpDownY.Value = component.PosY
        TextBox_ProgressBarLeght.Text = component.ProgressBarLenght
        TextBox_ProgressBarMAX.Text = component.ProgressBarMax
        TextBox_ProgressBarMIN.Text = component.ProgressBarMin
        TextBox_ProgressBarWidth.Text = component.ProgressBarWidth
        TextBox_Reg.Text = component.Reg
        RadDropDown_Type.SelectedValue = component.Type.ToString()
        If component.Reverse = 1 Then
            CheckBox_PosReverse.Checked = True
        Else
            CheckBox_PosReverse.Checked = False
        End If
        If component.Orizz = 1 Then
            RadioButton_DirectionOrizz.Checked = True
        Else
            RadioButton_DirectionVert.Checked = True
        End If
        Panel_PosDirRev.Visible = True
        Panel_RegType.Visible = True
        Panel_ProgressBar.Visible = True
        RadDropDown_Type.Visible = True
        CheckBox_PosReverse.Visible = True
        Label_Type.Visible = True
        Label_Object.Visible = True
        Label_Object.Text = Generic.GetResource("404")
        Label_Reg.Visible = True
        Label_Reverse.Visible = True
        Label_PosX.Visible = True
        Label_PosY.Visible = True
        Label_Position.Visible = True
        Label_Direction.Visible = True
        Label_Width.Visible = True
        Label_Lenght.Visible = True
        Label_Max.Visible = True
        Label_MIN.Visible = True
        NumericUpDownX.Visible = True
        NumericUpDownY.Visible = True
        TextBox_ProgressBarLeght.Visible = True
        TextBox_ProgressBarMAX.Visible = True
        TextBox_ProgressBarMIN.Visible = True
        TextBox_ProgressBarWidth.Visible = True
        TextBox_Reg.Visible = True
    End Sub

    ''' <summary>
    ''' Richiama il pannello delle fotografie
    ''' </summary>
    ''' <param name="component"></param>
    ''' <remarks></remarks>
    Private Sub getPicPanell(ByVal component As DisplayComponent)
        ' Label_PictureOff and Label5 hold the editor's copies of PicOff and PicOn. The arrow
        ' buttons change them, and the pencil handler copies them back.
        cleanValues()
        loadRadDrop(component)
        TextBox_Bit.Text = component.Bit
        TextBox_Reg.Text = component.Reg
        NumericUpDownX.Value = component.PosX
        NumericUpDownY.Value = component.PosY
        Label_PictureOff.Text = component.PicOff
        Label5.Text = component.PicOn
        RadDropDown_Format.SelectedValue = component.Format.ToString
        If component.Reverse = 1 Then
            CheckBox_PosReverse.Checked = True
        Else
            CheckBox_PosReverse.Checked = False
        End If
        If component.Orizz = 1 Then
            RadioButton_DirectionOrizz.Checked = True
        Else
            RadioButton_DirectionVert.Checked = True
        End If

        ' Each preview shows the lamp for its own state: "0" gives the off image and anything else
        ' the on image, sized by the format key (e.g. key 15 gives 48 by 48). A key other than 13,
        ' 14 or 15 leaves bmp Nothing and clears the background.
        If component.PicOff = "0" Then
            Dim bmp As Bitmap
            Select Case RadDropDown_Format.SelectedValue.ToString()
                Case "14"
                    bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_S_off.bmp"), New Size(24, 24))
                    PictureBox1.Size = New Size(24, 24)
                Case "15"
                    bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_M_off.bmp"), New Size(48, 48))
                    PictureBox1.Size = New Size(48, 48)
                Case "13"
                    bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_L_off.bmp"), New Size(96, 96))
                    PictureBox1.Size = New Size(96, 96)
            End Select
            PictureBox1.BackgroundImage = bmp
        Else
            Dim bmp As Bitmap
            Select Case RadDropDown_Format.SelectedValue
                Case "14"
                    bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_S_on.bmp"), New Size(24, 24))
                    PictureBox1.Size = New Size(24, 24)
                Case "15"
                    bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_M_on.bmp"), New Size(48, 48))
                    PictureBox1.Size = New Size(48, 48)
                Case "13"
                    bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_L_on.bmp"), New Size(96, 96))
                    PictureBox1.Size = New Size(96, 96)
            End Select
            PictureBox1.BackgroundImage = bmp
        End If

        ' PictureBox2 follows PicOn by the same rule that PictureBox1 follows for PicOff, so both
        ' previews can show the same image.
        If component.PicOn = "0" Then
            Dim bmp As Bitmap
            Select Case RadDropDown_Format.SelectedValue
                Case "14"
                    bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_S_off.bmp"), New Size(24, 24))
                    PictureBox2.Size = New Size(24, 24)
                Case "15"
                    bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_M_off.bmp"), New Size(48, 48))
                    PictureBox2.Size = New Size(48, 48)
                Case "13"
                    bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_L_off.bmp"), New Size(96, 96))
                    PictureBox2.Size = New Size(96, 96)
            End Select
            PictureBox2.BackgroundImage = bmp
        Else
            Dim bmp As Bitmap
            Select Case RadDropDown_Format.SelectedValue.ToString()
                Case "14"
                    bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_S_on.bmp"), New Size(24, 24))
                    PictureBox2.Size = New Size(24, 24)
                Case "15"
                    bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_M_on.bmp"), New Size(48, 48))
                    PictureBox2.Size = New Size(48, 48)
                Case "13"
                    bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_L_on.bmp"), New Size(96, 96))
                    PictureBox2.Size = New Size(96, 96)
            End Select
            PictureBox2.BackgroundImage = bmp
        End If
        Panel_Picture.Visible = True
        Panel_PosDirRev.Visible = True
        Panel_RegType.Visible = True
        Panel_Format.Visible = True
        Button_PicOffDown.Visible = True
        Button_PicOffUp.Visible = True
        Button_PicOnUp.Visible = True
        Button_PicOnDown.Visible = True
        PictureBox1.Visible = True
        PictureBox2.Visible = True
        CheckBox_PosReverse.Visible = True
        TextBox_Bit.Visible = True
        TextBox_Reg.Visible = True
        NumericUpDownX.Visible = True
        NumericUpDownY.Visible = True
        Label_Format.Visible = True
        Label_Reg.Visible = True
        Label_Bit.Visible = True
        Label_Direction.Visible = True
        Label_Position.Visible = True
        Label_PosX.Visible = True
        Label_PosY.Visible = True
        Label_Reverse.Visible = True
        Label_Object.Visible = True
        Label_Object.Text = Generic.GetResource("405")
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label_PictureOff.Visible = True
        Label5.Visible = True
    End Sub

    ''' <summary>
    ''' Richiama il pannello con i valori di un rettangolo
    ''' </summary>
    ''' <param name="component"></param>
    ''' <remarks></remarks>
    Private Sub getRecPanell(ByVal component As DisplayComponent)
        ' Rectangles show no register, type or format fields. TextBox_RectLenght feeds the first
        ' size argument of drawRect.
        cleanValues()
        loadRadDrop(component)
        NumericUpDownX.Value = component.PosX
        NumericUpDownY.Value = component.PosY
        TextBox_RectLenght.Text = component.RectLenght
        TextBox_RectLineWidth.Text = component.RectLineWidth
        TextBox_RectWidth.Text = component.RectWidth
        If component.Reverse = 1 Then
            CheckBox_PosReverse.Checked = True
        Else
            CheckBox_PosReverse.Checked = False
        End If
        If component.Orizz = 1 Then
            RadioButton_DirectionOrizz.Checked = True
        Else
            RadioButton_DirectionVert.Checked = True
        End If
        Panel_Rect.Visible = True
        Panel_PosDirRev.Visible = True
        Label_Direction.Visible = True
        Label_Position.Visible = True
        Label_PosX.Visible = True
        Label_PosY.Visible = True
        Label_Reverse.Visible = True
        Label_Object.Visible = True
        Label_Object.Text = Generic.GetResource("406")
        Label_RectLineWidth.Visible = True
        Label_RectWidth.Visible = True
        NumericUpDownX.Visible = True
        NumericUpDownY.Visible = True
        TextBox_RectLenght.Visible = True
        TextBox_RectLineWidth.Visible = True
        TextBox_RectWidth.Visible = True
        CheckBox_PosReverse.Visible = True
    End Sub

    ''' <summary>
    ''' Cambiamento dell'elemento selezionato
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ListBox_Objects_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_Objects.SelectedIndexChanged
        ' Hiding everything first leaves only the panel of the chosen type visible. An unknown
        ' TypeComp falls to the empty Case Else and shows nothing.
        notVisible()
        Try 'MESSO PER IL CAMBIO PAGINA POICHE SE LO ESSO NON CONTIENE ELEMENTI VIENE SOLLEVATA UN ECCEZIONE
            Dim index As Integer = ListBox_Objects.SelectedIndex
            Dim component As DisplayComponent = listPages(ListBox_Pages.SelectedIndex).ListComponent(index)
            ' Dispatch here is on TypeComp, while drawing dispatches on the caption in Typology.
            ' Both must agree for a component to be edited and drawn as the same kind.
            Select Case component.TypeComp
                Case "PBar"
                    getProgBarPanell(component)
                    ' The canvas control is found by the name Draw plus ID. If no control has that
                    ' name, DirectCast yields Nothing and the call throws into the Catch after the
                    ' panel has already been filled.
                    DirectCast(PictureBox3.Controls("Draw" + component.ID.ToString), PictureBox).BringToFront()
                Case "Picture"
                    getPicPanell(component)
                    DirectCast(PictureBox3.Controls("Draw" + component.ID.ToString), PictureBox).BringToFront()
                Case "Rect"
                    getRecPanell(component)
                    DirectCast(PictureBox3.Controls("Draw" + component.ID.ToString), PictureBox).BringToFront()
                Case "Number"
                    getNumberPanell(component)
                    DirectCast(PictureBox3.Controls("Draw" + component.ID.ToString), PictureBox).BringToFront()
                Case "Label"
                    getLabelPanell(component)
                    DirectCast(PictureBox3.Controls("Draw" + component.ID.ToString), PictureBox).BringToFront()
                Case Else
            End Select
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Pulisce la scheremata
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub notVisible()
        ' Called before any panel opens, so fields of a previously selected type do not stay
        ' visible.
        Panel_Format.Visible = False
        Panel_Label.Visible = False
        Panel_Number.Visible = False
        Panel_Picture.Visible = False
        Panel_PosDirRev.Visible = False
        Panel_ProgressBar.Visible = False
        Panel_Rect.Visible = False
        Panel_RegType.Visible = False
        CheckBox_Alternative.Visible = False
        CheckBox_PosReverse.Visible = False
        TextBox_Alternative.Visible = False
        TextBox_Bit.Visible = False
        TextBox_Label.Visible = False
        NumericUpDownX.Visible = False
        NumericUpDownY.Visible = False
        TextBox_ProgressBarLeght.Visible = False
        TextBox_ProgressBarMAX.Visible = False
        TextBox_ProgressBarMIN.Visible = False
        TextBox_ProgressBarWidth.Visible = False
        TextBox_RectLenght.Visible = False
        TextBox_RectLineWidth.Visible = False
        TextBox_RectWidth.Visible = False
        TextBox_Reg.Visible = False
        RadDropDown_Type.Visible = False
        Label_Alternative.Visible = False
        Label_Bit.Visible = False
        Label_Direction.Visible = False
        Label_Format.Visible = False
        Label_Label.Visible = False
        Label_Lenght.Visible = False
        Label_Max.Visible = False
        Label_MIN.Visible = False
        Label_Object.Visible = False
        Label_PictureOff.Visible = False
        Label_Position.Visible = False
        Label_PosX.Visible = False
        Label_PosY.Visible = False
        Label_RectLineWidth.Visible = False
        Label_RectWidth.Visible = False
        Label_Reg.Visible = False
        Label_Reverse.Visible = False
        Label_Type.Visible = False
        Label_Width.Visible = False
    End Sub

    ''' <summary>
    ''' Clean dei valori dei componenti
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cleanValues()
        ' Gives every editor field a neutral value before a panel fills only its own fields. The
        ' pencil handler reads every box, so hidden fields are written back as these defaults,
        ' e.g. a label gets ProgressBarLenght from "0".
        TextBox_Alternative.Text = Nothing
        TextBox_Label.Text = ""
        TextBox_Bit.Text = 0
        TextBox_ProgressBarLeght.Text = 0
        TextBox_ProgressBarMAX.Text = 0
        TextBox_ProgressBarMIN.Text = 0
        TextBox_ProgressBarWidth.Text = 0
        TextBox_RectLenght.Text = 0
        TextBox_RectLineWidth.Text = 0
        TextBox_RectWidth.Text = 0
        TextBox_Reg.Text = 0
        CheckBox_PosReverse.Checked = False
        CheckBox_Alternative.Checked = False
        RadioButton_DirectionOrizz.Checked = True
        RadioButton_DirectionVert.Checked = False
        Label_PictureOff.Text = ""
        Label5.Text = ""
    End Sub
    ''' <summary>
    '''Modifica
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_Pencil_Click(sender As Object, e As EventArgs) Handles Button_Pencil.Click
        ' Applies every editor field to the selected component of the selected page. Both list
        ' boxes must have a selection, or the indexing below throws.
        Dim currentPage As New DisplayPage
        Dim index As Integer = ListBox_Pages.SelectedIndex

        Dim listComponent As List(Of DisplayComponent) = listPages(index).ListComponent
        Dim indexComp As Integer = ListBox_Objects.SelectedIndex
        Dim modifyingComp As DisplayComponent = listComponent(indexComp)
        ' IIf evaluates both branches and returns Object, which implicit conversion turns into the
        ' property's type.
        modifyingComp.LabelCheck = IIf(CheckBox_Alternative.Checked, 1, 0)
        If modifyingComp.TypeComp = "Number" Then
            ' For numbers, the shown Label is a printf-style format built from the spinners: %,
            ' then + when signed or a space otherwise, then the digits, a dot and the decimals.
            ' For example, signed with 6 and 2 gives %+6.2 before the suffix.
            modifyingComp.FormatDigits = Convert.ToInt32(spinDigits.Value)
            modifyingComp.FormatDecimal = Convert.ToInt32(spinDecimals.Value)
            modifyingComp.FormatSigned = checkSigned.Checked
            modifyingComp.Label = "%"
            If modifyingComp.FormatSigned Then
                modifyingComp.Label += "+"
            Else
                modifyingComp.Label += " "
            End If
            modifyingComp.Label += modifyingComp.FormatDigits.ToString
            modifyingComp.Label += "."
            modifyingComp.Label += modifyingComp.FormatDecimal.ToString

            ' The suffix depends on a value read using the Address attribute taken from
            ' controller.xml. XmlResolver is set to Nothing, so external references in that file
            ' are not fetched.
            Dim xmlDoc As New XmlDocument()
            xmlDoc.XmlResolver = Nothing
            Try
                Dim pathXml As String = My.Settings.DirectoryXml + "controller.xml"
                xmlDoc.Load(pathXml)
                Dim Address As String = DirectCast(xmlDoc.SelectSingleNode("descendant::Address"), XmlElement).GetAttribute("value")
                ' Uses the second byte returned. A 0 adds f, a 1 picks the suffix from the chosen
                ' type, and any other value adds none. For example, Int with 1 completes %+6.2d.
                Dim listSettingBit As List(Of Byte) = Generic.ReadRegister(Address, 2, 1)
                If listSettingBit(1) = 0 Then
                    modifyingComp.Label += "f"
                ElseIf listSettingBit(1) = 1 Then
                    Select Case RadDropDown_Type.Text.ToString
                        Case "uInt"
                            modifyingComp.Label += "u"
                        Case "Int"
                            modifyingComp.Label += "d"
                        Case "uLong"
                            modifyingComp.Label += "lu"
                        Case "Long"
                            modifyingComp.Label += "ld"
                        Case "Float"
                            modifyingComp.Label += "f"
                    End Select
                End If
            Catch ex As Exception
                Select Case RadDropDown_Type.Text.ToString
                    Case "uInt"
                        modifyingComp.Label += "u"
                    Case "Int"
                        modifyingComp.Label += "d"
                    Case "uLong"
                        modifyingComp.Label += "lu"
                    Case "Long"
                        modifyingComp.Label += "ld"
                    Case "Float"
                        modifyingComp.Label += "f"
                End Select
            End Try
        Else
            ' Other types keep their old text when the box is empty. For pictures, bars and
            ' rectangles, cleanValues leaves the box empty, so their Label is unchanged.
            modifyingComp.Label = IIf(TextBox_Label.Text.Length > 0, TextBox_Label.Text, modifyingComp.Label)
        End If
        ' Without the alternative option, the alternative text mirrors Label, so the two differ
        ' only while the check box is ticked.
        If modifyingComp.LabelCheck = 1 Then
            modifyingComp.Alternative = IIf(TextBox_Alternative.Text.Length > 0, TextBox_Alternative.Text, modifyingComp.Alternative)
        ElseIf modifyingComp.LabelCheck = 0 Then
            modifyingComp.Alternative = modifyingComp.Label
        End If
        ' Empty boxes keep the stored values. Boxes that are hidden for this type still hold the 0
        ' written by cleanValues and are copied as such.
        modifyingComp.Bit = IIf(TextBox_Bit.Text.Length > 0, TextBox_Bit.Text, modifyingComp.Bit)
        ' The NumericUpDown handlers already write the position live; here it is taken again from
        ' the same controls.
        modifyingComp.PosX = Convert.ToInt32(NumericUpDownX.Value)
        modifyingComp.PosY = Convert.ToInt32(NumericUpDownY.Value)
        modifyingComp.ProgressBarLenght = IIf(TextBox_ProgressBarLeght.Text.Length > 0, TextBox_ProgressBarLeght.Text, modifyingComp.ProgressBarLenght)
        modifyingComp.ProgressBarMax = IIf(TextBox_ProgressBarMAX.Text.Length > 0, TextBox_ProgressBarMAX.Text, modifyingComp.ProgressBarMax)
        modifyingComp.ProgressBarMin = IIf(TextBox_ProgressBarMIN.Text.Length > 0, TextBox_ProgressBarMIN.Text, modifyingComp.ProgressBarMin)
        modifyingComp.ProgressBarWidth = IIf(TextBox_ProgressBarWidth.Text.Length > 0, TextBox_ProgressBarWidth.Text, modifyingComp.ProgressBarWidth)
        modifyingComp.RectLenght = IIf(TextBox_RectLenght.Text.Length > 0, TextBox_RectLenght.Text, modifyingComp.RectLenght)
        modifyingComp.RectLineWidth = IIf(TextBox_RectLineWidth.Text.Length > 0, TextBox_RectLineWidth.Text, modifyingComp.RectLineWidth)
        modifyingComp.RectWidth = IIf(TextBox_RectWidth.Text.Length > 0, TextBox_RectWidth.Text, modifyingComp.RectWidth)
        modifyingComp.Reg = IIf(TextBox_Reg.Text.Length > 0, TextBox_Reg.Text, modifyingComp.Reg)
        modifyingComp.Reverse = IIf(CheckBox_PosReverse.Checked, 1, 0)
        modifyingComp.Orizz = IIf(RadioButton_DirectionOrizz.Checked, 1, 0)
        ' Copies the preview states set by the lamp arrow buttons. For non-picture types,
        ' cleanValues left both labels empty.
        modifyingComp.PicOff = Label_PictureOff.Text
        modifyingComp.PicOn = Label5.Text
        ' Rect and PBar keep their fixed Format 17 and 16, since loadRadDrop gives them no format
        ' entries to choose from.
        If modifyingComp.TypeComp <> "Rect" And modifyingComp.TypeComp <> "PBar" Then
            modifyingComp.Format = RadDropDown_Format.SelectedValue
        End If
        ' SelectedValue is the type key as text, e.g. "4" for Float. All other kinds are reset to
        ' 0.
        If modifyingComp.TypeComp = "Number" Or modifyingComp.TypeComp = "PBar" Then
            modifyingComp.Type = RadDropDown_Type.SelectedValue
        Else
            modifyingComp.Type = 0
        End If
        ' A caption without %R is replaced by the label box text whenever Alternative is not
        ' empty. A Nothing string compares equal to "" in VB, so an unset Alternative leaves the
        ' caption alone.
        If modifyingComp.Alternative <> "" And Not modifyingComp.Typology.Contains("%R") Then
            modifyingComp.Typology = "[" + modifyingComp.ID.ToString + "] " + TextBox_Label.Text
        End If
        ' Number captions are rebuilt from the register box instead, e.g. register 40 on ID 2
        ' gives [2] %R40.
        If modifyingComp.Typology.Contains("%R") Then
            modifyingComp.Typology = "[" + modifyingComp.ID.ToString + "] %R" + TextBox_Reg.Text
        End If

        ' Writes back at the same index. updateComponents then redraws every component from the
        ' list and selects the last one, so the edited component is reselected by its index
        ' afterwards.
        listComponent(indexComp) = modifyingComp
        updateComponents()
        ListBox_Objects.SelectedItem = ListBox_Objects.Items(indexComp)
    End Sub

    ''' <summary>
    ''' Rimuove una pagina esistente
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_RemovePage_Click(sender As Object, e As EventArgs) Handles Button_RemovePage.Click
        ' With more than one page, the selected page is removed and IDs are renumbered so each
        ' equals its position plus one again. The last remaining page is never removed, only
        ' emptied.
        Dim indexPage As Integer = ListBox_Pages.SelectedIndex
        If listPages.Count > 1 Then
            listPages.RemoveAt(indexPage)
            ' updatePages then selects the last remaining page and redraws it.
            ListBox_Pages.ClearSelected()
            correctIdPage()
            updatePages()
        Else
            ' A single page without a component list is left as it is.
            If listPages(indexPage).ListComponent IsNot Nothing Then
                listPages(indexPage).ListComponent.Clear()
                ListBox_Objects.DataSource = Nothing
                PictureBox3.Controls.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rimozione di oggetto
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_RemoveObject_Click(sender As Object, e As EventArgs) Handles Button_RemoveObject.Click
        Dim indexPage As Integer = ListBox_Pages.SelectedIndex
        Dim listComponents As List(Of DisplayComponent) = listPages(indexPage).ListComponent
        If listComponents IsNot Nothing Then
            ' With two or more components, only the selected one is removed. With one left, the
            ' whole list and the canvas are cleared instead.
            If listComponents.Count > 1 Then
                Dim indexComp As Integer = ListBox_Objects.SelectedIndex
                ' Every branch removes the canvas control named Draw plus the component's ID,
                ' whatever its caption.
                Select Case Mid(listComponents(indexComp).Typology, InStr(listComponents(indexComp).Typology, "] ") + 2)
                    Case "PBar"
                        PictureBox3.Controls.Remove(PictureBox3.Controls("Draw" + listComponents(indexComp).ID.ToString))
                    Case "Pic"
                        PictureBox3.Controls.Remove(PictureBox3.Controls("Draw" + listComponents(indexComp).ID.ToString))
                    Case "Rect"
                        PictureBox3.Controls.Remove(PictureBox3.Controls("Draw" + listComponents(indexComp).ID.ToString))
                    Case Else
                        PictureBox3.Controls.Remove(PictureBox3.Controls("Draw" + listComponents(indexComp).ID.ToString))
                End Select
                listComponents.RemoveAt(indexComp)
                listPages(indexPage).ListComponent = listComponents
                ' Renumbering must follow the removal so that IDs, list keys and control names
                ' match positions again. For example, removing [2] from three items turns [3] Rect
                ' into [2] Rect, and updateComponents then redraws under the new names.
                correctIdComp()
                updateComponents()
            Else
                listPages(indexPage).ListComponent.Clear()
                ListBox_Objects.DataSource = Nothing
                PictureBox3.Controls.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Corregge la lista dei componenti
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub correctIdComp()
        ' Rebuilds each caption by keeping the text after the first "] " and putting the new
        ' number in front. If "] " is missing, InStr returns 0 and Mid starts from the second
        ' character.
        Dim nextId As Integer = 1
        For Each item As DisplayComponent In listPages(ListBox_Pages.SelectedIndex).ListComponent
            item.ID = nextId
            item.Typology = "[" + item.ID.ToString + "] " + Mid(item.Typology, InStr(item.Typology, "] ") + 2)
            nextId += 1
        Next
    End Sub

    ''' <summary>
    ''' Corregge la lista delle pagine
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub correctIdPage()
        ' Names are regenerated from the new ID, so after a renumbering every Name reads Page [n].
        Dim index As Integer
        Dim item As DisplayPage
        For index = 0 To listPages.Count - 1
            item = listPages.Item(index)
            item.ID = index + 1
            item.Name = "Page [" + item.ID.ToString + "]"
        Next
    End Sub

    ''' <summary>
    ''' Click sul tasto per spostare la pagina selezionata in alto
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_UpPage_Click(sender As Object, e As EventArgs) Handles Button_UpPage.Click
        ' Swaps the selected page with the one above and exchanges their IDs. For example,
        ' positions 1 and 2 holding IDs 3 and 2 end as ID 2 at position 1 and ID 3 at position 2,
        ' keeping ID equal to position plus one.
        Dim index As Integer = ListBox_Pages.SelectedIndex
        If index > 0 Then
            Dim newPage As DisplayPage
            Dim tmpPage As DisplayPage
            newPage = listPages(index)
            tmpPage = listPages(index - 1)
            newPage.ID = newPage.ID - 1
            newPage.Name = "Page [" + newPage.ID.ToString + "]"
            tmpPage.ID = newPage.ID + 1
            tmpPage.Name = "Page [" + tmpPage.ID.ToString + "]"
            listPages(index) = tmpPage
            listPages(index - 1) = newPage
            updatePages()
            ' updatePages selects the last page, so the moved page is reselected at its new
            ' position before the redraw.
            ListBox_Pages.SelectedItem = ListBox_Pages.Items(index - 1)
            redrawObject()
        End If
    End Sub

    ''' <summary>
    ''' Pagina su
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_DeviceUp_Click(sender As Object, e As EventArgs) Handles Button_DeviceUp.Click
        ' Moves only the selection, not the page. The selection change also runs the page-change
        ' handler.
        Dim indexPage As Integer = ListBox_Pages.SelectedIndex
        If indexPage <> 0 Then
            ListBox_Pages.SelectedItem = ListBox_Pages.Items(indexPage - 1)
            redrawObject()
        End If
    End Sub

    ''' <summary>
    ''' Click sul tasto per spostare la pagina selezionata in basso
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_DownPage_Click(sender As Object, e As EventArgs) Handles Button_DownPage.Click
        Dim index As Integer = ListBox_Pages.SelectedIndex
        ' Mirror of the upward move: the last page cannot go down, and the IDs of both pages are
        ' exchanged with the swap.
        If index < listPages.Count - 1 Then
            Dim newPage As DisplayPage
            Dim tmpPage As DisplayPage
            newPage = listPages(index)
            tmpPage = listPages(index + 1)
            newPage.ID = newPage.ID + 1
            newPage.Name = "Page [" + newPage.ID.ToString + "]"
            tmpPage.ID = newPage.ID - 1
            tmpPage.Name = "Page [" + tmpPage.ID.ToString + "]"
            listPages(index) = tmpPage
            listPages(index + 1) = newPage
            updatePages()
            ListBox_Pages.SelectedItem = ListBox_Pages.Items(index + 1)
            redrawObject()
        End If
    End Sub

    ''' <summary>
    ''' Pagina giu
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_DeviceDown_Click(sender As Object, e As EventArgs) Handles Button_DeviceDown.Click
        ' Moves only the selection to the next page; nothing happens when the last page is already
        ' selected.
        Dim indexPage As Integer = ListBox_Pages.SelectedIndex
        If indexPage <> listPages.Count - 1 Then
            ListBox_Pages.SelectedItem = ListBox_Pages.Items(indexPage + 1)
            redrawObject()
        End If
    End Sub

    ''' <summary>
    ''' Click sul tasto per spostare il componente selezionato in alto
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_UpObject_Click(sender As Object, e As EventArgs) Handles Button_UpObject.Click
        ' Swaps the selected component with the one above. The IDs are exchanged, the captions get
        ' the new numbers, and each component is stored at its ID minus one. For example, the
        ' component at position 2 with ID 3 becomes ID 2 at position 1.
        Dim currentPage As DisplayPage
        Dim indexPage As Integer = ListBox_Pages.SelectedIndex
        currentPage = listPages(indexPage)
        Dim indexComp As Integer = ListBox_Objects.SelectedIndex
        If indexComp > 0 Then
            Dim comp1 As DisplayComponent
            Dim comp2 As DisplayComponent
            comp1 = currentPage.ListComponent(indexComp)
            comp2 = currentPage.ListComponent(indexComp - 1)
            comp1.ID = comp1.ID - 1
            comp2.ID = comp2.ID + 1
            comp1.Typology = "[" + comp1.ID.ToString + "] " + Mid(comp1.Typology, InStr(comp1.Typology, "] ") + 2)
            comp2.Typology = "[" + comp2.ID.ToString + "] " + Mid(comp2.Typology, InStr(comp2.Typology, "] ") + 2)
            ' Storing by the new IDs puts both objects in swapped slots only while IDs matched
            ' positions plus one before the move.
            currentPage.ListComponent(comp1.ID - 1) = comp1
            currentPage.ListComponent(comp2.ID - 1) = comp2
            updateComponents()
            ' updateComponents selects the last item and redraws, so the moved component is
            ' reselected by its new position.
            ListBox_Objects.SelectedItem = ListBox_Objects.Items(comp1.ID - 1)
        End If
    End Sub

    ''' <summary>
    ''' Click sul tasto per spostare il componente selezionato in basso
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_DownObject_Click(sender As Object, e As EventArgs) Handles Button_DownObject.Click
        ' Mirror of the upward move: the last component cannot move down, and IDs, captions and
        ' slots are exchanged the same way.
        Dim currentPage As DisplayPage
        Dim index As Integer = ListBox_Pages.SelectedIndex
        currentPage = listPages(index)
        Dim indexComp As Integer = ListBox_Objects.SelectedIndex
        If currentPage.ListComponent IsNot Nothing Then
            If indexComp < currentPage.ListComponent.Count - 1 Then
                Dim comp1 As DisplayComponent
                Dim comp2 As DisplayComponent
                comp1 = currentPage.ListComponent(indexComp)
                comp2 = currentPage.ListComponent(indexComp + 1)
                comp1.ID = comp1.ID + 1
                comp2.ID = comp2.ID - 1
                comp1.Typology = "[" + comp1.ID.ToString + "] " + Mid(comp1.Typology, InStr(comp1.Typology, "] ") + 2)
                comp2.Typology = "[" + comp2.ID.ToString + "] " + Mid(comp2.Typology, InStr(comp2.Typology, "] ") + 2)
                currentPage.ListComponent.Item(comp1.ID - 1) = comp1
                currentPage.ListComponent.Item(comp2.ID - 1) = comp2
                updateComponents()
                ListBox_Objects.SelectedItem = ListBox_Objects.Items(comp1.ID - 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Immagine spenta
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_PicOffUp_Click(sender As Object, e As EventArgs) Handles Button_PicOffUp.Click
        ' Marks the off preview state as "1" and shows the lit lamp in PictureBox1. The value
        ' reaches the component's PicOff only when the pencil button is pressed.
        Label_PictureOff.Text = "1"
        Dim bmp As Bitmap
        ' Matches the shown text of the format entry (Small, Medium, Large), not its key as
        ' getPicPanell does. Any other text leaves bmp Nothing and clears the preview.
        Select Case RadDropDown_Format.Text
            Case "Small"
                bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_S_on.bmp"), New Size(24, 24))
                PictureBox1.Size = New Size(24, 24)
            Case "Medium"
                bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_M_on.bmp"), New Size(48, 48))
                PictureBox1.Size = New Size(48, 48)
            Case "Large"
                bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_L_on.bmp"), New Size(96, 96))
                PictureBox1.Size = New Size(96, 96)

        End Select
        PictureBox1.BackgroundImage = bmp
    End Sub

    ''' <summary>
    ''' Immagine spenta
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_PicOffDown_Click(sender As Object, e As EventArgs) Handles Button_PicOffDown.Click
        ' Sets the off preview state back to "0" and shows the dark lamp, sized by the same
        ' shown-text match.
        Label_PictureOff.Text = "0"
        Dim bmp As Bitmap
        Select Case RadDropDown_Format.Text
            Case "Small"
                bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_S_off.bmp"), New Size(24, 24))
                PictureBox1.Size = New Size(24, 24)
            Case "Medium"
                bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_M_off.bmp"), New Size(48, 48))
                PictureBox1.Size = New Size(48, 48)
            Case "Large"
                bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_L_off.bmp"), New Size(96, 96))
                PictureBox1.Size = New Size(96, 96)
        End Select
        PictureBox1.BackgroundImage = bmp
    End Sub

    ''' <summary>
    ''' Immagine accesa
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_PicOnUp_Click(sender As Object, e As EventArgs) Handles Button_PicOnUp.Click
        ' Sets the on preview state to "1" and shows the lit lamp in PictureBox2, which is copied
        ' to PicOn by the pencil handler.
        Label5.Text = "1"
        Dim bmp As Bitmap
        Select Case RadDropDown_Format.Text
            Case "Small"
                bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_S_on.bmp"), New Size(24, 24))
                PictureBox2.Size = New Size(24, 24)
            Case "Medium"
                bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_M_on.bmp"), New Size(48, 48))
                PictureBox2.Size = New Size(48, 48)
            Case "Large"
                bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_L_on.bmp"), New Size(96, 96))
                PictureBox2.Size = New Size(96, 96)
        End Select
        PictureBox2.BackgroundImage = bmp
    End Sub

    ''' <summary>
    ''' Immagine accesa
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button_PicOnDown_Click(sender As Object, e As EventArgs) Handles Button_PicOnDown.Click
        ' Sets the on preview state to "0", so PictureBox2 shows the dark lamp.
        Label5.Text = "0"
        Dim bmp As Bitmap
        Select Case RadDropDown_Format.Text
            Case "Small"
                bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_S_off.bmp"), New Size(24, 24))
                PictureBox2.Size = New Size(24, 24)
            Case "Medium"
                bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_M_off.bmp"), New Size(48, 48))
                PictureBox2.Size = New Size(48, 48)
            Case "Large"
                bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_L_off.bmp"), New Size(96, 96))
                PictureBox2.Size = New Size(96, 96)
        End Select
        PictureBox2.BackgroundImage = bmp
    End Sub

#Region "draw"


    ''' <summary>
    ''' Disegna l'immagine
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub drawImages()
        ' Draws only the component selected in ListBox_Objects. Both lists need a selection, so
        ' callers run it after updateComponents or while an object is selected.
        Dim index As Integer = ListBox_Pages.SelectedIndex
        Dim currentPage As DisplayPage = listPages(index)
        Dim indexComp As Integer = ListBox_Objects.SelectedIndex
        Dim component As DisplayComponent = currentPage.ListComponent.Item(indexComp)
        modifyDrawnObject(component)
    End Sub

    ''' <summary>
    ''' Modifica le impostazioni dell'immagine
    ''' </summary>
    ''' <param name="component"></param>
    ''' <remarks></remarks>
    Private Sub modifyDrawnObject(ByVal component As DisplayComponent)
        ' The kind is read from the caption after "[n] " in Typology, not from TypeComp. For
        ' example, "[2] PBar" takes the bar branch and "[3] %R26" the text branch.
        Select Case Mid(component.Typology, InStr(component.Typology, "] ") + 2)
            Case "Pic"
                Dim drawnObj As PictureBox
                ' The existing control is looked up by name so that a redraw updates it in place.
                ' The ControlCollection string indexer returns Nothing when no child has that
                ' name; only then is a new box created and wired to the click handler.
                drawnObj = PictureBox3.Controls("Draw" + component.ID.ToString)
                If drawnObj Is Nothing Then
                    drawnObj = New PictureBox
                    drawnObj.Name = "Draw" + component.ID.ToString
                    AddHandler drawnObj.Click, AddressOf selezionaElementoCorrente
                End If

                Dim bmp As Bitmap
                Select Case component.Format
                    Case Is = 14
                        ' Lamp sizes are 8, 16 and 32 units for keys 14, 15 and 13. The box is one
                        ' unit larger and centers the bitmap, e.g. Small gives a 24 pixel image in
                        ' a 27 pixel box. The canvas always uses the off bitmap.
                        bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_S_off.bmp"), New Size(8 * scalaX, 8 * scalaY))
                        drawnObj.Size = New Size(9 * scalaX, 9 * scalaY)
                    Case Is = 15
                        bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_M_off.bmp"), New Size(16 * scalaX, 16 * scalaY))
                        drawnObj.Size = New Size(17 * scalaX, 17 * scalaY)
                    Case Is = 13
                        bmp = New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\Lamp_L_off.bmp"), New Size(32 * scalaX, 32 * scalaY))
                        drawnObj.Size = New Size(33 * scalaX, 33 * scalaY)
                End Select
                drawnObj.BackgroundImage = bmp
                ' Positions are in display units, e.g. PosX 5 and PosY 2 put the box at 15, 6
                ' pixels.
                drawnObj.Location = New Point(component.PosX * scalaX, component.PosY * scalaY)
                drawnObj.BackgroundImageLayout = ImageLayout.Center
                PictureBox3.Controls.Add(drawnObj)
                drawnObj.Visible = True
                drawnObj.BringToFront()
            Case "PBar"
                Dim lenght As Integer = component.ProgressBarLenght
                Dim width As Integer = component.ProgressBarWidth
                Dim drawnObj As PictureBox
                drawnObj = PictureBox3.Controls("Draw" + component.ID.ToString)
                If drawnObj Is Nothing Then
                    drawnObj = New PictureBox
                    drawnObj.Name = "Draw" + component.ID.ToString
                    AddHandler drawnObj.Click, AddressOf selezionaElementoCorrente
                End If
                ' Vertical bars swap the axes, with width along x and length along y. For example,
                ' 32 by 8 gives 24 by 96 pixels instead of 96 by 24.
                If component.Orizz = 1 Then
                    Dim bmp As New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\bar_oriz.bmp"), New System.Drawing.Size(lenght * scalaX, width * scalaY))
                    drawnObj.BackgroundImage = bmp
                    drawnObj.Size = New Size(lenght * scalaX, width * scalaY)
                    drawnObj.Location = New Point(component.PosX * scalaX, component.PosY * scalaY)
                    drawnObj.BackgroundImageLayout = ImageLayout.Center
                    PictureBox3.Controls.Add(drawnObj)
                    drawnObj.Visible = True
                    drawnObj.BringToFront()
                Else
                    Dim bmp As New Bitmap(LoadImage(My.Settings.Directory + "\immagini\display\bar_vert.bmp"), New System.Drawing.Size(width * scalaY, lenght * scalaX))
                    drawnObj.BackgroundImage = bmp
                    drawnObj.Size = New Size(width * scalaY, lenght * scalaX)
                    drawnObj.Location = New Point(component.PosX * scalaX, component.PosY * scalaY)
                    drawnObj.BackgroundImageLayout = ImageLayout.Center
                    PictureBox3.Controls.Add(drawnObj)
                    drawnObj.Visible = True
                    drawnObj.BringToFront()
                End If
            Case "Rect"
                Dim drawnObj As PictureBox
                drawnObj = PictureBox3.Controls("Draw" + component.ID.ToString)
                If drawnObj Is Nothing Then
                    drawnObj = New PictureBox
                    drawnObj.Name = "Draw" + component.ID.ToString
                    AddHandler drawnObj.Click, AddressOf selezionaElementoCorrente
                End If
                ' RectLenght is passed as drawRect's height argument and RectWidth as width;
                ' drawRect sizes the box itself.
                drawRect(drawnObj, component.RectLenght, component.RectWidth, component.RectLineWidth, component.Orizz)
                drawnObj.Location = New Point(component.PosX * scalaX, component.PosY * scalaY)
                PictureBox3.Controls.Add(drawnObj)
                drawnObj.Visible = True
                drawnObj.BringToFront()
            Case Else
                Dim drawnObj As New PictureBox
                drawnObj = PictureBox3.Controls("Draw" + component.ID.ToString)
                If drawnObj Is Nothing Then
                    drawnObj = New PictureBox
                    drawnObj.Name = "Draw" + component.ID.ToString
                    AddHandler drawnObj.Click, AddressOf selezionaElementoCorrente
                End If
                ' A space is appended to the caption before drawing, e.g. "%R26" is drawn as "%R26
                ' ", five characters, which drawLabel uses for its width.
                Dim textTyp As String = Mid(component.Typology, InStr(component.Typology, "] ") + 2).ToString + " "
                ' Format keys map to font sizes: 1 and 4 to 8, 2 and 5 to 16, 0 and 3 to 32. Any
                ' other key draws nothing new into the box.
                Select Case component.Format.ToString
                    Case "1", "4"
                        drawLabel(drawnObj, textTyp, 8, component.Orizz)
                    Case "2", "5"
                        drawLabel(drawnObj, textTyp, 16, component.Orizz)
                    Case "0", "3"
                        drawLabel(drawnObj, textTyp, 32, component.Orizz)
                End Select
                drawnObj.Location = New Point(component.PosX * scalaX, component.PosY * scalaY)
                PictureBox3.Controls.Add(drawnObj)
                drawnObj.BringToFront()
        End Select
    End Sub

    ''' <summary>
    ''' Funzione per ridisegnare tutti gli oggetti
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub redrawObject()
        ' Clears the canvas so that every lookup in modifyDrawnObject misses and fresh controls
        ' are built. Drawing in list order with BringToFront each time leaves later components on
        ' top.
        Dim currentPage As DisplayPage
        Dim index As Integer = ListBox_Pages.SelectedIndex
        currentPage = listPages(index)
        PictureBox3.Controls.Clear()
        If currentPage.ListComponent IsNot Nothing Then
            For Each comp In currentPage.ListComponent
                modifyDrawnObject(comp)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Funzione per la selezione di un componente
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub selezionaElementoCorrente(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Click handler for canvas boxes. It finds the component whose Draw name matches the
        ' clicked box, raises the box and selects its row, which opens the editor through
        ' ListBox_Objects_SelectedIndexChanged. The row is taken as ID minus one, so it relies on
        ' IDs matching positions.
        Dim name As String = CType(sender, PictureBox).Name
        Dim currentPage As DisplayPage
        Dim index As Integer = ListBox_Pages.SelectedIndex
        currentPage = listPages(index)
        If currentPage.ListComponent IsNot Nothing Then
            For Each comp In currentPage.ListComponent
                If ("Draw" + comp.ID.ToString = name) Then
                    DirectCast(PictureBox3.Controls("Draw" + comp.ID.ToString), PictureBox).BringToFront()
                    ListBox_Objects.SelectedItem = ListBox_Objects.Items(comp.ID - 1)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Funzioni per la creazionme di una bmp
    ''' </summary>
    ''' <param name="pic"></param>
    ''' <param name="text"></param>
    ''' <param name="FontSize"></param>
    ''' <param name="orizz"></param>
    ''' <remarks></remarks>
    Private Sub drawLabel(ByRef pic As PictureBox, text As String, FontSize As Integer, orizz As Integer)
        Dim foreColor As Color = Color.Black
        Dim backColor As Color = Color.White
        Dim fontName As String = "Verdana"
        Dim textLength As Integer = text.Length
        ' The bitmap width is characters times font size times 2, and the height is font size
        ' times the Y scale. For example, "%R26 " at size 8 gives 80 by 24 pixels; the font itself
        ' is twice FontSize in points.
        Dim bitMap As New Bitmap(textLength * FontSize * 2, FontSize * scalaY)
        Dim g As Graphics = Graphics.FromImage(bitMap)
        Dim drawFont As New Font(fontName, FontSize * 2)
        Dim drawPoint As New PointF(1.0F, 1.0F)
        Dim coloreFront As SolidBrush = New SolidBrush(foreColor)
        Dim coloreBack As SolidBrush = New SolidBrush(backColor)
        g.FillRectangle(coloreBack, 0, 0, bitMap.Width, bitMap.Height)
        g.DrawString(text, drawFont, coloreFront, drawPoint)
        ' For vertical text, the box takes the swapped size before the bitmap is rotated 90
        ' degrees clockwise. Both then end up 24 wide and 80 high in the example above.
        If orizz = 0 Then
            pic.Height = bitMap.Width
            pic.Width = bitMap.Height
            bitMap.RotateFlip(RotateFlipType.Rotate90FlipNone)
            pic.Image = bitMap
        Else
            pic.Height = bitMap.Height
            pic.Width = bitMap.Width
            ' Horizontal boxes stretch the image to the box size, which here equals the bitmap
            ' size.
            pic.SizeMode = PictureBoxSizeMode.StretchImage
            pic.Image = bitMap
        End If
    End Sub

    ''' <summary>
    ''' A new Bitmap starts fully transparent, so only the outline covers the canvas behind it. The
    ''' pen is 7 pixels wide per line-width unit, e.g. 2 gives 14.
    ''' </summary>
    Private Sub drawRect(ByRef pic As PictureBox, height As Integer, width As Integer, lineWidth As Integer, orizz As Integer)
        Dim pen As Pen = New Pen(Color.Black, lineWidth * 7)
        Dim rect As Rectangle
        rect.X = 0
        rect.Y = 0
        ' For vertical, the bitmap is created length by width and then rotated, which swaps its
        ' sides. For example, length 20 and width 10 give 30 by 60 pixels, while horizontal gives
        ' 60 by 30.
        If orizz = 0 Then
            Dim bitMap As New Bitmap(height * scalaY, width * scalaX)
            bitMap.RotateFlip(RotateFlipType.Rotate90FlipNone)
            pic.Size = New Size(width * scalaX, height * scalaY)
            rect.Height = bitMap.Height
            rect.Width = bitMap.Width
            Dim g As Graphics = Graphics.FromImage(bitMap)
            g.DrawRectangle(pen, rect)
            pic.Image = bitMap
        Else
            Dim bitMap As New Bitmap(height * scalaX, width * scalaY)
            pic.Size = New Size(height * scalaX, width * scalaY)
            rect.Height = bitMap.Height
            rect.Width = bitMap.Width
            Dim g As Graphics = Graphics.FromImage(bitMap)

            g.DrawRectangle(pen, rect)
            pic.Image = bitMap
        End If
    End Sub
#End Region

#Region "xml"

    ''' <summary>
    ''' Salva in un file xml
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmDisplay_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing the form is the only point where the layout is saved. It overwrites
        ' DisplayComponents.xml with the current listPages.
        ToXMLPages()
    End Sub

    ''' <summary>
    ''' Salvataggio delle pagine e dei componenti
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ToXMLPages()
        'Creo una serializz: lui deve intuire quale struttura serializzare deve poter solo intuirla
        Dim serializer As New XmlSerializer(GetType(List(Of DisplayPage)))
        'Mi preparo il flusso di scrittura, indicandogli dove andare a scrivere
        Dim writer As New StreamWriter(My.Settings.DirectoryXml + "DisplayComponents.xml")
        'Serializzo la classe x sul canale writer
        serializer.Serialize(writer, listPages)
        ' Closing the writer flushes the buffered XML to the file before the form goes away.
        writer.Close()
    End Sub

    ''' <summary>
    ''' Reads the layout that ToXMLPages saves, from the same folder and file name. There is no
    ''' exception handling here, so Load needs the file to exist and to parse.
    ''' </summary>
    Private Sub LoadPageXML()
        Dim xmlDoc As New XmlDocument()
        xmlDoc.XmlResolver = Nothing
        Dim pathXml As String = My.Settings.DirectoryXml + "DisplayComponents.xml"
        ' The parsed document is not used afterwards. Its Load makes a malformed file fail before
        ' deserialization, with external references left unresolved.
        xmlDoc.Load(pathXml)
        'Creo un deserializzatore: lui deve intuire quale struttura deserializzare
        Dim deserializer As New XmlSerializer(GetType(List(Of DisplayPage)))
        'Mi preparo il flusso di lettura, indicandogli dove andare a leggere
        Dim reader As New StreamReader(My.Settings.DirectoryXml + "DisplayComponents.xml")
        'DeSerializzo il canale reader
        listPages = CType(deserializer.Deserialize(reader), List(Of DisplayPage))
        reader.Close()
        ' Binds only when pages exist, because updatePages selects the last item and fails on an
        ' empty list. In that case Load adds a first page.
        If listPages.Count > 0 Then
            updatePages()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Carica il nome del device in esame
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub getNameDevice()
        ' SelectNodes("device") is evaluated from the document node, so it matches only a root
        ' element named device. Any failure reading the file or its nodes is swallowed.
        Try
            Dim xmlDoc As New XmlDocument()
            xmlDoc.XmlResolver = Nothing
            Dim pathXml As String = My.Settings.DirectoryXml + "controller.xml"
            xmlDoc.Load(pathXml)
            Dim elementNodes As XmlNodeList
            elementNodes = xmlDoc.SelectNodes("device")
            For Each devicee As XmlElement In elementNodes
                Dim name As String = DirectCast(devicee.SelectSingleNode("descendant::Name"), XmlElement).GetAttribute("value")
                Dim fw As String = DirectCast(devicee.SelectSingleNode("descendant::Firmware"), XmlElement).GetAttribute("value")
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Modifica la prosizione X del componente
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NumericUpDownX_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownX.ValueChanged
        ' Keeps the component's position in step with the spinner and redraws just that component.
        ' It also fires when a panel method changes the spinner, which writes back the value just
        ' loaded.
        Dim index As Integer = ListBox_Pages.SelectedIndex
        Dim currentPage As DisplayPage = listPages(index)
        Dim indexComp As Integer = ListBox_Objects.SelectedIndex
        currentPage.ListComponent(indexComp).PosX = Convert.ToInt32(NumericUpDownX.Value)
        drawImages()
    End Sub

    ''' <summary>
    ''' Modifica la prosizione Y del componente
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NumericUpDownY_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownY.ValueChanged
        ' Same as the X handler for PosY: stores the spinner value on the selected component and
        ' redraws only that component.
        Dim index As Integer = ListBox_Pages.SelectedIndex
        Dim currentPage As DisplayPage = listPages(index)
        Dim indexComp As Integer = ListBox_Objects.SelectedIndex
        currentPage.ListComponent(indexComp).PosY = Convert.ToInt32(NumericUpDownY.Value)
        drawImages()
    End Sub

    ''' <summary>
    ''' Carico i menu a tendina
    ''' </summary>
    ''' <param name="component"></param>
    ''' <remarks></remarks>
    Private Sub loadRadDrop(component As DisplayComponent)
        ' Unbinding both dropdowns first lets their item sets be swapped for each component kind.
        RadDropDown_Format.DataSource = Nothing
        RadDropDown_Type.DataSource = Nothing
        Dim formatDictionary As New Dictionary(Of String, String)
        Dim typeDictionary As New Dictionary(Of String, String)

        ' Format keys differ by kind: labels 1 and 2, numbers 4, 5 and 3, pictures 14, 15 and 13.
        ' Rectangles get no entries, and progress bars only the type list. Integer keys are
        ' converted to strings when added, so SelectedValue is text such as "14".
        Select Case component.TypeComp
            Case "Label"
                formatDictionary.Add(1, "Small")
                formatDictionary.Add(2, "Medium")
            Case "Number", "PBar"
                If component.TypeComp = "Number" Then
                    formatDictionary.Add(4, "Small")
                    formatDictionary.Add(5, "Medium")
                    formatDictionary.Add(3, "Large")
                End If
                typeDictionary.Add(0, "uInt")
                typeDictionary.Add(1, "Int")
                typeDictionary.Add(2, "uLong")
                typeDictionary.Add(3, "Long")
                typeDictionary.Add(4, "Float")
            Case "Picture"
                formatDictionary.Add(14, "Small")
                formatDictionary.Add(15, "Medium")
                formatDictionary.Add(13, "Large")
        End Select
        'format
        ' Bound as lists: under Mono a BindingSource over an empty dictionary throws.
        RadDropDown_Format.DataSource = New BindingSource(formatDictionary.ToList(), Nothing)
        RadDropDown_Format.DisplayMember = "Value"
        RadDropDown_Format.ValueMember = "Key"
        ' Index 0 is the first entry added, so a freshly loaded panel shows Small until the panel
        ' method sets the component's own value.
        RadDropDown_Format.SelectedIndex = 0
        'type
        RadDropDown_Type.DataSource = New BindingSource(typeDictionary.ToList(), Nothing)
        RadDropDown_Type.DisplayMember = "Value"
        RadDropDown_Type.ValueMember = "Key"
        RadDropDown_Type.SelectedIndex = 0
    End Sub

    Private Sub cambiaformat()
        If RadDropDown_Type.SelectedValue = "Float" Then
            TextBox_Label.Text = "%+06.0f"
        End If
    End Sub
    ''' <summary>
    ''' Enables the alternative text only while its check box is ticked. It runs both on user clicks
    ''' and when a panel method changes Checked.
    ''' </summary>
    Private Sub CheckBox_Alternative_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Alternative.CheckedChanged
        If CheckBox_Alternative.Checked Then
            TextBox_Alternative.Enabled = True
        ElseIf CheckBox_Alternative.Checked = False Then
            TextBox_Alternative.Enabled = False
        End If
    End Sub

End Class
