''' <summary>
''' Holds the connection settings of one device, supplied once through the constructor and exposed
''' only through read-only properties. Both the TCP fields and the serial port fields are stored
''' together whatever the connection type, and nothing in the class checks that the group matching
''' the type is filled in.
''' </summary>
Public Class Device
    Private _name As String
    Private _id As String
    Private _connectionType As ConnectionType
    Private _ip As String
    Private _port As String
    Private _mac As String
    Private _serialPortName As String
    Private _serialPortBaudRate As Integer
    Private _serialPortDataBits As Integer
    Private _serialPortStopBits As IO.Ports.StopBits
    Private _serialPortHandshake As IO.Ports.Handshake
    Private _serialPortParity As IO.Ports.Parity

    Enum ConnectionType
        SocketTcp
        Seriale
    End Enum
    ReadOnly Property Name As String
        Get
            Return _name
        End Get
    End Property
    ReadOnly Property Id As String
        Get
            Return _id
        End Get
    End Property
    ''' <summary>
    ''' Returns the enum through an implicit conversion to String, which in Visual Basic gives the
    ''' underlying number, so SocketTcp reads as "0" and Seriale as "1", not the member name.
    ''' </summary>
    ReadOnly Property TipoConnessione As String
        Get
            Return _connectionType
        End Get
    End Property
    ReadOnly Property Ip As String
        Get
            Return _ip
        End Get
    End Property
    ''' <summary>
    ''' The port is kept as the text passed in, with no parsing or range check.
    ''' </summary>
    ReadOnly Property Porta As String
        Get
            Return _port
        End Get
    End Property
    ReadOnly Property Mac As String
        Get
            Return _mac
        End Get
    End Property

    ReadOnly Property SerialPortName As String
        Get
            Return _serialPortName
        End Get
    End Property

    ReadOnly Property SerialPortBaudRate As Integer
        Get
            Return _serialPortBaudRate
        End Get
    End Property
    ReadOnly Property SerialPortDataBits As Integer
        Get
            Return _serialPortDataBits
        End Get
    End Property
    ReadOnly Property SerialPortParity As IO.Ports.Parity
        Get
            Return _serialPortParity
        End Get
    End Property
    ReadOnly Property SerialPortStopBits As IO.Ports.StopBits
        Get
            Return _serialPortStopBits
        End Get
    End Property
    ReadOnly Property SerialPortHandshake As IO.Ports.Handshake
        Get
            Return _serialPortHandshake
        End Get
    End Property

    ''' <summary>
    ''' Every setting is required except the display name, which comes last and is optional; values
    ''' are copied into the fields without validation, so serial values must be passed even for a
    ''' TCP device.
    ''' </summary>
    Public Sub New(connectionType As ConnectionType, id As String, ip As String, port As String, mac As String, serialPortName As String, serialPortBaudRate As Integer, serialPortDataBits As Integer, serialPortParity As IO.Ports.Parity, serialPortStopBits As IO.Ports.StopBits, serialPortHandshake As IO.Ports.Handshake, Optional name As String = "")
        _connectionType = connectionType
        _name = name
        _id = id
        _ip = ip
        _port = port
        _mac = mac
        _serialPortName = serialPortName
        _serialPortBaudRate = serialPortBaudRate
        _serialPortDataBits = serialPortDataBits
        _serialPortParity = serialPortParity
        _serialPortStopBits = serialPortStopBits
        _serialPortHandshake = serialPortHandshake
    End Sub
End Class
