' Stand-in for the Telerik UI controls: labels, text boxes, group boxes, spin editor,
' date/time picker and scroll bars, built on the matching Windows Forms controls.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    Public Class RadLabel
        Inherits Label
        Implements ISupportInitialize

        Public Sub New()
            ' The label grows with its text, so translated texts are not cut.
            AutoSize = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

    Public Class RadTextBox
        Inherits TextBox
        Implements ISupportInitialize

        ''' <summary>The editing part of the control, which is the text box itself.</summary>
        Public ReadOnly Property TextBoxElement As TextBox
            Get
                ' Telerik returns a separate RadTextBoxElement here. This stub returns the control
                ' itself, typed as a plain TextBox.
                Return Me
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

    Public Class RadTextBoxControl
        Inherits TextBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

    Public Class RadGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Property HeaderText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

    Public Class RadSpinEditor
        Inherits NumericUpDown
    End Class

    Public Class RadScrollBar
        Inherits HScrollBar
        Implements ISupportInitialize

        ''' <summary>
        ''' Stored only: it does not change the HScrollBar thumb. Every scroll bar in this stub is
        ''' horizontal, whereas Telerik's scroll bar has a ScrollType property that chooses the
        ''' direction.
        ''' </summary>
        Public Property MinThumbLength As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

    Public Class RadHScrollBar
        Inherits RadScrollBar
    End Class

    Public Class RadDateTimePicker
        Inherits DateTimePicker
        Implements ISupportInitialize

        Public Sub New()
            DateTimePickerElement = New RadDateTimePickerElement(Me)
        End Sub

        Public ReadOnly Property DateTimePickerElement As RadDateTimePickerElement
        Public Property EnableAnalytics As Boolean
        Public Property EnableGestures As Boolean
        Public Property UseCompatibleTextRendering As Boolean

        ''' <summary>
        ''' Text that reads as a date (current culture, then invariant) sets the value; other text
        ''' leaves the value as it is.
        ''' </summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                Dim d As Date
                If Date.TryParse(value, CultureInfo.CurrentCulture, DateTimeStyles.None, d) OrElse
                   Date.TryParse(value, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                    If d >= MinDate AndAlso d <= MaxDate Then Me.Value = d
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

    ''' <summary>The editing part of a RadDateTimePicker; reads and writes the picker.</summary>
    Public Class RadDateTimePickerElement
        Private ReadOnly _owner As RadDateTimePicker

        Friend Sub New(owner As RadDateTimePicker)
            _owner = owner
            Calendar = New RadDateTimePickerCalendar(owner)
        End Sub

        Public ReadOnly Property Calendar As RadDateTimePickerCalendar

        Public Property Value As Date
            Get
                Return _owner.Value
            End Get
            Set(value As Date)
                _owner.Value = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property
    End Class

    ''' <summary>The drop-down calendar of a RadDateTimePicker; its selected date is the value.</summary>
    Public Class RadDateTimePickerCalendar
        Private ReadOnly _owner As RadDateTimePicker

        Friend Sub New(owner As RadDateTimePicker)
            _owner = owner
        End Sub

        ''' <summary>
        ''' Kept apart from the picker, this date changes neither the value nor any shown calendar.
        ''' In Telerik's calendar it moves the focused day.
        ''' </summary>
        Public Property FocusedDate As Date

        Public Property SelectedDate As Date
            Get
                Return _owner.Value
            End Get
            Set(value As Date)
                _owner.Value = value
            End Set
        End Property
    End Class

End Namespace
