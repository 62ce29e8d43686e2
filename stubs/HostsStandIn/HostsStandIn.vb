' Stand-in for the outside servers the program reaches over the network, none of which can be had
' on this machine:
' - the web servers (package list and downloads, logos, scoresheets, the multimedia feed, the
'   version check, pictures by URL): one web server that serves files from a folder by host and
'   path, so http://www.songcontestdata.example/downloads/esc2013.es4 is the file
'   www.songcontestdata.example/downloads/esc2013.es4 of that folder, and what is not there is
'   404 Not Found. The program reaches it as its proxy (http_proxy), whatever the host.
' - the mail server of the error report: an SMTP server that takes any sender, recipient and
'   login, and writes each message it receives, as it came, to a file of its own in a folder.
' Run alone: HostsStandIn.exe WEBFOLDER WEBPORT MAILFOLDER [MAILPORT, 25 if left out]; it serves
' until it is ended.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module HostsStandIn

    Public Sub Main(ByVal Args As String())
        WebStandIn.Start(Args(0), CInt(Args(1)))
        MailStandIn.Start(Args(2), If(Args.Length > 3, CInt(Args(3)), 25))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Friend Sub Background(ByVal Work As ThreadStart)
        Dim Worker As New Thread(Work)
        Worker.IsBackground = True
        Worker.Start()
    End Sub
End Module

Public Class WebStandIn

    ''' <summary>Serves the files of Folder on every address of this machine at Port.</summary>
    Public Shared Sub Start(ByVal Folder As String, ByVal Port As Integer)
        Dim Listener As New HttpListener()
        Listener.Prefixes.Add("http://*:" & Port & "/")
        Listener.Start()
        Background(Sub()
                       Do
                           Serve(Listener.GetContext(), Folder)
                       Loop
                   End Sub)
    End Sub

    Private Shared Sub Serve(ByVal Context As HttpListenerContext, ByVal Folder As String)
        ' Through a proxy the request names the whole URL, so its host is the folder's first part.
        Dim Asked As Uri = Context.Request.Url
        Dim FileName As String = Path.Combine(Folder, Asked.Host, Uri.UnescapeDataString(Asked.AbsolutePath).TrimStart("/"c))
        If File.Exists(FileName) Then
            Dim Content As Byte() = File.ReadAllBytes(FileName)
            Context.Response.ContentLength64 = Content.Length
            Context.Response.OutputStream.Write(Content, 0, Content.Length)
        Else
            Context.Response.StatusCode = 404
        End If
        Context.Response.Close()
    End Sub
End Class

Public Class MailStandIn
    Private Shared Count As Integer

    ''' <summary>Takes mail on this machine's loopback address at Port, into Folder.</summary>
    Public Shared Sub Start(ByVal Folder As String, ByVal Port As Integer)
        Directory.CreateDirectory(Folder)
        Dim Listener As New TcpListener(IPAddress.Loopback, Port)
        Listener.Start()
        Background(Sub()
                       Do
                           Dim Client As TcpClient = Listener.AcceptTcpClient()
                           Background(Sub() Talk(Client, Folder))
                       Loop
                   End Sub)
    End Sub

    Private Shared Sub Talk(ByVal Client As TcpClient, ByVal Folder As String)
        Using Client
            Dim Reader As New StreamReader(Client.GetStream())
            Dim Writer As New StreamWriter(Client.GetStream())
            Writer.NewLine = vbCrLf
            Writer.AutoFlush = True
            Writer.WriteLine("220 Mail stand-in ready")
            Dim Line As String = Reader.ReadLine()
            Do Until Line Is Nothing
                Select Case Split(Line.ToUpperInvariant(), " ")(0)
                    Case "EHLO"
                        Writer.WriteLine("250-Mail stand-in")
                        Writer.WriteLine("250 AUTH LOGIN PLAIN")
                    Case "AUTH"
                        ' AUTH LOGIN alone asks for the user name, then the password; any will do.
                        If Line.ToUpperInvariant() = "AUTH LOGIN" Then
                            Writer.WriteLine("334 VXNlcm5hbWU6")
                            Reader.ReadLine()
                            Writer.WriteLine("334 UGFzc3dvcmQ6")
                            Reader.ReadLine()
                        End If
                        Writer.WriteLine("235 Accepted")
                    Case "DATA"
                        Writer.WriteLine("354 End with a line of a single dot")
                        Dim Message As New Text.StringBuilder()
                        Line = Reader.ReadLine()
                        Do Until Line = "." Or Line Is Nothing
                            ' A leading dot of the message's own was doubled by the sender.
                            If Line.StartsWith(".") Then Line = Line.Substring(1)
                            Message.Append(Line).Append(vbCrLf)
                            Line = Reader.ReadLine()
                        Loop
                        File.WriteAllText(Path.Combine(Folder, Date.Now.ToString("yyyyMMdd-HHmmss-") & Interlocked.Increment(Count) & ".eml"), Message.ToString())
                        Writer.WriteLine("250 Stored")
                    Case "QUIT"
                        Writer.WriteLine("221 Bye")
                        Exit Do
                    Case Else
                        ' HELO, MAIL FROM, RCPT TO, RSET and NOOP: taken as they come.
                        Writer.WriteLine("250 OK")
                End Select
                Line = Reader.ReadLine()
            Loop
        End Using
    End Sub
End Class
