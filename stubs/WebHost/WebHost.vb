' Stand-in web host on port 80 (every address of this machine; /etc/hosts points the launcher's
' host names at 127.0.0.1), whatever host name is asked for:
'   /funcao/bd.php   the database server's address, from the setting "dbserver" in WebHost.exe.config
'   any other path   the caller's address, as the what-is-my-IP page answers
Imports System.Configuration
Imports System.Net
Imports System.Text

Module WebHost

    Sub Main(ByVal args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:80/")
        listener.Start()
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            Dim answer As String
            If context.Request.Url.AbsolutePath = "/funcao/bd.php" Then
                answer = ConfigurationManager.AppSettings("dbserver")
            Else
                answer = context.Request.RemoteEndPoint.Address.ToString()
            End If
            Dim body As Byte() = Encoding.ASCII.GetBytes(answer)
            context.Response.ContentLength64 = body.Length
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        End While
    End Sub

End Module
