Imports System.IO.Ports

''' <summary>
''' Serial port through which FormMain talks to the switcher.
''' </summary>
Public Class Rs232
    ''' <summary>
    ''' How long Read waits for a byte before it throws.
    ''' </summary>
    Const readTimeoutMs As Integer = 100
    Private port As SerialPort

    Public Enum DataParity
        Parity_None = Parity.None
    End Enum

    Public Enum DataStopBit
        StopBit_1 = StopBits.One
    End Enum

    ''' <summary>
    ''' The bytes of the last Read.
    ''' </summary>
    Public InputStream() As Byte

    ''' <summary>
    ''' Opens serial port "COM" &amp; port; throws when it cannot be opened.
    ''' </summary>
    Public Sub Open(ByVal port As Integer, ByVal baudRate As Integer, ByVal dataBits As Integer, ByVal parity As DataParity, ByVal stopBit As DataStopBit, ByVal bufferSize As Integer)
        Me.port = New SerialPort("COM" & port, baudRate, CType(parity, Parity), dataBits, CType(stopBit, StopBits))
        Me.port.ReadBufferSize = bufferSize
        Me.port.ReadTimeout = readTimeoutMs
        Me.port.Open()
    End Sub

    Public Sub Write(ByVal data As String)
        port.Write(data)
    End Sub

    ''' <summary>
    ''' Reads up to count bytes into InputStream and returns how many it read. Throws
    ''' TimeoutException when nothing arrives within readTimeoutMs.
    ''' </summary>
    Public Function Read(ByVal count As Integer) As Integer
        Dim buffer(count - 1) As Byte
        Read = port.Read(buffer, 0, count)
        ReDim Preserve buffer(Read - 1)
        InputStream = buffer
    End Function
End Class
