''' <summary>
''' Stand-in for the gauge host program and its gauges, which can't be had here. It listens on
''' 127.0.0.1 for the control library stand-in (stubs/DRALARA_ComGage_Control.c), answers each
''' request line with one reply line (the status, then the value), keeps what the library sets and
''' hands it back. Each line "C VALUE" typed on its console is a gauge reading of characteristic C.
''' Start: ComGageHost.exe PORT [ORDER:SCHEME:STEP ...]; the first test order is the active one.
''' </summary>
Module ComGageHost

    Private ReadOnly Gate As New Object
    ' Characteristic values, registers and RI datasets, by field and index, e.g. "Nominal 1".
    Private ReadOnly Values As New Dictionary(Of String, String)
    ' Test orders as {name, scheme, step}.
    Private ReadOnly Orders As New List(Of String())
    Private ActiveOrder As String()
    Private ReadOnly Readings As New Queue(Of String)

    Sub Main(ByVal args As String())
        For Each order As String In args.Skip(1)
            Orders.Add((order & "::").Split(":"c))
        Next
        ActiveOrder = Orders.FirstOrDefault()
        Dim listener As TcpListener = Listen(CInt(args(0)))
        Console.WriteLine("Listening on port " & CType(listener.LocalEndpoint, IPEndPoint).Port)
        Dim acceptor As New Thread(Sub() AcceptClients(listener)) With {.IsBackground = True}
        acceptor.Start()

        Dim line As String = Console.ReadLine()
        Do Until line Is Nothing
            TakeReading(line)
            line = Console.ReadLine()
        Loop
    End Sub

    Private Function Listen(ByVal port As Integer) As TcpListener
        ' The form reads its port with CShort, so port 0 looks for a free port below 32768 rather
        ' than taking one from the system's range above it.
        Dim random As New Random()
        Do
            Dim listener As New TcpListener(IPAddress.Loopback, If(port = 0, random.Next(20000, 32768), port))
            Try
                listener.Start()
                Return listener
            Catch ex As SocketException When port = 0
            End Try
        Loop
    End Function

    Private Sub AcceptClients(ByVal listener As TcpListener)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim worker As New Thread(Sub() Serve(client)) With {.IsBackground = True}
            worker.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Dim peer As String = client.Client.RemoteEndPoint.ToString()
        Dim nextName As Integer = 0
        Console.WriteLine("Client connected: " & peer)
        Using client
            Dim reader As New StreamReader(client.GetStream())
            Dim writer As New StreamWriter(client.GetStream()) With {.AutoFlush = True, .NewLine = vbLf}
            Try
                Dim request As String = reader.ReadLine()
                Do Until request Is Nothing
                    SyncLock Gate
                        writer.WriteLine(Answer(request, nextName))
                    End SyncLock
                    request = reader.ReadLine()
                Loop
            Catch ex As IOException
            End Try
        End Using
        Console.WriteLine("Client disconnected: " & peer)
    End Sub

    ''' <summary>
    ''' nextName is this client's place in the list of test order names.
    ''' </summary>
    Private Function Answer(ByVal request As String, ByRef nextName As Integer) As String
        Dim parts As String() = request.Split(New Char() {" "c}, 2)
        Dim command As String = parts(0)
        Dim argument As String = If(parts.Length > 1, parts(1), "")
        Dim activeField As Integer = Array.IndexOf({"Get_ActTestOrder", "Get_ActTestScheme", "Get_ActTestStep"}, command)
        If activeField >= 0 Then
            If ActiveOrder Is Nothing Then Return "1"
            Return "0 " & ActiveOrder(activeField)
        End If

        Select Case command
            Case "ChangeTestOrder"
                Dim order As String() = Orders.Find(Function(o) o(0) = argument)
                If order Is Nothing Then Return "1"
                ActiveOrder = order
                Return "0"
            Case "Get_TestOrderNames"
                If nextName >= Orders.Count Then
                    nextName = 0
                    Return "1"
                End If
                nextName += 1
                Return "0 " & Orders(nextName - 1)(0)
            Case "Dublicate_TestOrder"
                If argument = "" OrElse ActiveOrder Is Nothing OrElse Orders.Exists(Function(o) o(0) = argument) Then Return "1"
                Orders.Add({argument, ActiveOrder(1), ActiveOrder(2)})
                Return "0"
            Case "Get_GTrigVal"
                If Readings.Count = 0 Then Return "1"
                Return "0 " & Readings.Dequeue()
        End Select

        ' The rest get or set one value: GetRegister, SetRegister, Get_Nominal, Set_Nominal,
        ' Read_RIDataSet, Set_RIDataSet ..., each with its indices first and a value to set last.
        Dim field As String = Regex.Replace(command, "^(Get|Set|Read)_?", "")
        Dim indices As Integer = If(field = "RIDataSet", 2, 1)
        Dim words As String() = request.Split(New Char() {" "c}, indices + 2)
        If words.Length < indices + 1 Then Return "1"
        Dim key As String = field & " " & String.Join(" ", words.Skip(1).Take(indices))
        If command.StartsWith("Set") Then
            Values(key) = If(words.Length > indices + 1, words(indices + 1), "")
            Return "0"
        ElseIf Values.ContainsKey(key) Then
            Return "0 " & Values(key)
        ElseIf field = "ActCharValue" Then
            Return "1"
        End If
        Return If(field = "CharUnit" OrElse field = "CharName" OrElse field = "RIDataSet", "0 ", "0 0")
    End Function

    Private Sub TakeReading(ByVal line As String)
        Dim parts As String() = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim characteristic As Short
        Dim value As Double
        If parts.Length <> 2 OrElse Not Short.TryParse(parts(0), characteristic) OrElse
           Not Double.TryParse(parts(1), NumberStyles.Float, CultureInfo.InvariantCulture, value) Then
            Console.WriteLine("A reading is typed as CHARACTERISTIC VALUE, e.g. 1 0.012")
            Return
        End If
        SyncLock Gate
            Values("ActCharValue " & characteristic) = parts(1)
            Readings.Enqueue(characteristic & " " & parts(1))
        End SyncLock
    End Sub

End Module
