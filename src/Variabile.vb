''' <summary>
''' Marked Serializable, so runtime serialization stores the private fields; renaming or retyping
''' them affects data saved that way.
''' </summary>
<Serializable()>
Public Class Variabile
    ''' <summary>
    ''' The fields are plain storage. No property setter validates, trims or links one value to
    ''' another, so any combination can be stored.
    ''' </summary>
    Private _id As Integer
    Private _label As String
    ''' <summary>
    ''' The read-only RegisterStr, LabelStr and FormatStr properties compare this value exactly
    ''' against "Date" and "Time" to decide whether to blank their output.
    ''' </summary>
    Private _type As String
    Private _register As Integer
    Private _registerType As Integer
    Private _format As String
    Private _formatType As String
    Private _formatDigits As Integer
    Private _formatDecimal As Integer
    Private _formatSigned As Boolean
    Private _CSVHeader As String

    ''' <summary>
    ''' Nothing here enforces that ID is unique; Clone copies it unchanged.
    ''' </summary>
    Public Property ID() As Integer
        Get
            Return _id
        End Get

        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property

    Public Property Label() As String
        Get
            Return _label
        End Get

        Set(ByVal value As String)
            _label = value
        End Set
    End Property

    Public Property Type() As String
        Get
            Return _type
        End Get

        Set(ByVal value As String)
            _type = value
        End Set
    End Property

    Public Property Register() As Integer
        Get
            Return _register
        End Get

        Set(ByVal value As Integer)
            _register = value
        End Set
    End Property

    Public Property RegisterType() As Integer
        Get
            Return _registerType
        End Get

        Set(ByVal value As Integer)
            _registerType = value
        End Set
    End Property

    Public Property Format() As String
        Get
            Return _format
        End Get

        Set(ByVal value As String)
            _format = value
        End Set
    End Property

    Public Property FormatType() As String
        Get
            Return _formatType
        End Get

        Set(ByVal value As String)
            _formatType = value
        End Set
    End Property

    ''' <summary>
    ''' FormatDigits, FormatDecimal and FormatSigned are stored independently. For example, a
    ''' decimal count larger than the digit count is accepted.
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

    Public Property CSVHeader() As String
        Get
            Return _CSVHeader
        End Get

        Set(ByVal value As String)
            _CSVHeader = value
        End Set
    End Property

    ''' <summary>
    ''' The Altern group and its three companion fields are only stored and returned here. No other
    ''' member of this class reads them.
    ''' </summary>
    Private _altern As Boolean
    Public Property Altern() As Boolean
        Get
            Return _altern
        End Get

        Set(ByVal value As Boolean)
            _altern = value
        End Set
    End Property

    Private _alternstringID As Integer
    Public Property AlternstringID() As Integer
        Get
            Return _alternstringID
        End Get

        Set(ByVal value As Integer)
            _alternstringID = value
        End Set
    End Property

    Private _alterntriggerReg As Integer
    Public Property AlterntriggerReg() As Integer
        Get
            Return _alterntriggerReg
        End Get

        Set(ByVal value As Integer)
            _alterntriggerReg = value
        End Set
    End Property

    Private _alterntriggerMask As Integer
    Public Property AlterntriggerMask() As Integer
        Get
            Return _alterntriggerMask
        End Get

        Set(ByVal value As Integer)
            _alterntriggerMask = value
        End Set
    End Property
    '--proprieta per compatibilita applicazione PCTOOL
    Public ReadOnly Property RegisterStr() As String
        Get
            ' Register 12 with Type "Word" gives "12". The same register with Type "Date" gives
            ' "".
            Dim ris As String = Register.ToString
            ' Date and Time variables show no register, label or format. A Nothing Type compares
            ' as an empty string and keeps the values.
            If Type = "Date" Or Type = "Time" Then
                ris = ""
            End If
            Return ris
        End Get
    End Property
    ''' <summary>
    ''' Same Date/Time blanking as RegisterStr.
    ''' </summary>
    Public ReadOnly Property LabelStr() As String
        Get
            ' When Type is not Date or Time, an unset Label comes back as Nothing rather than "".
            ' Callers can therefore receive either Nothing or an empty string.
            Dim ris As String = Label
            If Type = "Date" Or Type = "Time" Then
                ris = ""
            End If
            Return ris
        End Get
    End Property

    ''' <summary>
    ''' Only Format is blanked. FormatType, FormatDigits, FormatDecimal and FormatSigned remain
    ''' readable for Date and Time variables.
    ''' </summary>
    Public ReadOnly Property FormatStr() As String
        Get
            ' As with LabelStr, an unset Format returns Nothing for ordinary types but "" for Date
            ' and Time.
            Dim ris As String = Format
            If Type = "Date" Or Type = "Time" Then
                ris = ""
            End If
            Return ris
        End Get
    End Property

    ''' <summary>
    ''' Shallow copy: every field is an Integer, Boolean or String, so the copy shares no mutable
    ''' state. A reference-type field added later would be shared between copies.
    ''' </summary>
    Public Function Clone() As Variabile
        ' MemberwiseClone returns Object, so the result is cast back to Variabile. The copy
        ' carries every field, including ID and the Altern values, so it must be changed
        ' afterwards if IDs need to differ.
        Return CType(Me.MemberwiseClone(), Variabile)
    End Function

End Class
