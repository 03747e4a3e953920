' Stand-in for the Telerik UI controls: buttons, radio buttons and check boxes, built on the
' Windows Forms Button, RadioButton and CheckBox.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls
Imports Telerik.WinControls.Enumerations

Namespace Telerik.WinControls.UI

    Public Class RadButton
        Inherits Button
        Implements ISupportInitialize

        Private _text As String = ""
        Private _image As Image
        Private _displayStyle As DisplayStyle = DisplayStyle.ImageAndText

        ''' <summary>Image hides the text, Text hides the image.</summary>
        Public Property DisplayStyle As DisplayStyle
            Get
                Return _displayStyle
            End Get
            Set(value As DisplayStyle)
                _displayStyle = value
                ApplyDisplayStyle()
            End Set
        End Property

        Public Shadows Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                ApplyDisplayStyle()
            End Set
        End Property

        Public Shadows Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                ApplyDisplayStyle()
            End Set
        End Property

        Public Property ImageAlignment As ContentAlignment
            Get
                Return ImageAlign
            End Get
            Set(value As ContentAlignment)
                ImageAlign = value
            End Set
        End Property

        Public Property TextAlignment As ContentAlignment
            Get
                Return TextAlign
            End Get
            Set(value As ContentAlignment)
                TextAlign = value
            End Set
        End Property

        Private Sub ApplyDisplayStyle()
            MyBase.Text = If(_displayStyle = DisplayStyle.Image, "", _text)
            MyBase.Image = If(_displayStyle = DisplayStyle.Text, Nothing, _image)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

    ''' <summary>The element tree root of a toggle button; holds its layout settings.</summary>
    Public Class RootRadElement
        ''' <summary>
        ''' These three settings are only stored in this stub and nothing reads them, so they change
        ''' neither shape nor stretching, unlike Telerik, where they affect the element's layout.
        ''' </summary>
        Public Property Shape As Object
        Public Property StretchHorizontally As Boolean
        Public Property StretchVertically As Boolean
    End Class

    ''' <summary>A two-state button; buttons of one parent exclude each other.</summary>
    Public Class RadToggleButton
        Inherits RadioButton
        Implements ISupportInitialize

        Public ReadOnly Property RootElement As New RootRadElement

        ''' <summary>
        ''' Because this stub is built on a RadioButton, a click can only turn the button on and
        ''' never back off, so only code can switch it off again. Telerik's toggle button flips its
        ''' state on each click.
        ''' </summary>
        Public Property IsChecked As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Public Property ToggleState As ToggleState
            Get
                Return If(Checked, ToggleState.On, ToggleState.Off)
            End Get
            Set(value As ToggleState)
                Checked = (value = ToggleState.On)
            End Set
        End Property

        ''' <summary>A read-only button shows a state set by code; clicks do not change it.</summary>
        Public Property [ReadOnly] As Boolean
            Get
                Return Not AutoCheck
            End Get
            Set(value As Boolean)
                AutoCheck = Not value
            End Set
        End Property

        Public Property TextAlignment As ContentAlignment
            Get
                Return TextAlign
            End Get
            Set(value As ContentAlignment)
                TextAlign = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

    Public Class RadRadioButton
        Inherits RadToggleButton
    End Class

    Public Class RadCheckBox
        Inherits CheckBox
        Implements ISupportInitialize

        Public Property IsChecked As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Public Property ToggleState As ToggleState
            Get
                Select Case CheckState
                    Case CheckState.Checked : Return ToggleState.On
                    Case CheckState.Indeterminate : Return ToggleState.Indeterminate
                    Case Else : Return ToggleState.Off
                End Select
            End Get
            Set(value As ToggleState)
                Select Case value
                    Case ToggleState.On : CheckState = CheckState.Checked
                    Case ToggleState.Indeterminate : CheckState = CheckState.Indeterminate
                    Case Else : CheckState = CheckState.Unchecked
                End Select
            End Set
        End Property

        Public Property CheckAlignment As ContentAlignment
            Get
                Return CheckAlign
            End Get
            Set(value As ContentAlignment)
                CheckAlign = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

End Namespace
