' Stands in for the VISA COM library (Ivi.Visa.Interop), which NuGet does not serve and which needs
' COM. It holds only what Form1 calls. A session is a TCP connection to the instrument's SCPI socket,
' port 5025: TCPIP0::<host>::INSTR goes to <host>; USB0::<vendor>::<product>::<serial>::INSTR goes
' to the instrument stand-in on this machine, as there is no USB bus here.
Imports System.Net.Sockets
Imports System.Text

Public Enum AccessMode
    NO_LOCK = 0
End Enum

Public Interface IMessage
    Property SendEndEnabled As Boolean
    Sub WriteString(ByVal data As String)
    Function ReadString(ByVal count As Integer) As String
    Sub Close()
End Interface

Public Interface ResourceManager
    Function Open(ByVal resourceName As String, ByVal mode As AccessMode, ByVal openTimeout As Integer, ByVal optionString As String) As IMessage
End Interface

Public Class ResourceManagerClass
    Implements ResourceManager

    Public Function Open(ByVal resourceName As String, ByVal mode As AccessMode, ByVal openTimeout As Integer, ByVal optionString As String) As IMessage Implements ResourceManager.Open
        Dim fields() As String = Split(resourceName, "::")
        If fields(0).StartsWith("TCPIP") Then Return New MessageSession(fields(1), openTimeout)
        If fields(0).StartsWith("USB") Then Return New MessageSession("127.0.0.1", openTimeout)
        Throw New ArgumentException("VISA resource not found: " & resourceName)
    End Function
End Class

Friend Class MessageSession
    Implements IMessage

    Private ReadOnly client As New TcpClient()
    Private ReadOnly stream As NetworkStream

    Public Sub New(ByVal host As String, ByVal timeout As Integer)
        If Not client.ConnectAsync(host, 5025).Wait(timeout) Then
            client.Close()
            Throw New TimeoutException("VISA open: no connection to " & host & ":5025 in " & timeout & " ms")
        End If
        ' A read that gets nothing in this time throws an IOException, as VISA's timeout does.
        client.ReceiveTimeout = timeout
        stream = client.GetStream()
    End Sub

    Public Property SendEndEnabled As Boolean Implements IMessage.SendEndEnabled

    Public Sub WriteString(ByVal data As String) Implements IMessage.WriteString
        Dim bytes() As Byte = Encoding.ASCII.GetBytes(data)
        stream.Write(bytes, 0, bytes.Length)
    End Sub

    ''' <summary>Reads at most count characters, up to and including the first LF.</summary>
    Public Function ReadString(ByVal count As Integer) As String Implements IMessage.ReadString
        Dim reply As New StringBuilder()
        Do While reply.Length < count
            Dim b As Integer = stream.ReadByte()
            If b < 0 Then Exit Do
            reply.Append(ChrW(b))
            If b = 10 Then Exit Do
        Loop
        Return reply.ToString()
    End Function

    Public Sub Close() Implements IMessage.Close
        client.Close()
    End Sub
End Class
