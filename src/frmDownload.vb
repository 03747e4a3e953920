Public Class frmDownload
    Private result As Integer
    ''' <summary>
    ''' val only sets the initial result; callers read the choice through GiveResult after the form
    ''' closes.
    ''' </summary>
    Sub New(ByRef val As Integer)
        ' Questa chiamata è richiesta dalla finestra di progettazione.
        InitializeComponent()

        'SetLanguage
        SetLanguage()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        result = val
    End Sub
    Public Sub SetLanguage()
        Application_checkbox.Text = Generic.GetResource("450")
        Logger_checkbox.Text = Generic.GetResource("451")
        Download_btn.Text = Generic.GetResource("452")
        Close_btn.Text = Generic.GetResource("453")
    End Sub
    ''' <summary>
    ''' Result codes are 1 for the application, 2 for the logger data, and 3 for both. With neither
    ''' box ticked, the previous result is kept.
    ''' </summary>
    Private Sub Download_btn_Click(sender As Object, e As EventArgs) Handles Download_btn.Click
        'Genero il risultato e chiudo la form
        If Application_checkbox.Checked And Logger_checkbox.Checked Then
            result = 3
        ElseIf Application_checkbox.Checked Then
            result = 1
        ElseIf Logger_checkbox.Checked Then
            result = 2
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing without downloading leaves the result unchanged.
    ''' </summary>
    Private Sub Close_btn_Click(sender As Object, e As EventArgs) Handles Close_btn.Click
        Me.Close()
    End Sub
    Public Property GiveResult As Integer
        Get
            Return result
        End Get
        Set(value As Integer)
            result = value
        End Set
    End Property
End Class
