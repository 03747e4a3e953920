' Checks the text boxes of a WinForms settings form that hold an IPv4 address, a port, a device ID
' and a log folder path, and colours each box by the result. tb_KeyPress picks rules by the box's
' Name or Tag and discards keys as they are typed. It builds the text the box would hold with
' TestoConTasto, and the Scrittura functions accept partial input. tb_Validating runs the stricter
' Validazione functions when focus leaves a box. On failure it paints the box with
' coloreControlloNonValido and cancels the focus change, and on success it paints it with
' coloreControllo. coloreControllo has no initializer here, so it must be assigned before a valid
' box is painted with an intended colour.
Imports System.Text.RegularExpressions

Public Class Validazione
    'Colori validazione dati
    Public Shared coloreControllo As System.Drawing.Color
    ''' <summary>
    ''' Background colour given to any box whose content fails its check in tb_Validating.
    ''' </summary>
    Private Shared coloreControlloNonValido As System.Drawing.Color = Color.LightPink

    'SUBROUTINE generiche
    Private Shared Function ValidazioneIndirizzoIPv4(s As String) As Boolean

        ' An empty box counts as valid, and in VB Nothing also compares equal to String.Empty.
        If s = String.Empty Then
            Return True
        End If
        ' The regex checks only the shape, four dot-separated groups of one to three digits; the
        ' range of each group is checked below.
        Dim pattern As String = "(^[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}$)"

        ' Create a Regex   
        Dim rgIPAddress As New Regex(pattern)
        ' Stays False when the shape does not match.
        Dim result As Boolean = False
        ' Test whether the pattern matches the text box string
        If rgIPAddress.IsMatch(s) Then
            result = True
            For Each parte As String In s.Split("."c)
                Dim digPart As Integer = Integer.Parse(parte)
                If digPart < 0 Or digPart > 255 Then
                    Return False
                End If
            Next
        End If
        Return result
    End Function
    Private Shared Function ValidazionePorta(s As String) As Boolean

        If s = String.Empty Then
            Return True
        End If
        ' One to five digits; "70000" matches the pattern but fails the range check below, while
        ' "65535" passes.
        Dim pattern As String = "(^[0-9]{1,5}$)"

        ' Create a Regex  
        Dim rgPort As New Regex(pattern)
        Dim result As Boolean = False
        ' Test whether the pattern matches the text box string
        If rgPort.IsMatch(s) Then
            result = True
            Dim digPart As Integer = Integer.Parse(s)
            If digPart < 0 Or digPart > 65535 Then
                Return False
            End If
        End If
        Return result
    End Function
    Private Shared Function ValidazioneIDDevice(s As String) As Boolean

        ' Unlike the IP and port checks, there is no empty-string exit, so an empty box fails here
        ' because the pattern needs at least one digit.
        Dim pattern As String = "(^[0-9]{1,3}$)"

        ' Create a Regex  
        Dim rgIPAddress As New Regex(pattern)
        Dim result As Boolean = False
        ' Test whether the pattern matches the text box string
        If rgIPAddress.IsMatch(s) Then
            result = True
            Dim digPart As Integer = Integer.Parse(s)
            ' The range is 0 to 255, so "256" passes the regex but is rejected.
            If digPart < 0 Or digPart > 255 Then
                Return False
            End If
        End If
        Return result
    End Function
    ''' <summary>
    ''' Accepts a path that starts and ends with a backslash and has one to four segments of word
    ''' characters between them, such as "\logs\dev1\". A lone "\" or a segment with a space fails.
    ''' </summary>
    Private Shared Function ValidazioneDeviceLogFolder(s As String) As Boolean

        'Pattern validazione per path di rete
        Dim pattern As String = "(^\\\w+\\$)|(^\\\w+\\\w+\\$)|(^\\\w+\\\w+\\\w+\\$)|(^\\\w+\\\w+\\\w+\\\w+\\$)"

        ' Create a Regex  
        Dim rgIPAddress As New Regex(pattern)
        Dim result As Boolean = False
        ' Test whether the pattern matches the text box string
        If rgIPAddress.IsMatch(s) Then
            result = True
        End If

        Return result

    End Function

    ''' <summary>
    ''' Accepts an IPv4 address while it is still being typed: one to three groups, each optionally
    ''' followed by a trailing dot, or all four groups. For example, "192.168." passes but "192..1"
    ''' does not. The group values are not range-checked.
    ''' </summary>
    Private Shared Function ScritturaIndirizzoIPv4(s As String) As Boolean


        Dim pattern As String = "(^\d{1,3}\.?$)|(^\d{1,3}\.\d{1,3}\.?$)|(^\d{1,3}\.\d{1,3}\.\d{1,3}\.?$)|(^\d{1,3}\.\d{1,3}\.\d{1,3}\.\d{1,3}$)"

        ' Create a Regex   
        Dim rgIPAddress As New Regex(pattern)

        ' Test whether the pattern matches the text box string
        If rgIPAddress.IsMatch(s) Then
            Return True
        Else
            Return False
        End If

    End Function
    Private Shared Function ScritturaPorta(s As String) As Boolean


        ' Only the length of at most five digits is checked, so "99999" is accepted while typing
        ' but rejected by ValidazionePorta when focus leaves the box.
        Dim pattern As String = "(^\d{1,5}$)"

        ' Create a Regex   
        Dim rgPort As New Regex(pattern)

        ' Test whether the pattern matches the text box string
        If rgPort.IsMatch(s) Then
            Return True
        Else
            Return False
        End If

    End Function
    Private Shared Function ScritturaIDDevice(s As String) As Boolean


        ' At most three digits, so "999" can be typed and is rejected only later by
        ' ValidazioneIDDevice.
        Dim pattern As String = "(^\d{1,3}$)"

        ' Create a Regex   
        Dim rgIDDev As New Regex(pattern)

        ' Test whether the pattern matches the text box string
        If rgIDDev.IsMatch(s) Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' The text a box would hold once the key replaces its selection at the caret. The box is a
    ''' TextBox or a RadTextBox, both read through the same members.
    ''' </summary>
    Private Shared Function TestoConTasto(box As Object, key As Char) As String
        ' The members are resolved late-bound on Object. For Text "125" with SelectionStart 1,
        ' SelectionLength 1 and key '9', Remove gives "15" and Insert gives "195".
        Return box.Text.Remove(box.SelectionStart, box.SelectionLength).Insert(box.SelectionStart, key.ToString())
    End Function
    Private Shared Function ScritturaDeviceLogFolder(s As String) As Boolean


        ' Returns True when the candidate text is too long. tb_KeyPress uses the result without
        ' negating it, so a key that would bring the path to 11 characters or more is discarded.
        If s.Length > 10 Then
            Return True
        Else
            Return False
        End If

    End Function
    '----VALIDAZIONE LOSTFOCUS
    Public Sub tb_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If TypeOf sender Is Telerik.WinControls.UI.RadTextBox Then
            'Validazione IP
            Select Case CType(sender, Telerik.WinControls.UI.RadTextBox).Name
                Case "txt_IP"
                    If Not ValidazioneIndirizzoIPv4(CType(sender, Telerik.WinControls.UI.RadTextBox).Text) Then
                        ' On a RadTextBox the colour is set on TextBoxElement rather than on the
                        ' control itself.
                        CType(sender, Telerik.WinControls.UI.RadTextBox).TextBoxElement.BackColor = coloreControlloNonValido
                        e.Cancel = True
                    Else
                        CType(sender, Telerik.WinControls.UI.RadTextBox).TextBoxElement.BackColor = coloreControllo
                    End If

                Case "txt_port"
                    If Not ValidazionePorta(CType(sender, Telerik.WinControls.UI.RadTextBox).Text) Then
                        CType(sender, Telerik.WinControls.UI.RadTextBox).TextBoxElement.BackColor = coloreControlloNonValido
                        e.Cancel = True
                    Else
                        CType(sender, Telerik.WinControls.UI.RadTextBox).TextBoxElement.BackColor = coloreControllo
                    End If

                Case "txt_nodeID"
                    If Not ValidazioneIDDevice(CType(sender, Telerik.WinControls.UI.RadTextBox).Text) Then
                        CType(sender, Telerik.WinControls.UI.RadTextBox).TextBoxElement.BackColor = coloreControlloNonValido
                        e.Cancel = True
                    Else
                        CType(sender, Telerik.WinControls.UI.RadTextBox).TextBoxElement.BackColor = coloreControllo
                    End If
            End Select

        ElseIf TypeOf sender Is Windows.Forms.TextBox Then

            'Validazione ID Device
            Select Case CType(sender, Windows.Forms.TextBox).Name
                ' The Name check, the Tag check and the path check below are separate, so a
                ' TextBox that matches more than one of them is checked by each in turn.
                Case "Address_txt", "AddressProg_txt"
                    If Not ValidazioneIDDevice(CType(sender, Windows.Forms.TextBox).Text) Then
                        CType(sender, Windows.Forms.TextBox).BackColor = coloreControlloNonValido
                        e.Cancel = True
                    Else
                        CType(sender, Windows.Forms.TextBox).BackColor = coloreControllo
                    End If

            End Select
            ' Boxes tagged "eth0" hold a single IP octet, so each must be a non-empty number from
            ' 0 to 255.
            If CType(sender, Windows.Forms.TextBox).Tag = "eth0" Then
                'Validazione IP Controller
                If Not ValidazioneIDDevice(CType(sender, Windows.Forms.TextBox).Text) Then
                    CType(sender, Windows.Forms.TextBox).BackColor = coloreControlloNonValido
                    e.Cancel = True
                Else
                    CType(sender, Windows.Forms.TextBox).BackColor = coloreControllo
                End If
            End If

            'Validazione path log
            Select Case CType(sender, Windows.Forms.TextBox).Name
                Case "txtDirectory"
                    ' The text is wrapped in backslashes and written back before it is validated,
                    ' so "logs" becomes "\logs\". An empty box becomes "\", which then fails the
                    ' path check.
                    Dim path As String = CType(sender, Windows.Forms.TextBox).Text

                    If Not path.StartsWith("\") Then
                        path = "\" & path
                    End If
                    If Not path.EndsWith("\") Then
                        path = path & "\"
                    End If
                    CType(sender, Windows.Forms.TextBox).Text = path
                    If Not ValidazioneDeviceLogFolder(CType(sender, Windows.Forms.TextBox).Text) Then
                        CType(sender, Windows.Forms.TextBox).BackColor = coloreControlloNonValido
                        e.Cancel = True
                    Else
                        CType(sender, Windows.Forms.TextBox).BackColor = coloreControllo
                    End If
            End Select

        End If
    End Sub

    ''' <summary>
    ''' KeyPress handler. Setting e.Handled to True discards the typed character.
    ''' </summary>
    Public Sub tb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Backspace exits before any rule runs, so deleting is always allowed.
        If Convert.ToChar(Keys.Back) = e.KeyChar Then
            'handle backspace key as needed
            Exit Sub
        End If
        If TypeOf sender Is Telerik.WinControls.UI.RadTextBox Then
            'Validazione IP
            Select Case CType(sender, Telerik.WinControls.UI.RadTextBox).Name
                Case "txt_IP"
                    ' The IP box filters characters only; its structure is checked in
                    ' tb_Validating.
                    If Not (Char.IsDigit(e.KeyChar) Or Convert.ToChar(Keys.Back) = e.KeyChar Or e.KeyChar = ".") Then
                        'handle backspace key as needed
                        e.Handled = True
                    End If

                Case "txt_port"
                    ' For a box holding "6553", typing "5" gives "65535", which is accepted, but
                    ' any sixth digit is discarded.
                    If Not (Char.IsDigit(e.KeyChar) Or Convert.ToChar(Keys.Back) = e.KeyChar) Then
                        'handle backspace key as needed
                        e.Handled = True
                    Else
                        ' The candidate text replaces the current selection with the key at the
                        ' caret; Handled = True discards the key.
                        e.Handled = Not ScritturaPorta(TestoConTasto(sender, e.KeyChar))
                    End If


                ' Timeout boxes accept any number of digits, and tb_Validating has no check for
                ' them.
                Case "txt_timeout"
                    If Not (Char.IsDigit(e.KeyChar) Or Convert.ToChar(Keys.Back) = e.KeyChar) Then
                        'handle backspace key as needed
                        e.Handled = True
                    End If


                Case "txt_nodeID"
                    If Not (Char.IsDigit(e.KeyChar) Or Convert.ToChar(Keys.Back) = e.KeyChar) Then
                        'handle backspace key as needed
                        e.Handled = True
                    Else
                        ' Limits the node ID to three digits while typing.
                        e.Handled = Not ScritturaIDDevice(TestoConTasto(sender, e.KeyChar))
                    End If


            End Select

        ElseIf TypeOf sender Is Windows.Forms.TextBox Then

            'Validazione ID Device
            Select Case CType(sender, Windows.Forms.TextBox).Name
                Case "Address_txt", "AddressProg_txt"
                    If Not (Char.IsDigit(e.KeyChar) Or Convert.ToChar(Keys.Back) = e.KeyChar) Then
                        'handle backspace key as needed
                        e.Handled = True
                    Else
                        ' Same three-digit limit as txt_nodeID.
                        e.Handled = Not ScritturaIDDevice(TestoConTasto(sender, e.KeyChar))
                    End If

                Case "Timeout_txt", "SocketTimeout_txt", "Delay0_txt", "Timeout1_txt"
                    If Not (Char.IsDigit(e.KeyChar) Or Convert.ToChar(Keys.Back) = e.KeyChar) Then
                        'handle backspace key as needed
                        e.Handled = True
                    End If

            End Select

            ' This block only ever sets Handled to True. It can reject a key that an earlier rule
            ' allowed but cannot re-admit a key that was discarded.
            If CType(sender, Windows.Forms.TextBox).Tag = "eth0" Then
                'Validazione IP
                If Not (Char.IsDigit(e.KeyChar) Or Convert.ToChar(Keys.Back) = e.KeyChar) Then
                    e.Handled = True
                End If
            End If

            'Validazione path log
            Select Case CType(sender, Windows.Forms.TextBox).Name
                Case "txtDirectory"
                    ' Allows letters, digits and backslashes in the path. The path is also capped
                    ' in length by ScritturaDeviceLogFolder.
                    If Not (Char.IsLetterOrDigit(e.KeyChar) Or "\" = e.KeyChar Or Convert.ToChar(Keys.Back) = e.KeyChar) Then
                        e.Handled = True
                    Else

                        e.Handled = ScritturaDeviceLogFolder(TestoConTasto(sender, e.KeyChar))
                    End If
            End Select

        End If
    End Sub

End Class
