' Device stand-in for a networked RFID label printer (Zebra style, ZPL over TCP): it "prints" labels to stdout and answers ^HV host verification.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>Listens on loopback, splits the ZPL stream into labels at ^XZ and prints/encodes each.</summary>
Public Class PrinterStandIn
    Private ReadOnly _port As Integer
    Private ReadOnly _void As HashSet(Of Integer)
    Private _listener As TcpListener
    Private _client As TcpClient
    Private _count As Integer

    ''' <summary>The lines shown for the labels printed so far.</summary>
    Public ReadOnly Property Printed As New List(Of String)
    Public Event LabelPrinted(line As String)

    ''' <param name="voidLabels">Label numbers (1-based, counted since start) whose tag is bad.</param>
    Public Sub New(port As Integer, voidLabels As IEnumerable(Of Integer))
        _port = port
        _void = New HashSet(Of Integer)(If(voidLabels, New Integer() {}))
    End Sub

    ''' <summary>Starts listening; clients are served one after another on a background thread.</summary>
    Public Sub Start()
        _listener = New TcpListener(IPAddress.Loopback, _port)
        _listener.Start()
        Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
        t.Start()
    End Sub

    Public Sub [Stop]()
        _listener?.Stop()
        _client?.Close()
    End Sub

    Private Sub Serve()
        Try
            Do
                _client = _listener.AcceptTcpClient()
                Try
                    ServeClient(_client.GetStream())
                Catch ex As IOException
                    ' The client went away mid-stream; wait for the next one.
                Catch ex As ObjectDisposedException
                End Try
                _client.Close()
            Loop
        Catch ex As Exception
            ' Stop() closed the listener.
        End Try
    End Sub

    Private Sub ServeClient(s As NetworkStream)
        ' Latin-1 maps each byte to one char, so a packet boundary can never split a character.
        Dim enc = Encoding.GetEncoding(28591)
        Dim pending As New StringBuilder()
        Dim buf(4095) As Byte
        Do
            Dim n = s.Read(buf, 0, buf.Length)
            If n <= 0 Then Return
            pending.Append(enc.GetString(buf, 0, n))
            Dim text = pending.ToString()
            Dim i = text.IndexOf("^XZ", StringComparison.Ordinal)
            While i >= 0
                Dim answer = PrintLabel(text.Substring(0, i))
                If answer IsNot Nothing Then
                    Dim b = enc.GetBytes(answer & vbCrLf)
                    s.Write(b, 0, b.Length)
                End If
                text = text.Substring(i + 3)
                i = text.IndexOf("^XZ", StringComparison.Ordinal)
            End While
            pending.Clear().Append(text)
        Loop
    End Sub

    ''' <summary>Prints one label (text before its ^XZ); returns the ^HV answer line, or Nothing.</summary>
    Private Function PrintLabel(label As String) As String
        Dim texts As New List(Of String)
        Dim hex As String = Nothing
        Dim rfidNext = False, verify = False
        For Each cmd In label.Replace(vbCr, "").Replace(vbLf, "").Split("^"c)
            If cmd.StartsWith("RFW,H", StringComparison.OrdinalIgnoreCase) Then
                ' The next field's data is the EPC to write, not text.
                rfidNext = True
            ElseIf cmd.StartsWith("FD", StringComparison.OrdinalIgnoreCase) Then
                If rfidNext Then hex = cmd.Substring(2).ToUpperInvariant() Else texts.Add(cmd.Substring(2))
                rfidNext = False
            ElseIf cmd.StartsWith("HV", StringComparison.OrdinalIgnoreCase) Then
                verify = True
            End If
        Next
        Dim number = Interlocked.Increment(_count)
        Dim bad = _void.Contains(number)
        texts.Add(If(hex Is Nothing, "no RFID", "RFID " & hex & If(bad, " VOID", " encoded")))
        Dim line = "Label " & number & ": " & String.Join(" | ", texts)
        SyncLock Printed
            Printed.Add(line)
        End SyncLock
        Console.WriteLine(line)
        Console.Out.Flush()
        RaiseEvent LabelPrinted(line)
        Return If(verify, hex & "," & If(bad, "False", "True"), Nothing)
    End Function
End Class

Module Program
    ''' <summary>Options: --port N (default 9100), --void 2,5 (labels whose tag is bad). Runs until killed.</summary>
    Sub Main(args As String())
        Dim port = 9100
        Dim voids As New List(Of Integer)
        For i = 0 To args.Length - 2
            If args(i) = "--port" Then port = CInt(args(i + 1))
            If args(i) = "--void" Then voids.AddRange(args(i + 1).Split(","c).Select(Function(v) CInt(v)))
        Next
        Dim printer As New PrinterStandIn(port, voids)
        printer.Start()
        Console.Error.WriteLine("Printer stand-in listening on 127.0.0.1:" & port)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
