' Stand-in for the outside services SystemFibonacciFX talks to, which can't be had here. It is an
' HTTP proxy on 127.0.0.1: the program reaches it through http_proxy, with its own addresses.
'  - the price service: www.yahoo.com (reachability), ichart.finance.yahoo.com/table.csv (daily
'    history, newest first) and finance.yahoo.com/d/quotes.csv (the last quote), for the symbols
'    of symbols.csv, with prices computed from the symbol and the date; 404 for other symbols;
'  - the licence service (SOAP NewUser): it always refuses, with no usage days;
'  - the email service (SOAP SendEmail): it keeps each message as a file in the outbox folder.

Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Xml

''' <summary>
''' Main builds a StandInServer, starts it and then sleeps forever, because the accepting and
''' serving threads are background threads and would stop when the process ends. The constructor
''' loads a base price and a base volume for each symbol from symbols.csv next to the executable,
''' skipping the file's first line. Start must be called next: it creates the outbox folder and
''' begins accepting connections on the loopback port. Each connection gets its own thread running
''' Serve, which reads the request head byte by byte, reads a body of Content-Length bytes, and
''' builds a full URL from the Host header when the proxy target is only a path. Respond then
''' chooses the answer by host and by the SOAP element named in the body, and Serve writes a single
''' 200 or 404 reply and closes the connection.
''' </summary>
Public Module Program

    ''' <summary>Services.exe [port [outbox]]: port 8642 and the outbox sfx-outbox in the temp folder unless given.</summary>
    Public Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8642)
        Dim outbox As String = If(args.Length > 1, args(1), Path.Combine(Path.GetTempPath(), "sfx-outbox"))
        Dim server As New StandInServer(port, outbox)
        server.Start()
        Console.WriteLine("Stand-in services on 127.0.0.1:" & port & ", outbox " & outbox)
        Thread.Sleep(Timeout.Infinite)
    End Sub

End Module

Public Class StandInServer

    Private Const Soap As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const ServiceNamespace As String = "http://www.belvirio.com/belvirio/jigarosoftware/"
    Private ReadOnly Invariant As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly listener As TcpListener
    Private ReadOnly outbox As String
    Private ReadOnly symbols As New Dictionary(Of String, Double())(StringComparer.OrdinalIgnoreCase)

    Public Sub New(ByVal port As Integer, ByVal outbox As String)
        Me.outbox = outbox
        listener = New TcpListener(IPAddress.Loopback, port)
        Dim lines() As String = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "symbols.csv"))
        For i As Integer = 1 To lines.Length - 1
            Dim fields() As String = lines(i).Split(","c)
            If fields.Length = 3 Then symbols(fields(0)) = New Double() {Double.Parse(fields(1), Invariant), Double.Parse(fields(2), Invariant)}
        Next
    End Sub

    Public Sub Start()
        Directory.CreateDirectory(outbox)
        listener.Start()
        Dim accepting As New Thread(AddressOf Accept)
        accepting.IsBackground = True
        accepting.Start()
    End Sub

    Private Sub Accept()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim serving As New Thread(AddressOf Serve)
            serving.IsBackground = True
            serving.Start(client)
        Loop
    End Sub

    ''' <summary>Reads one request, answers it and closes the connection.</summary>
    Private Sub Serve(ByVal state As Object)
        Using client As TcpClient = CType(state, TcpClient), stream As NetworkStream = client.GetStream()
            Try
                Dim head As String = ReadHead(stream)
                Dim lines() As String = head.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim request() As String = lines(0).Split(" "c)
                Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For Each line As String In lines.Skip(1)
                    Dim colon As Integer = line.IndexOf(":"c)
                    If colon > 0 Then headers(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
                Next
                Dim target As String = request(1)
                If Not target.StartsWith("http://") Then target = "http://" & headers("Host") & target
                Dim body As String = ""
                If headers.ContainsKey("Content-Length") Then
                    If headers.ContainsKey("Expect") Then Send(stream, Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue" & vbCrLf & vbCrLf))
                    Dim length As Integer = CInt(headers("Content-Length"))
                    Dim data(length - 1) As Byte
                    Dim read As Integer = 0
                    Do While read < length
                        Dim n As Integer = stream.Read(data, read, length - read)
                        If n = 0 Then Exit Do
                        read += n
                    Loop
                    body = Encoding.UTF8.GetString(data, 0, read)
                End If
                Dim status As Integer = 200
                Dim contentType As String = "text/plain"
                Dim answer As String = Respond(New Uri(target), body, status, contentType)
                Dim content() As Byte = Encoding.UTF8.GetBytes(answer)
                Dim reply As String = "HTTP/1.1 " & status & " " & If(status = 200, "OK", "Not Found") & vbCrLf & _
                    "Content-Type: " & contentType & vbCrLf & "Content-Length: " & content.Length & vbCrLf & _
                    "Connection: close" & vbCrLf & vbCrLf
                Send(stream, Encoding.ASCII.GetBytes(reply))
                Send(stream, content)
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
            End Try
        End Using
    End Sub

    Private Shared Function ReadHead(ByVal stream As NetworkStream) As String
        Dim head As New StringBuilder
        Do Until head.Length >= 4 AndAlso head.ToString(head.Length - 4, 4) = vbCrLf & vbCrLf
            Dim b As Integer = stream.ReadByte()
            If b < 0 Then Exit Do
            head.Append(ChrW(b))
        Loop
        Return head.ToString()
    End Function

    Private Shared Sub Send(ByVal stream As NetworkStream, ByVal data() As Byte)
        stream.Write(data, 0, data.Length)
    End Sub

    ''' <summary>The answer to a request for an address of one of the services.</summary>
    Public Function Respond(ByVal url As Uri, ByVal body As String, ByRef status As Integer, ByRef contentType As String) As String
        Dim query As Dictionary(Of String, String) = QueryFields(url.Query)
        Dim host As String = url.Host.ToLowerInvariant()
        If host = "www.yahoo.com" Then
            contentType = "text/html"
            Return "<html><body>Yahoo</body></html>"
        ElseIf host = "ichart.finance.yahoo.com" AndAlso symbols.ContainsKey(Field(query, "s")) Then
            contentType = "text/csv"
            Dim first As New Date(CInt(Field(query, "c")), CInt(Field(query, "a")) + 1, CInt(Field(query, "b")))
            Dim last As New Date(CInt(Field(query, "f")), CInt(Field(query, "d")) + 1, CInt(Field(query, "e")))
            Return History(Field(query, "s"), first, last)
        ElseIf host = "finance.yahoo.com" AndAlso symbols.ContainsKey(Field(query, "s")) Then
            contentType = "text/csv"
            Return Quote(Field(query, "s"))
        ElseIf host = "www.belvirio.com" AndAlso body.Contains("<NewUser") Then
            contentType = "text/xml; charset=utf-8"
            Return NewUser(body)
        ElseIf host = "www.belvirio.com" AndAlso body.Contains("<SendEmail") Then
            contentType = "text/xml; charset=utf-8"
            Return SendEmail(body)
        End If
        status = 404
        Return "Not Found"
    End Function

    Private Shared Function QueryFields(ByVal query As String) As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each pair As String In query.TrimStart("?"c).Split("&"c)
            Dim equals As Integer = pair.IndexOf("="c)
            If equals > 0 Then fields(pair.Substring(0, equals)) = Uri.UnescapeDataString(pair.Substring(equals + 1))
        Next
        Return fields
    End Function

    Private Shared Function Field(ByVal fields As Dictionary(Of String, String), ByVal name As String) As String
        If fields.ContainsKey(name) Then Return fields(name)
        Return ""
    End Function

#Region " Prices "

    ''' <summary>The last trading day up to the given date.</summary>
    Private Shared Function TradingDay(ByVal day As Date) As Date
        Do While day.DayOfWeek = DayOfWeek.Saturday OrElse day.DayOfWeek = DayOfWeek.Sunday
            day = day.AddDays(-1)
        Loop
        Return day.Date
    End Function

    ''' <summary>A symbol's close on a day: its price of symbols.csv moved by waves of the date.</summary>
    Private Function Close(ByVal symbol As String, ByVal day As Date) As Double
        Dim t As Double = (day.Date - New Date(2000, 1, 1)).TotalDays
        Dim h As Double = 0
        For Each c As Char In symbol.ToUpperInvariant()
            h += AscW(c)
        Next
        Return symbols(symbol)(0) * (1 + 0.08 * Math.Sin(t / 23 + h) + 0.05 * Math.Sin(t / 61 + 2 * h) + 0.03 * Math.Sin(t / 7 + 3 * h))
    End Function

    ''' <summary>Open, high, low, close and volume of a symbol on a day.</summary>
    Private Function Bar(ByVal symbol As String, ByVal day As Date) As Double()
        Dim t As Double = (day.Date - New Date(2000, 1, 1)).TotalDays
        Dim closing As Double = Close(symbol, day)
        Dim opening As Double = Close(symbol, day.AddDays(-1)) * (1 + 0.004 * Math.Sin(t * 1.9))
        Dim high As Double = Math.Max(opening, closing) * (1.006 + 0.004 * Math.Abs(Math.Sin(t * 2.3)))
        Dim low As Double = Math.Min(opening, closing) * (0.994 - 0.004 * Math.Abs(Math.Cos(t * 3.1)))
        Dim volume As Double = Math.Round(symbols(symbol)(1) * (1 + 0.4 * Math.Sin(t / 9)))
        Return New Double() {opening, high, low, closing, volume}
    End Function

    Private Function Price(ByVal value As Double, ByVal symbol As String) As String
        Return value.ToString(If(symbols(symbol)(0) < 10, "0.0000", "0.00"), Invariant)
    End Function

    ''' <summary>The daily bars from first to last, newest first, before the day of the last quote.</summary>
    Private Function History(ByVal symbol As String, ByVal first As Date, ByVal last As Date) As String
        Dim csv As New StringBuilder("Date,Open,High,Low,Close,Volume,Adj Close" & vbLf)
        Dim day As Date = TradingDay(If(last < TradingDay(Date.Today), last, TradingDay(Date.Today).AddDays(-1)))
        Do While day >= first
            Dim values() As Double = Bar(symbol, day)
            csv.Append(day.ToString("yyyy-MM-dd", Invariant)).Append(","c)
            csv.Append(Price(values(0), symbol)).Append(","c).Append(Price(values(1), symbol)).Append(","c)
            csv.Append(Price(values(2), symbol)).Append(","c).Append(Price(values(3), symbol)).Append(","c)
            csv.Append(values(4).ToString("0", Invariant)).Append(","c).Append(Price(values(3), symbol)).Append(vbLf)
            day = TradingDay(day.AddDays(-1))
        Loop
        Return csv.ToString()
    End Function

    ''' <summary>The last quote: symbol, last, date, time, change, open, high, low, volume.</summary>
    Private Function Quote(ByVal symbol As String) As String
        Dim day As Date = TradingDay(Date.Today)
        Dim values() As Double = Bar(symbol, day)
        Return """" & symbol.ToUpperInvariant() & """," & Price(values(3), symbol) & ",""" & _
            day.Month & "/" & day.Day & "/" & day.Year & """,""4:00pm""," & _
            (values(3) - values(0)).ToString("+0.00;-0.00", Invariant) & "," & Price(values(0), symbol) & "," & _
            Price(values(1), symbol) & "," & Price(values(2), symbol) & "," & values(4).ToString("0", Invariant) & vbLf
    End Function

#End Region

#Region " SOAP "

    Private Shared Function Envelope(ByVal content As String) As String
        Return "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & Soap & """><soap:Body>" & _
            content & "</soap:Body></soap:Envelope>"
    End Function

    Private Shared Function Element(ByVal request As XmlDocument, ByVal name As String) As String
        Dim nodes As XmlNodeList = request.GetElementsByTagName(name, ServiceNamespace)
        If nodes.Count = 0 Then Return ""
        Return nodes(0).InnerText
    End Function

    ''' <summary>The licence service refuses every product: no usage days.</summary>
    Private Function NewUser(ByVal body As String) As String
        Dim request As New XmlDocument
        request.LoadXml(body)
        Dim user As String = ""
        For Each name As String In New String() {"CLK", "PID", "Version", "HDSN"}
            user &= "<" & name & ">" & System.Security.SecurityElement.Escape(Element(request, name)) & "</" & name & ">"
        Next
        user &= "<DaysLeft>0</DaysLeft><Msg>This product has no usage days left</Msg>"
        Return Envelope("<NewUserResponse xmlns=""" & ServiceNamespace & """><NewUserResult>" & user & "</NewUserResult></NewUserResponse>")
    End Function

    ''' <summary>Keeps the message in the outbox and says it was sent.</summary>
    Private Function SendEmail(ByVal body As String) As String
        Dim request As New XmlDocument
        request.LoadXml(body)
        Dim subject As String = Element(request, "Subject")
        Dim message As String = "Subject: " & subject & vbLf & "Sender: " & Element(request, "Sender") & vbLf & _
            "Recipient: " & Element(request, "Recipient") & vbLf & "ReplyTo: " & Element(request, "ReplyTo") & vbLf & vbLf & _
            Element(request, "Body") & vbLf
        File.WriteAllText(Path.Combine(outbox, Date.Now.ToString("yyyyMMdd-HHmmss-fffffff", Invariant) & ".txt"), message)
        Dim answer As String = If(subject.StartsWith("Error report"), "Error report has been sent", "Your Email has been sent")
        Return Envelope("<SendEmailResponse xmlns=""" & ServiceNamespace & """><SendEmailResult>" & answer & "</SendEmailResult></SendEmailResponse>")
    End Function

#End Region

End Class
