' A stand-in for the vendor's server and the quote and news feeds, which cannot be had here. It
' listens on 127.0.0.1 (the program's "Server" setting, http://127.0.0.1:8085 by default) and
' answers each request, whose path is the program's query:
'   WUN<client>|<time>|<scrip>|<max>|<min>|<direction>|<remark>   keeps an SMS alert: OK
'   WUR<serial>    removes that alert: OK, or NOT FOUND
'   WUC<client>    removes all of a client's alerts: OK
'   WUE<client>    lists a client's alerts: OK REC~serial|client|time|scrip|max|min|direction|
'                  reached|reached at|remark|...~REC CRW~<listed>,<all kept>|<location>~CRW
'   a file name in its folder, or a name that starts with one (Update.html<machine>): that file,
'                  e.g. the feed files dProc reads, SyrerenTicker.ptlive, Update.html, SymbolsVar,
'                  the censor's daily.asp and todaysNews.asp (daily.asp?filter=<date>), and
'                  FileState<name>, the censor's "1*1" when that update may run, else its reason
'   anything else, the registration (licence) request among them: REFUSED.
' Start: mono SyrerenServer.exe [folder] [address]; the folder defaults to the current one.
Imports System.IO
Imports System.Net
Imports System.Text

Public Module Server

    Private Class Alert
        Public Serial As Integer
        Public Fields() As String
    End Class

    Private ReadOnly Alerts As New List(Of Alert)
    Private LastSerial As Integer

    Public Sub Main(ByVal args() As String)
        Dim folder As String = If(args.Length > 0, args(0), Directory.GetCurrentDirectory())
        Dim address As String = If(args.Length > 1, args(1), "http://127.0.0.1:8085")
        Start(address, folder)
        Console.WriteLine("Listening on " & address & ", serving " & folder)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Starts listening at the address and answering from the folder, on a thread of its own.
    ''' </summary>
    Public Function Start(ByVal address As String, ByVal folder As String) As HttpListener
        Dim listener As New HttpListener()
        listener.Prefixes.Add(address.TrimEnd("/"c) & "/")
        listener.Start()
        Dim worker As New Threading.Thread(Sub() Serve(listener, folder))
        worker.IsBackground = True
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As HttpListener, ByVal folder As String)
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Exit Sub
            End Try
            Dim reply As String
            Try
                reply = Answer(Uri.UnescapeDataString(context.Request.RawUrl.TrimStart("/"c)), folder)
            Catch ex As Exception
                reply = "ERROR " & ex.Message
            End Try
            Dim body() As Byte = Encoding.UTF8.GetBytes(reply)
            context.Response.ContentType = "text/plain; charset=utf-8"
            context.Response.ContentLength64 = body.Length
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        End While
    End Sub

    Public Function Answer(ByVal query As String, ByVal folder As String) As String
        SyncLock Alerts
            If query.StartsWith("WUN") Then
                LastSerial += 1
                Alerts.Add(New Alert With {.Serial = LastSerial, .Fields = query.Substring(3).Split("|"c)})
                Return "OK " & LastSerial
            ElseIf query.StartsWith("WUR") Then
                Return If(Alerts.RemoveAll(Function(a) CStr(a.Serial) = query.Substring(3)) > 0, "OK", "NOT FOUND")
            ElseIf query.StartsWith("WUC") Then
                Alerts.RemoveAll(Function(a) a.Fields(0) = query.Substring(3))
                Return "OK"
            ElseIf query.StartsWith("WUE") Then
                Dim listed = Alerts.Where(Function(a) a.Fields(0) = query.Substring(3)).ToList()
                Dim records = listed.Select(Function(a) String.Join("|", a.Serial, a.Fields(0), a.Fields(1), a.Fields(2), a.Fields(3), a.Fields(4), a.Fields(5), "False", String.Empty, a.Fields(6)))
                Return "OK REC~" & String.Join("|", records) & "~REC CRW~" & listed.Count & "," & Alerts.Count & "|" & Environment.MachineName & "~CRW"
            End If
        End SyncLock
        Dim served As String = Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)) _
            .Where(Function(n) query.StartsWith(n, StringComparison.Ordinal)).OrderByDescending(Function(n) n.Length).FirstOrDefault()
        If served IsNot Nothing Then Return File.ReadAllText(Path.Combine(folder, served))
        Return "REFUSED: this server does not know the request; it registers no one."
    End Function

End Module
