' Shows and saves the check box options kept in Settings.xml in the configured XML directory,
' along with the log file folder held in application settings. On load it sets the localized
' captions and reads each Settings/Element node. For CheckBox entries it checks the top-level
' control with the matching name, using value, or defaultValue when value is empty. OK reloads the
' same file, writes each check box's state back into its node's value attribute, saves it, stores
' the log path and closes. Cancel closes without writing anything.
Imports System.Xml
Imports Telerik.WinControls
Public Class frmSettings

#Region "Label"
    Public Sub SetLanguage()
        Me.Text = GetResource("580") '"Opzioni"
        cbLogToFile.Text = GetResource("581") '"Log On a file"
        LabelLogPath.Text = GetResource("582") '"Log Path"
        btnLogPath.Text = GetResource("583") '"Change..."
        cbLogPanelOverlay.Text = GetResource("584") '"Overlay panel on window"
        btnOk.Text = GetResource("585") '"Ok"
        btnCancel.Text = GetResource("586") '"Cancel"
    End Sub
#End Region

#Region "Text Changed Event"
#End Region

#Region "Click Event"
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetLanguage()
        'Esamino XML per settings attuali...
        Dim doc As New XmlDocument
        doc.XmlResolver = Nothing
        Dim xmlFileName As String = My.Settings.DirectoryXml + "Settings.xml"
        doc.Load(xmlFileName)
        Dim nodes As XmlNodeList = doc.SelectNodes("Settings/Element")
        For Each node As XmlElement In nodes
            Dim controlType As String = node.GetAttribute("controlType")
            Select Case controlType
                Case "CheckBox"
                    If node.GetAttribute("value") = "" Then
                        Dim value As String = node.GetAttribute("defaultValue")
                        ' Find with False searches only the form's direct children, and First
                        ' throws when no control has the node's name.
                        Dim chk As CheckBox = Me.Controls.Find(node.GetAttribute("name"), False).First
                        Dim tempValue As Boolean = chk.Checked
                        ' On unparsable text TryParse sets tempValue to False, so "yes" unchecks
                        ' the box.
                        Boolean.TryParse(value, tempValue)
                        chk.Checked = tempValue
                    Else
                        Dim value As Boolean = True
                        ' An unparsable value likewise yields False, not the initial True.
                        Boolean.TryParse(node.GetAttribute("value"), value)
                        Dim chk As CheckBox = Me.Controls.Find(node.GetAttribute("name"), False).First
                        chk.Checked = value
                    End If
            End Select
        Next
        'Percorso dei LogFiles dalle impostazioni
        tbLogPath.Text = My.Settings.DirectoryLogFiles
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        'Aggiorno XML
        Dim doc As New XmlDocument
        doc.XmlResolver = Nothing
        Dim xmlFileName As String = My.Settings.DirectoryXml + "Settings.xml"
        doc.Load(xmlFileName)
        Dim nodes As XmlNodeList = doc.SelectNodes("Settings/Element")
        For Each node As XmlElement In nodes
            Dim name As String = node.GetAttribute("name")
            Dim controlType As String = node.GetAttribute("controlType")
            For Each ctrl As Control In Me.Controls
                ' TypeName gives "CheckBox", matching the last segment of
                ' "System.Windows.Forms.CheckBox", so only check boxes are written. The node's
                ' controlType is not consulted here.
                If TypeName(ctrl) = GetType(CheckBox).ToString.Split("."c)(GetType(CheckBox).ToString.Split("."c).Count - 1) AndAlso name = ctrl.Name Then
                    ' Checked is stored as "True"/"False", which load parses back.
                    node.SetAttribute("value", CType(ctrl, CheckBox).Checked)
                End If
            Next
        Next
        ' Elements with no matching check box keep their old value in the saved file.
        doc.Save(xmlFileName)
        'AGGIORNO PATH LOG FILES
        My.Settings.DirectoryLogFiles = tbLogPath.Text
        Me.Close()
    End Sub

    Private Sub btnLogPath_Click(sender As Object, e As EventArgs) Handles btnLogPath.Click
        Dim folderDialog As New FolderBrowserDialog
        folderDialog.SelectedPath = Me.tbLogPath.Text

        If (folderDialog.ShowDialog(Me)) = DialogResult.OK Then
            tbLogPath.Text = folderDialog.SelectedPath
        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region

End Class
