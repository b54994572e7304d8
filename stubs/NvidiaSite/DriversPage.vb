' Stand-in for Nvidia's web site, which these machines can't reach. It listens on 127.0.0.1 at
' the given port (0: a free one, read back from Port) and answers requests sent to it as an HTTP
' proxy, whose request line holds the whole address: /content/drivers/drivers.asp is a page
' linking /object/<key><version>.html for each system's key, with the versions given when it
' starts (a key given an empty version is left out); any other path answers 404.
' Run: mono NvidiaSite.exe <port> <version for each key, in the order of Keys>
Public Class DriversPage
    Private Shared ReadOnly Keys() As String = {"winxp_2k_", "win9x_", "winxp64_", "winvista_x86_", "winvista_x64_"}

    Public ReadOnly Port As Integer
    Private listener As TcpListener
    Private page As String = "<html><body>"

    Public Sub New(ByVal port As Integer, ByVal ParamArray versions() As String)
        For i As Integer = 0 To Keys.Length - 1
            If versions(i) <> "" Then
                page &= "<a href=""/object/" & Keys(i) & versions(i) & ".html"">" & Keys(i) & versions(i) & "</a><br>" & vbCrLf
            End If
        Next
        page &= "</body></html>"
        listener = New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Me.Port = CType(listener.LocalEndpoint, IPEndPoint).Port
        Dim serving As New Threading.Thread(AddressOf Serve)
        serving.IsBackground = True
        serving.Start()
    End Sub

    Shared Sub Main(ByVal args() As String)
        Dim site As New DriversPage(Integer.Parse(args(0)), args.Skip(1).ToArray())
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Sub [Stop]()
        listener.Stop()
    End Sub

    Private Sub Serve()
        Try
            Do
                Using client As TcpClient = listener.AcceptTcpClient()
                    Dim stream As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(stream)
                    Dim target As String = reader.ReadLine().Split(" "c)(1)
                    Do While reader.ReadLine() <> ""
                    Loop
                    Dim status As String = "404 Not Found", body As String = "Not found"
                    If New Uri(New Uri("http://localhost"), target).AbsolutePath = "/content/drivers/drivers.asp" Then
                        status = "200 OK"
                        body = page
                    End If
                    Dim writer As New StreamWriter(stream)
                    writer.Write("HTTP/1.0 " & status & vbCrLf & "Content-Type: text/html" & vbCrLf & _
                                 "Content-Length: " & body.Length & vbCrLf & vbCrLf & body)
                    writer.Flush()
                End Using
            Loop
        Catch ex As SocketException
            ' Stop closes the listener, which ends the wait for the next request.
        End Try
    End Sub
End Class
