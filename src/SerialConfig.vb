Imports System.IO.Ports
Imports System.Text


''' <summary>
''' Holds the serial connection settings.
''' </summary>
Public Class SerialConfig

#Region "Variables"
    ''' <summary>
    ''' Each field is public as well as wrapped by its property, so writing either one changes the
    ''' same stored value. No property here checks its value, and only Txbytes converts it.
    ''' </summary>
    Public _BytesToRead As Int32
    ''' <summary>
    ''' This holds a reference to the port object, not a copy, so every holder of this config shares
    ''' one port and its open or closed state.
    ''' </summary>
    Public _SerialPort As SerialPort
    Public _TxBytes() As Byte
    Public _numBytes As Int32
    Public _Encoding As Encoding
    Public _Port As String
    Public _Baud As Int32
    ''' <summary>
    ''' Stored as a Byte, the retry count can only hold 0 through 255.
    ''' </summary>
    Public _Retrys As Byte
    Public _Protocol As String
    Public _LineType As String
    Public _UnitID As String
#End Region


#Region "Properties"
    Public Property BytesToRead() As Int32
        Get
            Return _BytesToRead
        End Get
        Set(ByVal value As Int32)
            _BytesToRead = value
        End Set
    End Property
    Public Property SerialPort() As SerialPort
        Get
            Return _SerialPort
        End Get
        Set(ByVal value As SerialPort)
            _SerialPort = value
        End Set
    End Property
    ''' <summary>
    ''' The property is typed Array while its field is Byte(). The getter returns the stored array
    ''' itself, so edits made through it change the stored bytes. The setter converts its argument
    ''' to Byte(), so it accepts only a Byte array or Nothing.
    ''' </summary>
    Public Property Txbytes() As Array
        Get
            Return _TxBytes
        End Get
        Set(ByVal value As Array)
            _TxBytes = value
        End Set
    End Property
    Public Property numBytes() As Int32
        Get
            Return _numBytes
        End Get
        Set(ByVal value As Int32)
            _numBytes = value
        End Set
    End Property
    Public Property Encoding() As Encoding
        Get
            Return _Encoding
        End Get
        Set(ByVal value As Encoding)
            _Encoding = value
        End Set
    End Property


    Public Property Port() As String
        Get
            Return _Port
        End Get
        Set(ByVal value As String)
            _Port = value
        End Set
    End Property
    Public Property Baud() As Int32
        Get
            Return _Baud
        End Get
        Set(ByVal value As Int32)
            _Baud = value
        End Set
    End Property
    Public Property Retrys() As Byte
        Get
            Return _Retrys
        End Get
        Set(ByVal value As Byte)
            _Retrys = value
        End Set
    End Property
    Public Property Protocol() As String
        Get
            Return _Protocol
        End Get
        Set(ByVal value As String)
            _Protocol = value
        End Set
    End Property
    Public Property LineType() As String
        Get
            Return _LineType
        End Get
        Set(ByVal value As String)
            _LineType = value
        End Set
    End Property
    Public Property UnitID() As String
        Get
            Return _UnitID
        End Get
        Set(ByVal value As String)
            _UnitID = value
        End Set
    End Property
#End Region

End Class
