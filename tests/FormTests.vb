''' <summary>
''' The jobs of Form1, each through the form's own buttons and timer, against the gauge host
''' stand-in (stubs/ComGageHost) started on a free port; readings are typed into its console.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of this class for each test, so every test gets its own form,
    ''' shown at once, and its own host process, and Dispose closes both.
    ''' </summary>
    Private ReadOnly Form As New Form1()
    ''' <summary>
    ''' OutputDataReceived runs on another thread, so every access to this list locks on it, and
    ''' HostLines hands out a copy.
    ''' </summary>
    Private ReadOnly HostOutput As New List(Of String)
    Private Host As Process

    Public Sub New()
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Form.Dispose()
        ' Closing the form first lets the host log the disconnect before it is killed.
        If Host IsNot Nothing AndAlso Not Host.HasExited Then Host.Kill()
    End Sub

    ''' <summary>Starts the host stand-in with these test orders and presses Start on its port.</summary>
    Private Sub Connect(ByVal ParamArray orders As String())
        ' Port 0 makes the host try random ports from 20000 to 32767 until one starts and then
        ' print it; with no orders the host has an empty order list.
        Host = Process.Start(New ProcessStartInfo("mono", "ComGageHost.exe 0 " & String.Join(" ", orders)) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True,
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        AddHandler Host.OutputDataReceived, Sub(sender, e)
                                                SyncLock HostOutput
                                                    If e.Data IsNot Nothing Then HostOutput.Add(e.Data)
                                                End SyncLock
                                            End Sub
        Host.BeginOutputReadLine()
        WaitFor(Function() HostSaid("Listening on port ") > 0)
        ' Substring(18) skips the 18 characters of "Listening on port ", so "Listening on port
        ' 24567" gives "24567".
        Dim port As String = HostLines().First(Function(l) l.StartsWith("Listening on port ")).Substring(18)
        Find("TextBox2").Text = port
        Click("Start_Stop")
        ' The host logs "Client connected" as soon as it accepts the socket, so after this wait
        ' the form's Start has reached it.
        WaitFor(Function() HostSaid("Client connected") > 0)
    End Sub

    Private Function HostLines() As String()
        SyncLock HostOutput
            Return HostOutput.ToArray()
        End SyncLock
    End Function

    ''' <summary>How many of the host's lines start with text.</summary>
    Private Function HostSaid(ByVal text As String) As Integer
        ' Returns a count rather than a flag so tests can wait for a second connect or disconnect,
        ' since the log only grows.
        Return HostLines().Count(Function(l) l.StartsWith(text))
    End Function

    Private Function Find(ByVal name As String) As Control
        ' Single fails the test when no control or more than one control has this name anywhere in
        ' the form's tree.
        Return Form.Controls.Find(name, True).Single()
    End Function

    Private Sub Click(ByVal name As String)
        CType(Find(name), Button).PerformClick()
    End Sub

    Private Sub Type(ByVal name As String, ByVal text As String)
        Find(name).Text = text
    End Sub

    ''' <summary>Pumps the form's messages, and so its timer, until the condition holds.</summary>
    Private Sub WaitFor(ByVal condition As Func(Of Boolean))
        ' The tests run on the form's own thread, so its timer only ticks, and its labels only
        ' change, while this loop pumps messages.
        Dim deadline As Date = Date.Now.AddSeconds(15)
        Do Until condition() OrElse Date.Now > deadline
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        ' The condition is checked once more after the deadline, so a test fails only if it still
        ' doesn't hold.
        Assert.True(condition(), "waited in vain")
    End Sub

    Private Sub WaitForText(ByVal name As String, ByVal text As String)
        WaitFor(Function() Find(name).Text = text)
    End Sub

    ''' <summary>
    ''' Clicks the button, answers the modal dialog it opens (an InputBox with input, or a message
    ''' box with OK) and returns the message box's text.
    ''' </summary>
    Private Function ClickAndAnswer(ByVal name As String, Optional ByVal input As String = Nothing) As String
        Dim said As String = Nothing
        ' A modal dialog blocks Click until it closes, but it pumps messages, so this form timer
        ' keeps ticking on the same thread and answers from inside the modal loop.
        Dim answerer As New System.Windows.Forms.Timer() With {.Interval = 100}
        AddHandler answerer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    If dialog Is Form Then Continue For
                    ' A dialog with a private msgbox_text field is taken as a message box; any
                    ' other is taken as an InputBox, which gets input in its only TextBox.
                    Dim textField As Reflection.FieldInfo = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                    If textField IsNot Nothing Then
                        said = CStr(textField.GetValue(dialog))
                        dialog.DialogResult = DialogResult.OK
                    Else
                        FindAll(Of TextBox)(dialog).Single().Text = input
                        FindAll(Of Button)(dialog).First(Function(b) b.DialogResult = DialogResult.OK OrElse b.Text = "OK").PerformClick()
                    End If
                Next
            End Sub
        answerer.Start()
        Click(name)
        answerer.Stop()
        ' Stays Nothing when the click opened only an InputBox.
        Return said
    End Function

    Private Shared Function FindAll(Of T As Control)(ByVal parent As Control) As IEnumerable(Of T)
        ' Walks the tree depth first, listing each control's descendants before the control
        ' itself.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) FindAll(Of T)(c).Concat(If(TypeOf c Is T, {CType(c, T)}, {})))
    End Function

    <Fact>
    Public Sub Start_ConnectsAndShowsTheGroups()
        Connect("ORDER1:SCHEME1:STEP1")
        Assert.Equal("Stop", Find("Start_Stop").Text)
        Assert.False(Find("TextBox1").Enabled)
        Assert.False(Find("TextBox2").Enabled)
        Assert.True(Find("GroupBox1").Visible)
        Assert.True(Find("GroupBox7").Visible)
        Assert.True(Find("CheckBox1").Visible)
    End Sub

    <Fact>
    Public Sub Start_WithoutHost_SaysWhyAndStaysStopped()
        Connect()
        Click("Start_Stop")
        Host.Kill()
        Host.WaitForExit()
        ' With the host killed, nothing listens on its port, so Start fails and the button text
        ' stays Start.
        Assert.Equal("Connection could not be created", ClickAndAnswer("Start_Stop"))
        Assert.Equal("Start", Find("Start_Stop").Text)
        ' The .invalid domain never resolves, which produces the host-name error instead of the
        ' connection error.
        Type("TextBox1", "no-such-host.invalid")
        Assert.Equal("Wrong Hostname / IP-Address", ClickAndAnswer("Start_Stop"))
        Assert.Equal("Start", Find("Start_Stop").Text)
        Assert.False(Find("GroupBox1").Visible)
    End Sub

    <Fact>
    Public Sub StopAndClose_Disconnect()
        Connect()
        Click("Start_Stop")
        WaitFor(Function() HostSaid("Client disconnected") > 0)
        Assert.False(Find("GroupBox1").Visible)
        Assert.Equal("Start", Find("Start_Stop").Text)
        Click("Start_Stop")
        ' The counts are over the whole log, so 2 means the second Start reached the host.
        WaitFor(Function() HostSaid("Client connected") = 2)
        Form.Close()
        WaitFor(Function() HostSaid("Client disconnected") = 2)
    End Sub

    <Fact>
    Public Sub Tick_ShowsTheHostsValues()
        Connect("ORDER1:SCHEME1:STEP1")
        ' The host stores this line as the value of characteristic 1 and queues it as a reading.
        Host.StandardInput.WriteLine("1 0.012")
        WaitForText("lbMeaval", "0.012")
        ' Fields never set come back from the host as "0 0", or as "0 " for CharName, which shows
        ' as "0" and as an empty label.
        Assert.Equal("0", Find("lbNom").Text)
        Assert.Equal("", Find("lbCharName").Text)
        Assert.Equal("0", Find("lbR1").Text)
        Assert.Equal("ORDER1", Find("lbTestOrder").Text)
        Assert.Equal("SCHEME1", Find("lbTestScheme").Text)
        Assert.Equal("STEP1", Find("lbTestStep").Text)
    End Sub

    <Fact>
    Public Sub Tick_ShowsErrorsOnceTheHostIsGone()
        Connect("ORDER1:SCHEME1:STEP1")
        WaitForText("lbTestOrder", "ORDER1")
        ' Before any reading, the host answers status 1 for the characteristic value, which the
        ' form shows as text starting with "Error ".
        Assert.StartsWith("Error ", Find("lbMeaval").Text)
        Host.Kill()
        WaitFor(Function() Find("lbTestOrder").Text.StartsWith("Error "))
        Assert.StartsWith("Error ", Find("lbNom").Text)
    End Sub

    <Fact>
    Public Sub Readings_AreListed_AlsoWithTheCommandLoopUnchecked()
        Connect()
        Host.StandardInput.WriteLine("1 0.012")
        ' The list entry comes from the host's queue of readings, in the form "C1   /   0.012".
        WaitFor(Function() Find("ListBox1").Text = "C1   /   0.012")
        WaitForText("lbMeaval", "0.012")
        CType(Find("CheckBox1"), CheckBox).Checked = False
        Host.StandardInput.WriteLine("1 0.7")
        WaitFor(Function() Find("ListBox1").Text = "C1   /   0.7")
        ' With CheckBox1 unchecked, readings are still listed, but the measured-value label keeps
        ' its old value.
        Assert.Equal("0.012", Find("lbMeaval").Text)
    End Sub

    Private Declare Function setlocale Lib "libc" (ByVal category As Integer, ByVal locale As String) As IntPtr
    Private Const LC_NUMERIC As Integer = 1

    <Fact>
    Public Sub Readings_KeepTheirDecimals_WhereTheLocaleWritesDecimalCommas()
        ' A non-zero result means the German locale, where C formatting writes 0,012, is installed
        ' and now governs numbers in this process; LC_NUMERIC is 1 on glibc.
        Assert.NotEqual(IntPtr.Zero, setlocale(LC_NUMERIC, "de_DE.UTF-8"))
        Try
            Connect()
            Host.StandardInput.WriteLine("1 0.012")
            WaitFor(Function() Find("ListBox1").Text = "C1   /   0.012")
        Finally
            ' Back to the environment's locale, as mono set it at start.
            setlocale(LC_NUMERIC, "")
        End Try
    End Sub

    <Fact>
    Public Sub SetButtons_ChangeTheCharacteristic()
        Connect()
        Dim fields As String() = {"Nom", "OSG", "OEG", "UEG", "USG", "Master1", "Master2", "Res"}
        For i As Integer = 0 To fields.Length - 1
            ' Each field gets its own value, "15" for Nom up to "85" for Res, so a value that
            ' lands in the wrong field shows up.
            Type("tb" & fields(i), (i + 1).ToString() & "5")
            Click("Set" & fields(i))
        Next
        Type("tbUnit", "mm")
        Click("SetUnit")
        For i As Integer = 0 To fields.Length - 1
            WaitForText("lb" & fields(i), (i + 1).ToString() & "5")
        Next
        WaitForText("lbUnit", "mm")
    End Sub

    <Fact>
    Public Sub SetCharName_AsksForTheName()
        Connect()
        ' SetCharName opens an InputBox; this answers it with the name.
        ClickAndAnswer("SetCharName", "Diameter")
        WaitForText("lbCharName", "Diameter")
    End Sub

    <Fact>
    Public Sub SetRegisterAndDataset18()
        Connect()
        Type("tbR1", "3.25")
        Click("SetR1")
        Type("tbRi18", "Batch 7")
        ' The host splits a request into at most its indices plus two words, so the last word
        ' keeps its space and "Batch 7" is stored whole.
        Click("SetRi18")
        WaitForText("lbR1", "3.25")
        WaitForText("lbRi18", "Batch 7")
    End Sub

    <Fact>
    Public Sub TestOrders_ChangeListAndDuplicate()
        Connect("ORDER1:SCHEME1:STEP1", "ORDER2:SCHEME2:STEP2")
        Type("tbTestOrder", "ORDER2")
        Click("TestOrderChange")
        WaitForText("lbTestStep", "STEP2")
        Type("tbTestOrder", "UNKNOWN")
        ' UNKNOWN isn't among the orders, so the host answers status 1 and ORDER2 stays active.
        Click("TestOrderChange")
        Host.StandardInput.WriteLine("1 0.3")
        ' Waiting for this reading lets later ticks run, so the order label shows the state after
        ' the failed change.
        WaitForText("lbMeaval", "0.3")
        Assert.Equal("ORDER2", Find("lbTestOrder").Text)
        ' The copy takes the active order's scheme and step under the new name.
        Assert.Equal("Okay", ClickAndAnswer("Duplicate", "COPY"))
        ' GetList asks for names until the host answers status 1, which also sends the host's name
        ' position back to the start; each name ends in CrLf.
        Assert.Equal("ORDER1" & vbCrLf & "ORDER2" & vbCrLf & "COPY" & vbCrLf, ClickAndAnswer("GetList"))
        ' A name already present is refused.
        Assert.Equal("Error on dublicating test order", ClickAndAnswer("Duplicate", "COPY"))
    End Sub

    <Fact>
    Public Sub GetList_WithoutTestOrders_ShowsAnEmptyBox()
        Connect()
        ' With no orders, the first name request already fails, so the message box text is empty.
        Assert.Equal("", ClickAndAnswer("GetList"))
    End Sub

End Class
