<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts the real frmMain (so frmMain_Load runs), clicks and sets its own controls,
''' and reads and writes the device's end of the cable.
''' </summary>
Public Class FrmMainTests
    Implements IDisposable

    ''' <summary>
    ''' Tests change the Default settings in memory before Start so that frmMain_Load reads them.
    ''' Dispose calls Reload, so changes a test made and did not save are dropped before the next
    ''' test.
    ''' </summary>
    Private ReadOnly settings As GarteNex.My.MySettings = GarteNex.My.MySettings.Default
    ''' <summary>
    ''' Start sets this field and it stays Nothing until then, which is why Dispose closes it with
    ''' ?.
    ''' </summary>
    Private form As GarteNex.frmMain

    ''' <summary>
    ''' Show runs frmMain_Load. DoEvents then handles the messages that showing queued, before the
    ''' test reads any control.
    ''' </summary>
    Private Sub Start()
        form = New GarteNex.frmMain()
        form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Starts the form, opens the device's end, and opens the form's port as a person does.</summary>
    Private Sub StartOpen()
        ' Reading device opens the device's end on first use, so the cable has both ends before
        ' the program's end opens. DiscardInBuffer drops bytes left over from an earlier test so
        ' they don't count toward Received.
        Start()
        device.DiscardInBuffer()
        form.cbocomname.SelectedItem = ProgramEnd
        form.btnopen.PerformClick()
        Assert.True(form.COM.IsOpen)
    End Sub

    ''' <summary>
    ''' Label has no PerformClick, so the click is raised through OnClick.
    ''' AtPanel_ShowsAndHidesWithItsColumn shows that one click toggles the panel.
    ''' </summary>
    Private Sub ShowAtPanel()
        Raise(form.lblHide, "OnClick", EventArgs.Empty)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so each test closes
    ''' only its own form.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        form?.Close()
        settings.Reload()
    End Sub

    <Fact>
    Public Sub Start_SetsDefaultsListsPortsAndLoadsSettings()
        ' These are set before Start because loading reads them. S21 holds commands separated by
        ' $, and the test expects AT+NEW among the combo's items afterwards.
        settings.S0 = "AT+A"
        settings.S16 = "AT+Q"
        settings.S19 = "hello"
        settings.S20 = "AT+VER?"
        settings.S21 = "AT$AT+NEW$"
        Start()
        Assert.Equal({"115200", "8", "1", "NONE", "NONE"}, {form.cbobaud.Text, form.cbodatabit.Text, form.cbostopbit.Text, form.cboparity.Text, form.cboflow.Text})
        Assert.Equal("Tx: 0", form.send_num.Text)
        Assert.Equal("Rx: 0", form.recv_num.Text)
        Dim ports As String() = form.cbocomname.Items.Cast(Of String)().ToArray()
        Assert.Contains(ProgramEnd, ports)
        ' Compares the list with a copy sorted in current-culture order, so it passes only if the
        ' form listed the ports sorted.
        Assert.Equal(ports.OrderBy(Function(p) p, StringComparer.CurrentCulture), ports)
        Assert.Equal(0, form.cbocomname.SelectedIndex)
        Assert.Equal({"AT+A", "AT+Q", "hello", "AT+VER?"}, {form.attext1.Text, form.attext17.Text, form.textsend.Text, form.combats.Text})
        Assert.Equal("", form.attext2.Text)
        Assert.Equal(12, form.combats.Items.Count)
        Assert.Contains("AT+NEW", form.combats.Items.Cast(Of String)())
        Assert.False(form.GroupBox4.Visible)
        Assert.False(form.btnsend.Enabled)
        ' The status clock must change within 2.5 s, which shows a timer keeps rewriting it.
        Dim clock As String = form.tsslDate.Text
        Assert.True(WaitFor(Function() form.tsslDate.Text <> clock, 2500))
    End Sub

    <Fact>
    Public Sub Refresh_RefillsThePortList()
        Start()
        ' The list is emptied first, so the assertion proves the refresh button refilled it and
        ' not the load.
        form.cbocomname.Items.Clear()
        form.btnf5.PerformClick()
        Assert.Contains(ProgramEnd, form.cbocomname.Items.Cast(Of String)())
        Assert.Equal(0, form.cbocomname.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Each row pairs the combo texts with the Parity and Handshake that opening must apply to the
    ''' port.
    ''' </summary>
    <Theory>
    <InlineData("NONE", "NONE", Parity.None, Handshake.None)>
    <InlineData("EVEN", "CTS/RTS", Parity.Even, Handshake.RequestToSend)>
    <InlineData("Odd", "XTS/OTS", Parity.Odd, Handshake.XOnXOff)>
    Public Sub OpenAndClose_ApplyLineSettingsAndLockThem(parityText As String, flowText As String, parityValue As Parity, flowValue As Handshake)
        Start()
        form.cbobaud.Text = "9600"
        form.cbodatabit.Text = "7"
        form.cboparity.Text = parityText
        form.cboflow.Text = flowText
        form.cbocomname.SelectedItem = ProgramEnd
        form.btnopen.PerformClick()
        ' The line boxes are locked while the port is open and the open-only controls are enabled
        ' only then. The second click closes the port and must reverse both.
        Dim lineBoxes As Control() = {form.cbocomname, form.cbobaud, form.cbodatabit, form.cbostopbit, form.cboparity, form.cboflow, form.btnf5}
        Dim openOnly As Control() = {form.btnsend, form.clearsend, form.GroupBox4}
        Assert.True(form.COM.IsOpen)
        Assert.Equal(ProgramEnd, form.COM.PortName)
        Assert.Equal({9600, 7}, {form.COM.BaudRate, form.COM.DataBits})
        Assert.Equal(StopBits.One, form.COM.StopBits)
        Assert.Equal(parityValue, form.COM.Parity)
        Assert.Equal(flowValue, form.COM.Handshake)
        Assert.Equal("close", form.btnopen.Text)
        Assert.All(lineBoxes, Sub(c) Assert.False(c.Enabled))
        Assert.All(openOnly, Sub(c) Assert.True(c.Enabled))
        form.btnopen.PerformClick()
        Assert.False(form.COM.IsOpen)
        Assert.Equal("open", form.btnopen.Text)
        Assert.All(lineBoxes, Sub(c) Assert.True(c.Enabled))
        Assert.All(openOnly, Sub(c) Assert.False(c.Enabled))
    End Sub

    <Fact>
    Public Sub Open_APortThatIsNotThere_ShowsTheErrorAndStaysClosed()
        Start()
        ' No device has this name. MessageOf closes the error box, and a non-null result shows
        ' that one appeared.
        form.cbocomname.Items.Add("/dev/ttyS-unplugged")
        form.cbocomname.SelectedItem = "/dev/ttyS-unplugged"
        Assert.NotNull(MessageOf(Sub() form.btnopen.PerformClick()))
        Assert.False(form.COM.IsOpen)
        Assert.Equal("open", form.btnopen.Text)
        Assert.True(form.cbobaud.Enabled)
    End Sub

    ''' <summary>
    ''' bytesSent is written the way BitConverter.ToString prints the expected bytes.
    ''' </summary>
    <Theory>
    <InlineData("hello", "68-65-6C-6C-6F")>
    <InlineData("A中", "41-2D-4E")>
    Public Sub Send_WritesTheSendBoxCountsTxAndKeepsIt(text As String, bytesSent As String)
        StartOpen()
        form.textsend.Text = text
        Assert.Null(MessageOf(Sub() form.btnsend.PerformClick()))
        ' For example, "68-65-6C-6C-6F" splits into 5 parts, so Received waits for 5 bytes and Tx
        ' must read "Tx: 5".
        Dim count As Integer = bytesSent.Split("-"c).Length
        Assert.Equal(bytesSent, BitConverter.ToString(Received(device, count)))
        Assert.Equal("Tx: " & count, form.send_num.Text)
        ' The send box is kept in S19, the setting that Start shows loading into textsend.
        Assert.Equal(text, settings.S19)
    End Sub

    <Fact>
    Public Sub Send_ReadsDollarEscapesOnlyWithTheDetectOption()
        StartOpen()
        form.textsend.Text = "A$0D"
        form.btnsend.PerformClick()
        ' Without the detect option the four characters go out literally. With it, $0D becomes one
        ' byte, so the second send is 2 bytes and Tx totals 4 + 2 = 6.
        Assert.Equal("A$0D", ReceivedText(device, 4))
        form.CheckCR_LF.Checked = True
        form.btnsend.PerformClick()
        Assert.Equal({&H41, &HD}, Received(device, 2))
        Assert.Equal("Tx: 6", form.send_num.Text)
    End Sub

    <Fact>
    Public Sub LoopSend_RepeatsEveryIntervalUntilUnchecked()
        StartOpen()
        form.textsend.Text = "ab"
        form.Textinterval.Text = "50"
        form.chk_while.Checked = True
        form.btnsend.PerformClick()
        ' StartsWith, because more repeats at 50 ms may arrive before the bytes are read.
        Assert.StartsWith("ababab", ReceivedText(device, 6))
        Assert.False(form.btnsend.Enabled)
        form.chk_while.Checked = False
        Assert.True(form.btnsend.Enabled)
        ' The first pump lets a tick already under way finish. After the discard, a second quiet
        ' pump with nothing new proves that unchecking stopped the loop.
        Pump(300)
        device.DiscardInBuffer()
        Pump(300)
        Assert.Equal(0, device.BytesToRead)
    End Sub

    <Fact>
    Public Sub LoopSend_WithAnIntervalThatIsNoNumber_ShowsTheErrorAndClosesThePort()
        StartOpen()
        form.textsend.Text = "ab"
        form.Textinterval.Text = "fast"
        form.chk_while.Checked = True
        Assert.NotNull(MessageOf(Sub() form.btnsend.PerformClick()))
        Assert.False(form.COM.IsOpen)
        Assert.Equal("open", form.btnopen.Text)
        Assert.True(form.cbocomname.Enabled)
    End Sub

    <Fact>
    Public Sub LoopSend_StopsWithAMessageWhenThePortIsClosedUnderIt()
        StartOpen()
        form.textsend.Text = "ab"
        form.Textinterval.Text = "50"
        form.chk_while.Checked = True
        form.btnsend.PerformClick()
        ' The port is closed while the loop runs. Pumping lets the timer tick meet the closed
        ' port, show its message, and switch the loop and Timer1 off.
        form.btnopen.PerformClick()
        Assert.Equal("Please open COMport！", MessageOf(Sub() Pump(300)))
        Assert.False(form.chk_while.Checked)
        Assert.False(form.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub ClearSend_EmptiesTheSendBox()
        StartOpen()
        form.textsend.Text = "abc"
        form.clearsend.PerformClick()
        Assert.Equal("", form.textsend.Text)
    End Sub

    <Fact>
    Public Sub Receive_ShowsTextAndCountsRx()
        StartOpen()
        ' Eight characters plus CR LF make 10 bytes, so Deliver waits for 10 and Rx must read 10.
        ' TrimEnd ignores however the box shows the line end.
        device.Write("hi there" & vbCrLf)
        Deliver(form, 10)
        Assert.Equal("hi there", form.textrevieve.Text.TrimEnd())
        Assert.Equal("Rx: 10", form.recv_num.Text)
    End Sub

    <Fact>
    Public Sub Receive_WhileTheWindowWaitsForTheHandler_ReturnsAndShowsTheTextAfter()
        StartOpen()
        device.Write("hi")
        ' The window's thread joins the handler without pumping messages, so the handler must
        ' return within 3 s. The text must still appear once messages are handled afterwards.
        Deliver(form, 2, windowWaits:=True)
        Assert.Equal("hi", form.textrevieve.Text)
    End Sub

    <Fact>
    Public Sub Receive_InHexShowsUppercaseHexAndWhilePausedShowsNothing()
        StartOpen()
        form.chkhex.Checked = True
        device.Write({&H41, &HD, &HFF}, 0, 3)
        Deliver(form, 3)
        ' Each byte is shown in uppercase hex without a leading zero and is followed by a space,
        ' so 0x0D shows as "D".
        Assert.Equal("41 D FF ", form.textrevieve.Text)
        Assert.Equal("Rx: 3", form.recv_num.Text)
        form.chkhex.Checked = False
        form.textrevieve.Text = ""
        ' With Checkshow paused, the bytes are still read out (BytesToRead is 0) and counted: 3 +
        ' 3 gives "Rx: 6", yet nothing is shown.
        form.Checkshow.Checked = True
        device.Write("abc")
        Deliver(form, 3)
        Assert.Equal("", form.textrevieve.Text)
        Assert.Equal(0, form.COM.BytesToRead)
        Assert.Equal("Rx: 6", form.recv_num.Text)
    End Sub

    <Fact>
    Public Sub HexDisplay_ConvertsTheReceiveBoxToHexAndBack()
        Start()
        form.textrevieve.Text = "AB"
        ' Toggling the check box converts the text already in the box. The later round trip with a
        ' non-ASCII character must give back the same text.
        form.chkhex.Checked = True
        Assert.Equal("41 42 ", form.textrevieve.Text)
        form.chkhex.Checked = False
        Assert.Equal("AB", form.textrevieve.Text)
        form.textrevieve.Text = "A中"
        form.chkhex.Checked = True
        form.chkhex.Checked = False
        Assert.Equal("A中", form.textrevieve.Text)
    End Sub

    <Fact>
    Public Sub ClearReceive_EmptiesTheReceiveBox()
        Start()
        form.textrevieve.Text = "abc"
        ' Label10 serves as the clear button; its click is raised through OnClick.
        Raise(form.Label10, "OnClick", EventArgs.Empty)
        Assert.Equal("", form.textrevieve.Text)
    End Sub

    <Fact>
    Public Sub TypingInTheReceiveBox_SendsEachKeyAndEnterAsCrLf()
        StartOpen()
        ' Each key is sent as it is typed, and Enter (13) goes out as CR LF, so "a" then Enter is
        ' 3 bytes.
        Raise(form.textrevieve, "OnKeyPress", New KeyPressEventArgs("a"c))
        Raise(form.textrevieve, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        Assert.Equal("a" & vbCrLf, ReceivedText(device, 3))
        ' A non-ASCII key goes out as the three bytes listed below.
        Raise(form.textrevieve, "OnKeyPress", New KeyPressEventArgs("中"c))
        Assert.Equal(New Byte() {&HE4, &HB8, &HAD}, Received(device, 3))
    End Sub

    <Fact>
    Public Sub ReceivedBackspace_RemovesItselfAndTheCharacterBefore()
        StartOpen()
        ' Three bytes arrive. The backspace removes itself and the B before it, leaving "A".
        device.Write("AB" & ChrW(8))
        Deliver(form, 3)
        Assert.Equal("A", form.textrevieve.Text)
    End Sub

    <Fact>
    Public Sub AtPanel_ShowsAndHidesWithItsColumn()
        Start()
        Assert.Equal("<", form.lblHide.Text)
        ShowAtPanel()
        Assert.True(form.GroupBox4.Visible)
        Assert.Equal(">", form.lblHide.Text)
        ' Column 3 of tlpMain is 325 wide while the panel shows and 0 while it is hidden.
        Assert.Equal(325, form.tlpMain.ColumnStyles(3).Width)
        Raise(form.lblHide, "OnClick", EventArgs.Empty)
        Assert.False(form.GroupBox4.Visible)
        Assert.Equal("<", form.lblHide.Text)
        Assert.Equal(0, form.tlpMain.ColumnStyles(3).Width)
    End Sub

    <Fact>
    Public Sub AtButtons_SendTheirBoxAndKeepItInTheirSetting()
        StartOpen()
        ShowAtPanel()
        For i As Integer = 1 To 17
            Dim command As String = "AT+B" & i
            ' Find searches all children, and Single requires exactly one match. Button i sends
            ' box i and saves it in S(i-1): at1 saves to S0 and at17 to S16, the setting Start
            ' shows loading into attext17.
            form.Controls.Find("attext" & i, True).Single().Text = command
            DirectCast(form.Controls.Find("at" & i, True).Single(), Button).PerformClick()
            Assert.Equal(command, ReceivedText(device, command.Length))
            Assert.Equal(command, settings("S" & (i - 1)))
        Next
    End Sub

    <Fact>
    Public Sub AtButtons_AddCrLfWhenAskedAndRefuseAnEmptyBox()
        StartOpen()
        ShowAtPanel()
        form.attext5.Text = "AT"
        ' CR_LF appends CR LF to an AT button's text: 2 + 2 = 4 bytes.
        form.CR_LF.Checked = True
        form.at5.PerformClick()
        Assert.Equal("AT" & vbCrLf, ReceivedText(device, 4))
        form.attext6.Text = ""
        Assert.Equal("content is null!", MessageOf(Sub() form.at6.PerformClick()))
    End Sub

    <Fact>
    Public Sub AtButtons_OnAPortAnErrorClosed_ShowTheError()
        StartOpen()
        ShowAtPanel()
        form.CheckCR_LF.Checked = True
        ' With the detect option on, sending "$G1" fails with a message and leaves the port
        ' closed. An AT button then shows SerialPort's not-open message.
        form.combats.Text = "$G1"
        Assert.NotNull(MessageOf(Sub() form.ats.PerformClick()))
        Assert.False(form.COM.IsOpen)
        form.attext1.Text = "AT"
        Assert.Equal("Specified port is not open.", MessageOf(Sub() form.at1.PerformClick()))
    End Sub

    <Fact>
    Public Sub AtCombo_SendsAndSavesCommandsOnce()
        StartOpen()
        ShowAtPanel()
        form.combats.Text = "AT+MAC?"
        form.ats.PerformClick()
        Assert.Equal("AT+MAC?", ReceivedText(device, 7))
        ' A command sent from the combo is kept in S20.
        Assert.Equal("AT+MAC?", settings.S20)
        form.combats.Text = "AT+NEW"
        ' Saving appends the new command to the end of S21. Saving the same text again is refused
        ' and the item count is unchanged.
        Assert.Equal("save succeed!", MessageOf(Sub() form.Btnsaveat.PerformClick()))
        Assert.Equal(12, form.combats.Items.Count)
        Assert.StartsWith("AT$AT+DNS?$", settings.S21)
        Assert.EndsWith("$AT+VER?$AT+NEW$", settings.S21)
        Assert.Equal("AT Command is existed!", MessageOf(Sub() form.Btnsaveat.PerformClick()))
        Assert.Equal(12, form.combats.Items.Count)
    End Sub

    <Fact>
    Public Sub Counters_ResetOnDoubleClickOrReset()
        StartOpen()
        form.textsend.Text = "abc"
        form.btnsend.PerformClick()
        Assert.Equal("abc", ReceivedText(device, 3))
        device.Write("xy")
        Deliver(form, 2)
        ' Status strip items have no double-click method, so the double-click goes through the
        ' strip's mouse handling. Both counters must return to zero.
        DoubleClick(form.send_num)
        DoubleClick(form.recv_num)
        Assert.Equal({"Tx: 0", "Rx: 0"}, {form.send_num.Text, form.recv_num.Text})
        ' After the reset, counting restarts from zero: 3 bytes sent and 2 received.
        form.btnsend.PerformClick()
        device.Write("xy")
        Deliver(form, 2)
        Assert.Equal({"Tx: 3", "Rx: 2"}, {form.send_num.Text, form.recv_num.Text})
        Raise(form.resettxrx, "OnClick", EventArgs.Empty)
        Assert.Equal({"Tx: 0", "Rx: 0"}, {form.send_num.Text, form.recv_num.Text})
    End Sub

    <Fact>
    Public Sub CrLfOptions_ExcludeEachOther()
        StartOpen()
        ' While either CR/LF option is checked, the other is disabled.
        form.CheckCR_LF.Checked = True
        Assert.False(form.CR_LF.Enabled)
        form.CheckCR_LF.Checked = False
        Assert.True(form.CR_LF.Enabled)
        form.CR_LF.Checked = True
        Assert.False(form.CheckCR_LF.Enabled)
    End Sub

    <Fact>
    Public Sub ReceiveFont_DoubleClickAppliesTheFontChosenInTheDialog()
        Start()
        Dim chosen As New Font(FontFamily.GenericMonospace, 14)
        ' The dialog starts on this font, so accepting it unchanged returns it.
        form.FontDialog1.Font = chosen
        Using chooser As New Windows.Forms.Timer With {.Interval = 20}
            AddHandler chooser.Tick,
                Sub()
                    Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot form)
                    If dialog IsNot Nothing Then chooser.Stop() : dialog.AcceptButton.PerformClick()
                End Sub
            chooser.Start()
            ' Raise returns only after the dialog closes, so the asserts below see the font it
            ' applied.
            Raise(form.textrevieve, "OnDoubleClick", EventArgs.Empty)
        End Using
        Assert.Equal(chosen.Name, form.textrevieve.Font.Name)
        Assert.Equal(14, form.textrevieve.Font.SizeInPoints)
    End Sub
End Class
