' Stands in for the SG4222 / SG4262 signal generator, a device that is not rebuilt here.
' Start: mono SGStandIn.exe <model> <serial> <options>, for example SG4222 BD194200001 OFFICAL.
' It listens on 127.0.0.1 port 5025, serves one connection after another, prints each line that it
' receives and ends each reply with LF. A line without "?" is remembered as a setting, and
' "<header>?" gives the value last set under that header; a header never set gets no reply.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Module SGStandIn
    Sub Main(ByVal args() As String)
        Dim settings As New Dictionary(Of String, String)
        Dim listener As New TcpListener(IPAddress.Loopback, 5025)
        listener.Start()
        Console.WriteLine("SG stand-in listening on 127.0.0.1:5025")
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), reader As New StreamReader(client.GetStream()), writer As New StreamWriter(client.GetStream())
                writer.NewLine = vbLf
                writer.AutoFlush = True
                Dim line As String = reader.ReadLine()
                Do While line IsNot Nothing
                    Console.WriteLine(line)
                    If line = "*IDN?" Then
                        writer.WriteLine("SG STAND-IN," & args(0) & "," & args(1) & ",0.00")
                    ElseIf line = "*OPT?" Then
                        writer.WriteLine(args(2))
                    ElseIf InStr(line, "?") > 0 Then
                        Dim value As String = Nothing
                        If settings.TryGetValue(Left(line, Len(line) - 1), value) Then writer.WriteLine(value)
                    Else
                        Dim parts() As String = line.Split(New Char() {" "c}, 2)
                        settings(parts(0)) = If(parts.Length > 1, parts(1), "")
                    End If
                    line = reader.ReadLine()
                Loop
            End Using
        Loop
    End Sub
End Module
