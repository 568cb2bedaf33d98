' Stand-in for the PTZ cameras, which are devices and are not rebuilt here. One stand-in camera
' listens on port 5678 at each of 127.0.0.1 to 127.0.0.5 and prints, for each connection, the
' address it was reached at and the bytes it received, in hex. It runs until stopped.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Module CameraStandIn

    Sub Main()
        Dim cameras = Enumerable.Range(1, 5).Select(Function(n) Serve(IPAddress.Parse("127.0.0." & n))).ToArray()
        Console.WriteLine("Camera stand-in listening on 127.0.0.1 to 127.0.0.5, port 5678")
        Task.WaitAll(cameras)
    End Sub

    Private Async Function Serve(address As IPAddress) As Task
        Dim listener As New TcpListener(address, 5678)
        listener.Start()
        Do
            Using client = Await listener.AcceptTcpClientAsync()
                Dim received As New MemoryStream()
                Await client.GetStream().CopyToAsync(received)
                Console.WriteLine(address.ToString() & " " & BitConverter.ToString(received.ToArray()).Replace("-", " "))
            End Using
        Loop
    End Function

End Module
