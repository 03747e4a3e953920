' Fills the configuration form's drop-down lists when it loads, then reads controller.xml to show
' the stored address and to pick the Type_txt entry that matches the firmware value. The order
' matters: the lists are bound first so that SelectedIndex has items to point at, the XML values
' are applied next, and UpdateCampi2 runs only after the address and type are set. Input checking
' is attached last, through one shared Validazione instance whose handlers serve several text
' boxes.
Imports System.IO
Imports System.Xml

Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    Private Sub frmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetLanguage()

        ' The model list is only filled here when Cliente is "Lanroza"; the SelectedIndex values
        ' set below are positions in this list.
        If Cliente = "Lanroza" Then
            ' Keys are the strings "0" to "57" and each is added in step with its position, so the
            ' entry added Nth sits at index N, which is what the firmware Select Case below relies
            ' on.
            Dim dic14 As New Dictionary(Of String, String)
            dic14.Add("0", GetResource("d0"))
            dic14.Add("1", GetResource("d1"))
            dic14.Add("2", GetResource("d2"))
            dic14.Add("3", GetResource("d3"))
            dic14.Add("4", GetResource("d4"))
            dic14.Add("5", GetResource("d5"))
            dic14.Add("6", GetResource("d6"))
            dic14.Add("7", GetResource("d7"))
            dic14.Add("8", GetResource("d8"))
            dic14.Add("9", GetResource("d9"))
            dic14.Add("10", GetResource("d10"))
            dic14.Add("11", GetResource("d11"))
            dic14.Add("12", GetResource("d12"))
            dic14.Add("13", GetResource("d13"))
            dic14.Add("14", GetResource("d14"))
            dic14.Add("15", GetResource("d15"))
            dic14.Add("16", GetResource("d16"))
            dic14.Add("17", GetResource("d17"))
            dic14.Add("18", GetResource("d18"))
            dic14.Add("19", GetResource("d19"))
            dic14.Add("20", GetResource("d20"))
            dic14.Add("21", GetResource("d21"))
            dic14.Add("22", GetResource("d22"))
            dic14.Add("23", GetResource("d23"))
            dic14.Add("24", GetResource("d24"))
            dic14.Add("25", GetResource("d25"))
            dic14.Add("26", GetResource("d26"))
            dic14.Add("27", GetResource("d27"))
            dic14.Add("28", GetResource("d28"))
            dic14.Add("29", GetResource("d29"))
            dic14.Add("30", GetResource("d30"))
            dic14.Add("31", GetResource("d31"))
            dic14.Add("32", GetResource("d32"))
            dic14.Add("33", GetResource("d33"))
            dic14.Add("34", GetResource("d34"))
            dic14.Add("35", GetResource("d35"))
            dic14.Add("36", GetResource("d36"))
            dic14.Add("37", GetResource("d37"))
            ' Entry 38 is a literal dash line rather than a resource text, and no firmware case
            ' selects index 38; the 8B00 and 8B10 cases jump straight from 37 to 39.
            dic14.Add("38", "------------------")
            dic14.Add("39", GetResource("d39"))
            dic14.Add("40", GetResource("d40"))
            dic14.Add("41", GetResource("d41"))
            dic14.Add("42", GetResource("d42"))
            dic14.Add("43", GetResource("d43"))
            dic14.Add("44", GetResource("d44"))
            dic14.Add("45", GetResource("d45"))
            dic14.Add("46", GetResource("d46"))
            dic14.Add("47", GetResource("d47"))
            dic14.Add("48", GetResource("d48"))
            dic14.Add("49", GetResource("d49"))
            dic14.Add("50", GetResource("d50"))
            dic14.Add("51", GetResource("d51"))
            dic14.Add("52", GetResource("d52"))
            dic14.Add("53", GetResource("d53"))
            dic14.Add("54", GetResource("d54"))
            dic14.Add("55", GetResource("d55"))
            dic14.Add("56", GetResource("d56"))
            dic14.Add("57", GetResource("d57"))

            ' Binding through a BindingSource exposes each KeyValuePair as a list item, so the
            ' shown text comes from Value and SelectedValue yields the string key.
            Type_txt.DataSource = New BindingSource(dic14, Nothing)
            Type_txt.DisplayMember = "Value"
            Type_txt.ValueMember = "Key"
            Type_txt.SelectedIndex = 0
        End If

        ' The data-format list has two entries, keys "1" and "2", and starts on the first.
        Dim dic As New Dictionary(Of String, String)
        dic.Add("1", GetResource("fmt1"))
        dic.Add("2", GetResource("fmt2"))

        Fmtdata_txt.DataSource = New BindingSource(dic, Nothing)
        Fmtdata_txt.DisplayMember = "Value"
        Fmtdata_txt.ValueMember = "Key"
        Fmtdata_txt.SelectedIndex = 0

        Dim doc As New XmlDocument
        ' With no resolver, the loader does not fetch external resources such as DTDs that the
        ' file references.
        doc.XmlResolver = Nothing
        ' Plain string concatenation, so DirectoryXml must already end with a path separator for
        ' the file name to land inside that folder.
        Dim path As String = My.Settings.DirectoryXml + "controller.xml"
        doc.Load(path)

        ' The code expects an Address element to exist; if SelectSingleNode finds none, node is
        ' Nothing and GetAttribute raises an exception that stops the load.
        Dim node As XmlElement = doc.SelectSingleNode("descendant::Address")
        Address_txt.Text = node.GetAttribute("value")
        ' Val reads leading digits and stops at the first other character, so "12ab" gives 12 and
        ' an empty value gives 0.
        ind_dev = Val(Address_txt.Text)

        node = doc.SelectSingleNode("descendant::Firmware")
        ' Several firmware values share one entry, for example "8010" and "8020" both select 28. A
        ' value matching no case leaves the selection as it was, which is index 0 when the list
        ' was filled above.
        Select Case node.GetAttribute("value")
            Case "9BB0"
                Type_txt.SelectedIndex = 0
            Case "9BB3"
                Type_txt.SelectedIndex = 1
            Case "9BB1"
                Type_txt.SelectedIndex = 2
            Case "9BB2"
                Type_txt.SelectedIndex = 3
            Case "9BB4"
                Type_txt.SelectedIndex = 4
            Case "9BB5"
                Type_txt.SelectedIndex = 5
            Case "9BA6"
                Type_txt.SelectedIndex = 6
            Case "9BA7"
                Type_txt.SelectedIndex = 7
            Case "9BA8"
                Type_txt.SelectedIndex = 8
            Case "9BD1"
                Type_txt.SelectedIndex = 55
            Case "9BD2"
                Type_txt.SelectedIndex = 56
            Case "9560"
                Type_txt.SelectedIndex = 26
            Case "9570"
                Type_txt.SelectedIndex = 27
            Case "8010"
                Type_txt.SelectedIndex = 28
            Case "8020"
                Type_txt.SelectedIndex = 28
            Case "8210"
                Type_txt.SelectedIndex = 29
            Case "8230"
                Type_txt.SelectedIndex = 29
            Case "8110"
                Type_txt.SelectedIndex = 30
            Case "8120"
                Type_txt.SelectedIndex = 30
            Case "8300"
                Type_txt.SelectedIndex = 31
            Case "8310"
                Type_txt.SelectedIndex = 31
            Case "8400"
                Type_txt.SelectedIndex = 32
            Case "8410"
                Type_txt.SelectedIndex = 32
            Case "8500"
                Type_txt.SelectedIndex = 33
            Case "8510"
                Type_txt.SelectedIndex = 33
            Case "8600"
                Type_txt.SelectedIndex = 34
            Case "8610"
                Type_txt.SelectedIndex = 34
            Case "8700"
                Type_txt.SelectedIndex = 35
            Case "8710"
                Type_txt.SelectedIndex = 35
            Case "8800"
                Type_txt.SelectedIndex = 36
            Case "8810"
                Type_txt.SelectedIndex = 36
            Case "8900"
                Type_txt.SelectedIndex = 37
            Case "8910"
                Type_txt.SelectedIndex = 37
            Case "8B00"
                Type_txt.SelectedIndex = 39
            Case "8B10"
                Type_txt.SelectedIndex = 39
        End Select

        ' Runs after both the address and the type selection are in place, so it sees the loaded
        ' values rather than the defaults.
        UpdateCampi2()

        Dim valida As New Validazione
        ' The two address boxes get both KeyPress and Validating handlers, while the timeout and
        ' delay boxes below get only KeyPress, so their text is filtered while typing but not
        ' checked when focus leaves.
        AddHandler Address_txt.KeyPress, AddressOf valida.tb_KeyPress
        AddHandler Address_txt.Validating, AddressOf valida.tb_Validating

        AddHandler AddressProg_txt.KeyPress, AddressOf valida.tb_KeyPress
        AddHandler AddressProg_txt.Validating, AddressOf valida.tb_Validating

        AddHandler Timeout_txt.KeyPress, AddressOf valida.tb_KeyPress
        AddHandler SocketTimeout_txt.KeyPress, AddressOf valida.tb_KeyPress
        AddHandler Delay0_txt.KeyPress, AddressOf valida.tb_KeyPress
        AddHandler Timeout1_txt.KeyPress, AddressOf valida.tb_KeyPress

    End Sub
End Class
