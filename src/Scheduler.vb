''' <summary>
''' Holds one configuration record as plain fields behind read/write properties, with no methods,
''' validation or computation of its own; every getter returns its field unchanged and every setter
''' overwrites it. The Serializable attribute lets the whole object, including its strings, integers
''' and integer list, be persisted or copied by .NET runtime serialization, so renaming or retyping
''' a private field changes that serialized form. Callers may set and read the properties in any
''' order, since nothing here ties one value to another.
''' </summary>
<Serializable()> _
Public Class Scheduler

    ''' <summary>
    ''' Culture, date and time values are kept as raw strings; nothing here parses them or checks
    ''' their format, so any parsing and its failure cases belong to the code that reads them.
    ''' </summary>
    Private _cultura As String
    Private _dataInizio As String
    Private _oraInizio As String
    Private _dataFine As String
    Private _oraFine As String
    Private _directory As String
    ''' <summary>
    ''' Integer fields default to 0 and String fields to Nothing until assigned, so a new instance
    ''' reads 0 or Nothing from every property except ListVariabili.
    ''' </summary>
    Private _durataFile As Integer
    Private _time As Integer
    Private _trigger As Integer
    Private _timeNum As Integer
    Private _timeType As Integer
    Private _trigReg As Integer
    Private _trigBit As Integer
    Private _trigReset As Integer
    Private _trigLatchUp As Integer
    Private _trigLatchDown As Integer
    Private _triggerTotale As Integer
    ''' <summary>
    ''' Initialized at construction, so ListVariabili returns an empty list rather than Nothing
    ''' unless a caller assigns Nothing through the setter.
    ''' </summary>
    Private _listVariabili As New List(Of Integer)
    Private _action As Integer
    Private _actionReg As Integer
    Private _actionMask As Integer
    Private _formatHeader As String
    Private _formatRecord As String
    Private _tipoFunzione As Integer
    Private _id As Integer
    Private _label As String

    Property Cultura() As String
        Get
            Return _cultura
        End Get
        Set(value As String)

            _cultura = value
        End Set
    End Property

   
    ''' <summary>
    ''' No relation between DataInizio/OraInizio and DataFine/OraFine is enforced; either pair may
    ''' be set in any order or left as Nothing.
    ''' </summary>
    Property DataInizio() As String
        Get
            Return _dataInizio
        End Get
        Set(value As String)
            _dataInizio = value
        End Set
    End Property
    Property OraInizio() As String
        Get
            Return _oraInizio
        End Get
        Set(value As String)
            _oraInizio = value
        End Set
    End Property
    Property DataFine() As String
        Get
            Return _dataFine
        End Get
        Set(value As String)
            _dataFine = value
        End Set
    End Property
    Property OraFine() As String
        Get
            Return _oraFine
        End Get
        Set(value As String)
            _oraFine = value
        End Set
    End Property
    Property Directory() As String
        Get
            Return _directory
        End Get
        Set(value As String)
            _directory = value
        End Set
    End Property
    ''' <summary>
    ''' Accepts any Integer, including zero or negative values; no range is checked here.
    ''' </summary>
    Property DurataFile() As Integer
        Get
            Return _durataFile
        End Get
        Set(value As Integer)
            _durataFile = value
        End Set
    End Property
    Property TriggerTotale() As Integer
        Get
            Return _triggerTotale
        End Get
        Set(value As Integer)
            _triggerTotale = value
        End Set
    End Property
    Property Time() As Integer
        Get
            Return _time
        End Get
        Set(value As Integer)
            _time = value
        End Set
    End Property
    Property Trigger() As Integer
        Get
            Return _trigger
        End Get
        Set(value As Integer)
            _trigger = value
        End Set
    End Property
    Property TimeNum() As Integer
        Get
            Return _timeNum
        End Get
        Set(value As Integer)
            _timeNum = value
        End Set
    End Property
    Property TimeType() As Integer
        Get
            Return _timeType
        End Get
        Set(value As Integer)
            _timeType = value
        End Set
    End Property
    Property TrigReg() As Integer
        Get
            Return _trigReg
        End Get
        Set(value As Integer)
            _trigReg = value
        End Set
    End Property
    Property TrigBit() As Integer
        Get
            Return _trigBit
        End Get
        Set(value As Integer)
            _trigBit = value
        End Set
    End Property
    Property TrigReset() As Integer
        Get
            Return _trigReset
        End Get
        Set(value As Integer)
            _trigReset = value
        End Set
    End Property
    Property TrigLatchUp() As Integer
        Get
            Return _trigLatchUp
        End Get
        Set(value As Integer)
            _trigLatchUp = value
        End Set
    End Property
    Property TrigLatchDown() As Integer
        Get
            Return _trigLatchDown
        End Get
        Set(value As Integer)
            _trigLatchDown = value
        End Set
    End Property


    ''' <summary>
    ''' The getter hands out the stored list itself, so callers that add or remove items change this
    ''' instance's state directly without going through the setter.
    ''' </summary>
    Property ListVariabili() As List(Of Integer)
        Get
            Return _listVariabili
        End Get
        Set(value As List(Of Integer))
            ' Replaces the reference rather than copying the items, so the caller and this
            ' instance then share one list; assigning Nothing makes the getter return Nothing.
            _listVariabili = value
        End Set
    End Property
    Property Action() As Integer
        Get
            Return _action
        End Get
        Set(value As Integer)
            _action = value
        End Set
    End Property
    Property ActionReg() As Integer
        Get
            Return _actionReg
        End Get
        Set(value As Integer)
            _actionReg = value
        End Set
    End Property
    Property ActionMask() As Integer
        Get
            Return _actionMask
        End Get
        Set(value As Integer)
            _actionMask = value
        End Set
    End Property

    Property FormatHeader() As String
        Get
            Return _formatHeader
        End Get
        Set(value As String)
            _formatHeader = value
        End Set
    End Property
    Property FormatRecord() As String
        Get
            Return _formatRecord
        End Get
        Set(value As String)
            _formatRecord = value
        End Set
    End Property
    Property TipoFunzione() As Integer
        Get
            Return _tipoFunzione
        End Get
        Set(value As Integer)
            _tipoFunzione = value
        End Set
    End Property
    ''' <summary>
    ''' No uniqueness is checked; any Integer is stored as given, and the default is 0.
    ''' </summary>
    Property ID() As Integer
        Get
            Return _id
        End Get
        Set(value As Integer)
            _id = value
        End Set
    End Property
    Property Label() As String
        Get
            Return _label
        End Get
        Set(value As String)
            _label = value
        End Set
    End Property

End Class
