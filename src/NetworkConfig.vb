Imports System.Net


''' <summary>
''' Holds the settings of one TCP request to a module: where it goes, what is sent, how many bytes
''' the reply may take and how TCPCommunicate hands the reply back.
''' </summary>
Public Class NetworkConfig

#Region "Variables"
    Public _IP As IPAddress
    Public _Port As Int32
    Public _strTxData As String
    Public _readBytes As Int32
    Public _formatstring As Boolean
#End Region


#Region "Properties"
    ''' <summary>
    ''' The selected module's address. Nothing while no module is selected.
    ''' </summary>
    Public Property IP() As IPAddress
        Get
            Return _IP
        End Get
        Set(ByVal value As IPAddress)
            _IP = value
        End Set
    End Property
    Public Property Port() As Int32
        Get
            Return _Port
        End Get
        Set(ByVal value As Int32)
            _Port = value
        End Set
    End Property
    ''' <summary>
    ''' The request, one character a byte, as built with Chr.
    ''' </summary>
    Public Property strTxData() As String
        Get
            Return _strTxData
        End Get
        Set(ByVal value As String)
            _strTxData = value
        End Set
    End Property
    ''' <summary>
    ''' The most bytes the reply may take. 0 sends the request and reads no reply.
    ''' </summary>
    Public Property readBytes() As Int32
        Get
            Return _readBytes
        End Get
        Set(ByVal value As Int32)
            _readBytes = value
        End Set
    End Property
    ''' <summary>
    ''' True for a Modbus TCP reply, of which only the data bytes are returned. False returns
    ''' every byte read.
    ''' </summary>
    Public Property formatstring() As Boolean
        Get
            Return _formatstring
        End Get
        Set(ByVal value As Boolean)
            _formatstring = value
        End Set
    End Property
#End Region

End Class
