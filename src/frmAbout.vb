''' <summary>
''' Shows the running assembly's version number in a label when the form loads.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RadLabel2.Text = "Vers. " & System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString
    End Sub
End Class
