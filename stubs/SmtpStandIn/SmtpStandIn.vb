' Stand-in SMTP server for runs and tests (not part of the program): a tiny receiver that listens
' on 127.0.0.1 and keeps every mail it takes, as sent (headers, text and base64 attachments), in a
' file mail-<n>.eml of its folder. It answers the few commands a sending client needs (EHLO/HELO,
' MAIL, RCPT, DATA, RSET, NOOP, QUIT) and checks nothing. The program's mail goes to the server
' that Setup.xml names (SmtpServer 127.0.0.1, SmtpPort 2525).
'
' Alone:  mono SmtpStandIn.exe [port] [folder]    (defaults 2525 and ./mails; Enter, or ending the process, stops it)
' In a test:  Using server As New SmtpStandIn.SmtpEmpfaenger(2525, folder) : server.Start() ...
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace SmtpStandIn
Public NotInheritable Class SmtpEmpfaenger
    Implements IDisposable

    Private ReadOnly _port As Integer
    Private ReadOnly _ordner As String
    Private _listener As TcpListener
    Private _thread As Thread
    Private _anzahl As Integer

    Public Sub New(ByVal port As Integer, ByVal ordner As String)
        _port = port
        _ordner = ordner
    End Sub

    ''' <summary>The folder where the received mails are kept.</summary>
    Public ReadOnly Property Ordner As String
        Get
            Return _ordner
        End Get
    End Property

    ''' <summary>Starts listening on 127.0.0.1 at the port; mails are taken one after another.</summary>
    Public Sub Start()
        Directory.CreateDirectory(_ordner)
        _listener = New TcpListener(IPAddress.Loopback, _port)
        _listener.Start()
        _thread = New Thread(AddressOf Annehmen)
        _thread.IsBackground = True
        _thread.Start()
    End Sub

    Public Sub [Stop]()
        If _listener IsNot Nothing Then _listener.Stop()
        _listener = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        [Stop]()
    End Sub

    Private Sub Annehmen()
        Try
            Do
                Using client As TcpClient = _listener.AcceptTcpClient()
                    Sitzung(client)
                End Using
            Loop
        Catch ex As Exception
            ' The listener was stopped.
        End Try
    End Sub

    ' One SMTP session: every line answered, the DATA part written to a file.
    Private Sub Sitzung(ByVal client As TcpClient)
        Dim stream As NetworkStream = client.GetStream()
        Dim leser As New StreamReader(stream, Encoding.ASCII)
        Dim schreiber As New StreamWriter(stream, Encoding.ASCII)
        schreiber.NewLine = vbCrLf
        schreiber.AutoFlush = True
        schreiber.WriteLine("220 localhost SMTP stand-in")
        Do
            Dim zeile As String = leser.ReadLine()
            If zeile Is Nothing Then Exit Do
            Dim befehl As String = zeile.ToUpperInvariant()
            If befehl.StartsWith("EHLO") Then
                schreiber.WriteLine("250-localhost")
                schreiber.WriteLine("250 8BITMIME")
            ElseIf befehl.StartsWith("DATA") Then
                schreiber.WriteLine("354 end with <CRLF>.<CRLF>")
                Dim inhalt As New StringBuilder
                Do
                    Dim teil As String = leser.ReadLine()
                    If teil Is Nothing OrElse teil = "." Then Exit Do
                    If teil.StartsWith("..") Then teil = teil.Substring(1)
                    inhalt.Append(teil).Append(vbCrLf)
                Loop
                Dim nummer As Integer = Interlocked.Increment(_anzahl)
                File.WriteAllText(Path.Combine(_ordner, "mail-" & nummer.ToString("000") & ".eml"), inhalt.ToString(), Encoding.ASCII)
                schreiber.WriteLine("250 OK")
            ElseIf befehl.StartsWith("QUIT") Then
                schreiber.WriteLine("221 bye")
                Exit Do
            Else
                schreiber.WriteLine("250 OK")
            End If
        Loop
    End Sub

    Public Shared Sub Main(ByVal args() As String)
        Dim port As Integer = 2525
        Dim ordner As String = "mails"
        If args.Length > 0 Then port = CInt(args(0))
        If args.Length > 1 Then ordner = args(1)
        Using server As New SmtpEmpfaenger(port, Path.GetFullPath(ordner))
            server.Start()
            Console.WriteLine("SMTP stand-in on 127.0.0.1:" & port & ", mails in " & server.Ordner & " (Enter ends it)")
            ' Without a console (stdin at its end) it runs until the process is ended.
            If Console.ReadLine() Is Nothing Then Thread.Sleep(Timeout.Infinite)
        End Using
    End Sub
End Class
End Namespace
