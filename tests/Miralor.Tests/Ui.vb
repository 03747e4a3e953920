Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Drives the program's windows as a user would: each test body runs on a thread of its own (the
''' program's default form instances are per thread), modal dialogs are answered when they open,
''' and message boxes are closed and their texts kept.
''' </summary>
Public Module Ui

    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The button message boxes are closed with (OK unless a test sets it).</summary>
    Public MessageAnswer As DialogResult = DialogResult.OK

    Public Sub Run(body As Action)
        Dim err As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    Messages.Clear()
                                    MessageAnswer = DialogResult.OK
                                    Dim boxes As New System.Windows.Forms.Timer With {.Interval = 30}
                                    AddHandler boxes.Tick, AddressOf CloseMessageBoxes
                                    boxes.Start()
                                    body()
                                    boxes.Stop()
                                    For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                        f.Dispose()
                                    Next
                                Catch ex As Exception
                                    err = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    Private Sub CloseMessageBoxes(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Messages.Add(String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text)) & " " & MessageText(f))
                f.DialogResult = MessageAnswer
                f.Close()
            End If
        Next
    End Sub

    Private Function MessageText(f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, "", CStr(field.GetValue(f)))
    End Function

    ''' <summary>When a form of type T becomes visible, runs act on it once.</summary>
    Public Sub WhenShown(Of T As Form)(act As Action(Of T))
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 30}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                   If f IsNot Nothing AndAlso f.Visible Then
                                       timer.Stop()
                                       act(f)
                                   End If
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Processes pending window messages for a while.</summary>
    Public Sub Pump(Optional ms As Integer = 200)
        Dim until = DateTime.Now.AddMilliseconds(ms)
        While DateTime.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Starts the program's main window as the program does, and works offline with the first
    ''' device model of the start dialog.
    ''' </summary>
    Public Function StartOffline(Optional english As Boolean = True) As frmDiagram
        WhenShown(Of frmMain)(Sub(m)
                                  m.radiobtn_england.Checked = english
                                  m.radiobtn_italy.Checked = Not english
                                  m.ComboBox_DevXml.SelectedIndex = 0
                                  m.button_diagram.PerformClick()
                              End Sub)
        Dim main = Global.Miralor.My.MyProject.Forms.frmDiagram
        main.Show()
        Pump()
        Return main
    End Function

End Module
