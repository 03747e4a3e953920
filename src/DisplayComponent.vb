''' <summary>
''' Holds the settings of one display component as a serializable bag of values: rectangle and
''' progress-bar sizes, the progress-bar range, label and alternative text, screen position,
''' direction and reverse flags, bit, register, type and format selections, on/off picture strings
''' and numeric formatting. Almost every property reads and writes its own private field with no
''' checks, so callers must keep the values consistent. Opzioni is the exception, because its getter
''' computes a value from the Reverse and Orizz fields. Because the class is marked Serializable,
''' every private field, including _Opzioni and _typeComp, is part of the serialized state.
''' </summary>
<Serializable()> _
Public Class DisplayComponent
    '         *****************COMPONENT***********************
    Private _TextBox_RectLineWidth, _TextBox_RectWidth, _TextBox_RectLenght, _
            _TextBox_ProgressBarMIN, _TextBox_ProgressBarMAX, _TextBox_ProgressBarWidth, _TextBox_ProgressBarLeght As Integer

    Private _TextBox_Alternative, _TextBox_Label As String
    Private _formatDigits, _formatDecimal As Integer
    Private _formatSigned As Boolean

    ''' <summary>
    ''' These integers act as flags or indexes. Opzioni tests _CheckBox_PosReverse only for being
    ''' nonzero and _RadioButton_DirectionOrizz only for being exactly zero.
    ''' </summary>
    Private _CheckBox_Alternative, _NumericUpDownX, _NumericUpDownY, _RadioButton_DirectionOrizz, _CheckBox_PosReverse As Integer
    Private _TextBox_Bit, _ComboBox_Type, _TextBox_Reg, _ComboBox_Format As Integer
    Private _PicOn, _PicOff As String
    Private _id As Integer
    Private _Typology As String
    Private _typeComp As String

    ''' <summary>
    ''' Opzioni's setter writes this field, but its getter never reads it.
    ''' </summary>
    Private _Opzioni As Integer

    ''' <summary>
    ''' The constructor does no work, so a new instance starts with every Integer at 0, every String
    ''' at Nothing and FormatSigned at False. With those defaults, Opzioni reads 14.
    ''' </summary>
    Public Sub New()

    End Sub
    Public Property ID() As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property

    Public Property TypeComp() As String
        Get
            Return _typeComp
        End Get
        Set(value As String)
            _typeComp = value
        End Set
    End Property

    Public Property Typology() As String
        Get
            Return _Typology
        End Get
        Set(value As String)
            _Typology = value
        End Set
    End Property

    Public Property Opzioni() As Integer
        Get
            ' The result starts at a base of 6, and two flags add to it, so only 6, 7, 14 and 15
            ' can come out.
            Dim num As Integer = 6
            ' Any nonzero Reverse counts as set, whether it is 1, -1 or 5, and adds 1.
            If _CheckBox_PosReverse <> 0 Then
                num += 1
            End If
            ' Only an Orizz of exactly 0 adds 8, so any nonzero value counts as horizontal. For
            ' example, Reverse=1 and Orizz=0 give 6+1+8=15, while Reverse=0 and Orizz=1 give 6.
            If _RadioButton_DirectionOrizz = 0 Then
                num += 8
            End If
            Return num
        End Get
        Set(value As Integer)
            ' The stored value does not affect what the getter returns, which is always recomputed
            ' from Reverse and Orizz.
            _Opzioni = value
        End Set
    End Property


    Public Property RectLineWidth() As Integer
        Get
            Return _TextBox_RectLineWidth
        End Get
        Set(ByVal value As Integer)
            _TextBox_RectLineWidth = value
        End Set
    End Property
    Public Property RectWidth() As Integer
        Get
            Return _TextBox_RectWidth
        End Get
        Set(ByVal value As Integer)
            _TextBox_RectWidth = value
        End Set
    End Property
    Public Property RectLenght() As Integer
        Get
            Return _TextBox_RectLenght
        End Get
        Set(ByVal value As Integer)
            _TextBox_RectLenght = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing checks the minimum against ProgressBarMax, so a minimum larger than the maximum is
    ''' stored as given.
    ''' </summary>
    Public Property ProgressBarMin() As Integer
        Get
            Return _TextBox_ProgressBarMIN
        End Get
        Set(ByVal value As Integer)
            _TextBox_ProgressBarMIN = value
        End Set
    End Property
    Public Property ProgressBarMax() As Integer
        Get
            Return _TextBox_ProgressBarMAX
        End Get
        Set(ByVal value As Integer)
            _TextBox_ProgressBarMAX = value
        End Set
    End Property
    Public Property ProgressBarWidth() As Integer
        Get
            Return _TextBox_ProgressBarWidth
        End Get
        Set(ByVal value As Integer)
            _TextBox_ProgressBarWidth = value
        End Set
    End Property
    Public Property ProgressBarLenght() As Integer
        Get
            Return _TextBox_ProgressBarLeght
        End Get
        Set(ByVal value As Integer)
            _TextBox_ProgressBarLeght = value
        End Set
    End Property
    ''' <summary>
    ''' Alternative text is kept apart from LabelCheck. Any choice between this text and Label is
    ''' left to the callers.
    ''' </summary>
    Public Property Alternative() As String
        Get
            Return _TextBox_Alternative
        End Get
        Set(ByVal value As String)
            _TextBox_Alternative = value
        End Set
    End Property

    Public Property Label() As String
        Get
            Return _TextBox_Label
        End Get
        Set(ByVal value As String)
            _TextBox_Label = value
        End Set
    End Property

    Public Property LabelCheck() As Integer
        Get
            Return _CheckBox_Alternative
        End Get
        Set(ByVal value As Integer)
            _CheckBox_Alternative = value
        End Set
    End Property

    Public Property PosX() As Integer
        Get
            Return _NumericUpDownX
        End Get
        Set(ByVal value As Integer)
            _NumericUpDownX = value
        End Set
    End Property

    Public Property PosY() As Integer
        Get
            Return _NumericUpDownY
        End Get
        Set(ByVal value As Integer)
            _NumericUpDownY = value
        End Set
    End Property

    ''' <summary>
    ''' The value is kept as an Integer rather than a Boolean. Zero is the state that adds 8 to
    ''' Opzioni.
    ''' </summary>
    Public Property Orizz() As Integer
        Get
            Return _RadioButton_DirectionOrizz
        End Get
        Set(ByVal value As Integer)
            _RadioButton_DirectionOrizz = value
        End Set
    End Property

    ''' <summary>
    ''' Changing this value also changes Opzioni by 1 whenever it moves between zero and nonzero.
    ''' </summary>
    Public Property Reverse() As Integer
        Get
            Return _CheckBox_PosReverse
        End Get
        Set(ByVal value As Integer)
            _CheckBox_PosReverse = value
        End Set
    End Property

    Public Property Format() As Integer
        Get
            Return _ComboBox_Format
        End Get
        Set(ByVal value As Integer)
            _ComboBox_Format = value
        End Set
    End Property

    Public Property Type() As Integer
        Get
            Return _ComboBox_Type
        End Get
        Set(ByVal value As Integer)
            _ComboBox_Type = value
        End Set
    End Property

    ''' <summary>
    ''' Bit and Reg are plain integers with no range enforced, so negative or very large values are
    ''' stored unchanged.
    ''' </summary>
    Public Property Bit() As Integer
        Get
            Return _TextBox_Bit
        End Get
        Set(ByVal value As Integer)
            _TextBox_Bit = value
        End Set
    End Property

    Public Property Reg() As Integer
        Get
            Return _TextBox_Reg
        End Get
        Set(ByVal value As Integer)
            _TextBox_Reg = value
        End Set
    End Property
    Public Property PicOn() As String
        Get
            Return _PicOn
        End Get
        Set(ByVal value As String)
            _PicOn = value
        End Set
    End Property
    Public Property PicOff() As String
        Get
            Return _PicOff
        End Get
        Set(ByVal value As String)
            _PicOff = value
        End Set
    End Property

    ''' <summary>
    ''' FormatDigits, FormatDecimal and FormatSigned are only stored here and are not checked
    ''' against each other. For example, a decimal count larger than the digit count is accepted.
    ''' </summary>
    Public Property FormatDigits() As Integer
        Get
            Return _formatDigits
        End Get
        Set(ByVal value As Integer)
            _formatDigits = value
        End Set
    End Property
    Public Property FormatDecimal() As Integer
        Get
            Return _formatDecimal
        End Get
        Set(ByVal value As Integer)
            _formatDecimal = value
        End Set
    End Property
    Public Property FormatSigned() As Boolean
        Get
            Return _formatSigned
        End Get
        Set(ByVal value As Boolean)
            _formatSigned = value
        End Set
    End Property



End Class
