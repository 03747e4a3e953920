' User control that edits a read or write block descriptor, a pipe-separated string
' "device|address|resource|from|to", using device, resource and range options from
' RWBlockControl.xml in the configured XML directory. Choosing a device rebuilds the resource
' list, choosing a resource reconfigures the from and to spinners, and each edit rebuilds the
' stored string through SetDataProperty. Write must be set before the control loads, because it
' picks the "write" or "read" branch of the file. The _setData flag lets the Data setter push
' values into the controls without the change handlers overwriting the string half way.
Imports System.Xml

Public Class RWBlockControl

   ''' <summary>
   ''' Configured minimum of nuTo, kept so ChangeToMinValue can lower nuTo.Minimum again after
   ''' nuFrom decreases.
   ''' </summary>
   Private nuTo_minValue As Integer


   Private _data As String
   ''' <summary>
   ''' False only while the Data setter runs, so the change handlers skip SetDataProperty and no
   ''' partial control state is stored.
   ''' </summary>
   Private _setData As Boolean = True


   Public ReadOnly Property Address As String
      Get
         Return _data.Split("|")(1)
      End Get
   End Property

   Public ReadOnly Property Register As String
      Get
         ' Sum of the resource field and the from field; for "dev|7|100|5|9" this returns "105".
         ' Both fields must parse as integers.
         Dim inizio As Integer = Int32.Parse(_data.Split("|")(2))
         inizio = inizio + Int32.Parse(_data.Split("|")(3))
         Return inizio.ToString
      End Get
   End Property

   Public ReadOnly Property Number As String
      Get
         ' Count of positions from the from field to the to field inclusive; for "dev|7|100|5|9"
         ' this is 9 + 1 - 5 = 5.
         Dim fine As Integer = Int32.Parse(_data.Split("|")(4)) + 1
         fine -= Int32.Parse(_data.Split("|")(3))
         Return fine.ToString
      End Get
   End Property


   Public Property Data() As String
      Get
         Return _data
      End Get
      Set(ByVal value As String)
         ' Controls are set in dependency order: selecting the device rebuilds the resource list
         ' and resets the spinners, selecting the resource resets them to defaults, and setting
         ' nuFrom raises nuTo.Minimum, so the to value has to come last.
         _setData = False
         Try
            cbDevice.SelectedIndex = cbDevice.Items.IndexOf((From d In cbDevice.Items Where d = value.Split("|")(0) Select d).FirstOrDefault)
            tbRemoteAddress.Text = value.Split("|")(1)
            cbResource.SelectedIndex = cbResource.Items.IndexOf((From i In cbResource.Items Where i.Value = value.Split("|")(2) Select i).FirstOrDefault)
            ' NumericUpDown throws if the value lies outside the Minimum and Maximum just loaded
            ' for the selected resource.
            nuFrom.Value = Int32.Parse(value.Split("|")(3))
            nuTo.Value = Int32.Parse(value.Split("|")(4))
            ' Stored only after every control accepted its value; if a lookup or parse throws, the
            ' exception propagates and the previous string is kept, while Finally still re-enables
            ' the handlers.
            _data = value
         Finally
            _setData = True
         End Try
      End Set
   End Property


   Private _Write As Boolean
   Public Property Write() As Boolean
      Get
         Return _Write
      End Get
      Set(ByVal value As Boolean)
         _Write = value
      End Set
   End Property


   Private Sub RWBlockControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
      Dim strFilename As String = My.Settings.DirectoryXml & "RWBlockControl.xml"
      Dim doc As XmlDocument = New XmlDocument
      ' With no resolver, external DTDs or entities referenced by the file are not fetched.
      doc.XmlResolver = Nothing
      doc.Load(strFilename)

      Dim type As String = ""
      If Write Then
         type = "write"
      Else
         type = "read"
      End If

      Dim xdevices As XmlNodeList = doc.SelectNodes("/rwblock/" & type & "/device")
      For Each i As XmlElement In xdevices
         cbDevice.Items.Add(i.GetAttribute("name"))
      Next

      ' Wired after the device list is filled and before the first selection, so selecting index 0
      ' below runs the device handler and fills resources and ranges.
      AddHandler cbDevice.SelectedIndexChanged, AddressOf cbDevice_SelectedIndexChanged
      AddHandler cbResource.SelectedIndexChanged, AddressOf cbResource_SelectedIndexChanged


      If cbDevice.Items.Count > 0 Then
         cbDevice.SelectedIndex = 0
      End If
   End Sub

   Private Sub cbDevice_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
      cbResource.Items.Clear()
      Dim strFilename As String = My.Settings.DirectoryXml & "RWBlockControl.xml"
      Dim doc As XmlDocument = New XmlDocument
      doc.XmlResolver = Nothing
      doc.Load(strFilename)

      Dim type As String = ""
      If Write Then
         type = "write"
      Else
         type = "read"
      End If

      Dim xresources As XmlNode
      ' The device name goes into the XPath as a quoted literal; a missing device or resources
      ' node leaves the resource list empty.
      xresources = doc.SelectSingleNode("/rwblock/" & type & "/device[@name='" & cbDevice.Text & "']/resources")
      If Not xresources Is Nothing Then
         ' GetAttribute returns an empty string for a missing attribute, which Boolean.Parse
         ' rejects, so each resources node needs visible set to true or false.
         cbResource.Visible = Boolean.Parse(DirectCast(xresources, XmlElement).GetAttribute("visible"))
         lbResource.Visible = Boolean.Parse(DirectCast(xresources, XmlElement).GetAttribute("visible"))

         cbResource.DisplayMember = "Name"
         For Each i As Object In xresources.ChildNodes
            ' Items are anonymous objects; the combo shows Name, while SetDataProperty and
            ' ToString read Value through late binding.
            cbResource.Items.Add(New With {.Name = DirectCast(i, XmlElement).GetAttribute("name"), .Value = DirectCast(i, XmlElement).GetAttribute("value")})
         Next
      End If


      ' With no resources, no item gets selected and SetDataProperty below leaves the resource
      ' field empty.
      If cbResource.Items.Count > 0 Then
         cbResource.SelectedIndex = 0
      End If

      If _setData Then
         SetDataProperty()
      End If
      ChangeToMinValue()
   End Sub

   Private Sub cbResource_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
      ' Detached so that loading ranges and defaults below neither rebuilds the data string nor
      ' clamps nuTo for each intermediate value; reattached once the ranges are complete.
      RemoveHandler nuFrom.ValueChanged, AddressOf nuFrom_ValueChanged
      RemoveHandler nuTo.ValueChanged, AddressOf nuTo_ValueChanged

      Dim strFilename As String = My.Settings.DirectoryXml & "RWBlockControl.xml"
      Dim doc As XmlDocument = New XmlDocument
      doc.XmlResolver = Nothing
      doc.Load(strFilename)

      Dim type As String = ""
      If Write Then
         type = "write"
      Else
         type = "read"
      End If


      Dim xresource As XmlNode = doc.SelectSingleNode("/rwblock/" & type & "/device[@name='" & cbDevice.Text & "']/resources/resource[@name='" & cbResource.Text & "']")
      If Not xresource Is Nothing Then
         ' Resource-level from and to settings are applied first so the device-level ones below
         ' can replace them.
         For Each iChildren As Object In xresource.ChildNodes
            If DirectCast(iChildren, XmlElement).Name = "from" Then
               nuFrom.Visible = Boolean.Parse(DirectCast(iChildren, XmlElement).GetAttribute("visible"))
               lbFrom.Visible = Boolean.Parse(DirectCast(iChildren, XmlElement).GetAttribute("visible"))
               ' Minimum and Maximum are assigned before Value, which NumericUpDown rejects
               ' outside that range.
               nuFrom.Minimum = Int32.Parse(DirectCast(iChildren, XmlElement).GetAttribute("minvalue"))
               nuFrom.Maximum = Int32.Parse(DirectCast(iChildren, XmlElement).GetAttribute("maxvalue"))
               nuFrom.Value = Int32.Parse(DirectCast(iChildren, XmlElement).GetAttribute("default"))
            ElseIf DirectCast(iChildren, XmlElement).Name = "to" Then
               nuTo.Visible = Boolean.Parse(DirectCast(iChildren, XmlElement).GetAttribute("visible"))
               lbTo.Visible = Boolean.Parse(DirectCast(iChildren, XmlElement).GetAttribute("visible"))
               nuTo.Minimum = Int32.Parse(DirectCast(iChildren, XmlElement).GetAttribute("minvalue"))
               nuTo.Maximum = Int32.Parse(DirectCast(iChildren, XmlElement).GetAttribute("maxvalue"))
               nuTo.Value = Int32.Parse(DirectCast(iChildren, XmlElement).GetAttribute("default"))
            End If
         Next
      End If


      Dim xfrom As XmlNode = doc.SelectSingleNode("/rwblock/" & type & "/device[@name='" & cbDevice.Text & "']/from")
      If Not xfrom Is Nothing Then
         ' A device-level from with overridable "false", or with no overridable attribute,
         ' replaces the resource settings; with "true" the resource settings stay.
         If DirectCast(xfrom, XmlElement).HasAttribute("overridable") Then
            If Not Boolean.Parse(DirectCast(xfrom, XmlElement).GetAttribute("overridable")) Then
               nuFrom.Visible = Boolean.Parse(DirectCast(xfrom, XmlElement).GetAttribute("visible"))
               lbFrom.Visible = Boolean.Parse(DirectCast(xfrom, XmlElement).GetAttribute("visible"))
               nuFrom.Minimum = Int32.Parse(DirectCast(xfrom, XmlElement).GetAttribute("minvalue"))
               nuFrom.Maximum = Int32.Parse(DirectCast(xfrom, XmlElement).GetAttribute("maxvalue"))
               nuFrom.Value = Int32.Parse(DirectCast(xfrom, XmlElement).GetAttribute("default"))
            End If
         Else
            nuFrom.Visible = Boolean.Parse(DirectCast(xfrom, XmlElement).GetAttribute("visible"))
            lbFrom.Visible = Boolean.Parse(DirectCast(xfrom, XmlElement).GetAttribute("visible"))
            nuFrom.Minimum = Int32.Parse(DirectCast(xfrom, XmlElement).GetAttribute("minvalue"))
            nuFrom.Maximum = Int32.Parse(DirectCast(xfrom, XmlElement).GetAttribute("maxvalue"))
            nuFrom.Value = Int32.Parse(DirectCast(xfrom, XmlElement).GetAttribute("default"))
         End If
      End If

      Dim xto As XmlNode = doc.SelectSingleNode("/rwblock/" & type & "/device[@name='" & cbDevice.Text & "']/to")
      If Not xto Is Nothing Then
         If DirectCast(xto, XmlElement).HasAttribute("overridable") Then
            If Not Boolean.Parse(DirectCast(xto, XmlElement).GetAttribute("overridable")) Then
               nuTo.Visible = Boolean.Parse(DirectCast(xto, XmlElement).GetAttribute("visible"))
               lbTo.Visible = Boolean.Parse(DirectCast(xto, XmlElement).GetAttribute("visible"))
               nuTo.Minimum = Int32.Parse(DirectCast(xto, XmlElement).GetAttribute("minvalue"))
               nuTo.Maximum = Int32.Parse(DirectCast(xto, XmlElement).GetAttribute("maxvalue"))
               nuTo.Value = Int32.Parse(DirectCast(xto, XmlElement).GetAttribute("default"))
            End If
         Else
            nuTo.Visible = Boolean.Parse(DirectCast(xto, XmlElement).GetAttribute("visible"))
            lbTo.Visible = Boolean.Parse(DirectCast(xto, XmlElement).GetAttribute("visible"))
            nuTo.Minimum = Int32.Parse(DirectCast(xto, XmlElement).GetAttribute("minvalue"))
            nuTo.Maximum = Int32.Parse(DirectCast(xto, XmlElement).GetAttribute("maxvalue"))
            nuTo.Value = Int32.Parse(DirectCast(xto, XmlElement).GetAttribute("default"))
         End If
      End If

      nuTo_minValue = Convert.ToInt32(nuTo.Minimum)

      AddHandler nuFrom.ValueChanged, AddressOf nuFrom_ValueChanged
      AddHandler nuTo.ValueChanged, AddressOf nuTo_ValueChanged

      If _setData Then
         SetDataProperty()
      End If

      ChangeToMinValue()
   End Sub

   Private Sub SetDataProperty()
      ' The local shadows the field and is copied into it at the end, so the field only ever holds
      ' a complete string.
      Dim _data As String = ""
      _data &= cbDevice.Text
      _data &= "|"
      _data &= tbRemoteAddress.Text
      _data &= "|"
      ' With no resource selected the third field stays empty, for example "dev|7||0|10".
      If cbResource.SelectedItem IsNot Nothing Then
         _data &= cbResource.SelectedItem.Value.ToString
      End If
      _data &= "|"
      _data &= nuFrom.Value.ToString
      _data &= "|"
      _data &= nuTo.Value.ToString
      Me._data = _data
   End Sub

   Private Sub ChangeToMinValue()
      ' Keeps to at least from while both spinners are shown: with a configured minimum of 0 and
      ' from at 5, nuTo.Minimum becomes 5 and a to value of 3 is raised to 5; dropping from to 0
      ' restores the minimum 0.
      If nuFrom.Visible And nuTo.Visible Then
         If nuFrom.Value > nuTo_minValue Then
            nuTo.Minimum = nuFrom.Value
         Else
            nuTo.Minimum = nuTo_minValue
         End If
      End If
   End Sub

   Private Sub tbRemoteAddress_TextChanged(sender As Object, e As EventArgs) Handles tbRemoteAddress.TextChanged
      If _setData Then
         SetDataProperty()
      End If
      ChangeToMinValue()
   End Sub

   Private Sub nuFrom_ValueChanged(sender As Object, e As EventArgs) Handles nuFrom.ValueChanged
      If _setData Then
         SetDataProperty()
      End If
      ChangeToMinValue()
   End Sub

   Private Sub nuTo_ValueChanged(sender As Object, e As EventArgs) Handles nuTo.ValueChanged
      If _setData Then
         SetDataProperty()
      End If
      ChangeToMinValue()
   End Sub

   ''' <summary>
   ''' Unlike Data, fields of hidden controls are left empty, though all four separators are always
   ''' written, giving five fields.
   ''' </summary>
   Public Overrides Function ToString() As String
      Dim _data As String = ""
      If cbDevice.Visible Then
         _data &= cbDevice.Text
      End If
      _data &= "|"
      If tbRemoteAddress.Visible Then
         _data &= tbRemoteAddress.Text
      End If
      _data &= "|"
      If cbResource.Visible Then
         ' Reads the selected item's Value, so this assumes a selection whenever the resource
         ' combo is visible.
         _data &= cbResource.SelectedItem.Value.ToString
      End If
      _data &= "|"
      If nuFrom.Visible Then
         _data &= nuFrom.Value.ToString
      End If
      _data &= "|"
      If nuTo.Visible Then
         _data &= nuTo.Value.ToString
      End If
      Return _data
   End Function
End Class
