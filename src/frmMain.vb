' A serial-port terminal form. On load it restores saved texts from My.Settings and lists the
' machine's port names. btnopen_Click copies the combo settings onto COM and opens or closes the
' port, and btnopen's caption doubles as the open/closed state. Outgoing text is turned into bytes
' by TextToBytes and written by the send box (once, or repeatedly on Timer1), the AT command combo
' and the seventeen preset buttons, while the receive box's key handler writes keystrokes
' directly. Incoming data arrives in COM_DataReceived on a port thread and reaches the receive box
' through ShowText. sendnum and recvnum count traffic, and stratc mirrors the combo's items as a
' "$"-terminated list written to setting S21.
Option Explicit On
Imports VB = Microsoft.VisualBasic

Public Class frmMain

    ''' <summary>
    ''' Running total of bytes written by the send box and its timer loop; the AT combo, the preset
    ''' buttons and keystrokes do not add to it. It is reset by double-clicking send_num or by
    ''' resettxrx.
    ''' </summary>
    Private sendnum As ULong
    ''' <summary>
    ''' Running total of received units: bytes in hex mode, characters from ReadExisting otherwise.
    ''' It is updated on the port thread and reset from the UI thread.
    ''' </summary>
    Private recvnum As ULong

    ''' <summary>
    ''' Every combo entry followed by "$", e.g. "AT$AT+CSQ$". It is built in frmMain_Load, extended
    ''' by Btnsaveat_Click and stored whole in S21.
    ''' </summary>
    Dim stratc As String = ""

    ''' <summary>
    ''' Appends text to a RichTextBox from any thread. Off the UI thread it re-calls itself through
    ''' BeginInvoke, which returns at once, so the port's receive handler never waits for the UI
    ''' thread while that thread waits in closing the port for the handler to end.
    ''' </summary>
    Private Sub ShowText(txtbox As RichTextBox, txt As String)
        'InvokeRequired required compares the thread ID of the
        'calling thread to the thread ID of the creating thread.
        'If these threads are different, it returns true.
        If txtbox.InvokeRequired Then
            Dim d As New ShowTextCallback(AddressOf ShowText)
            Me.BeginInvoke(d, New Object() {txtbox, txt})
        Else
            txtbox.ScrollToCaret()
            txtbox.AppendText(txt)
        End If
    End Sub
    ''' <summary>
    ''' Sets Enabled on any control passed as Object; InvokeRequired and enabled are resolved by
    ''' late binding at run time. Unlike ShowText it uses Invoke, which waits for the UI thread.
    ''' Every call shown comes from a UI event handler, so the direct branch is the one that runs.
    ''' </summary>
    Private Sub setControlEnable(ByVal cntl As Object, ByVal b As Boolean)
        If cntl.InvokeRequired Then
            Dim d As New setControlEnableCallback(AddressOf setControlEnable)
            Me.Invoke(d, New Object() {cntl, b})
        Else
            cntl.enabled = b
        End If
    End Sub
    ''' <summary>
    ''' Converts text to the bytes to send. Characters with codes up to &amp;H80 become one byte
    ''' each, higher ones become two UTF-16 bytes, and while CheckCR_LF is checked "$" followed by
    ''' two hex digits becomes that single byte. n starts as twice the character count, so it both
    ''' bounds the output (no character yields more than two bytes) and counts what is left, with
    ''' each consumed character subtracting 2. For example, "A$0D" with the box checked gives n=8,
    ''' writes 41 then 0D, and ends with n=0 and a=2.
    ''' </summary>
    Private Function TextToBytes(ByVal s As String) As Byte()
        Dim m As Integer
        Dim n As Integer
        Dim k As String
        Dim h As String
        Dim J() As Byte
        m = 0
        n = System.Text.Encoding.Unicode.GetBytes(s).Length
        k = ""
        ' J is sized to n bytes, the most that can be written. An empty string gives an empty
        ' array and the loop never runs.
        ReDim J(n - 1)
        Dim a As Integer = 0
        While n > 0
            ' m is the index of the next unread character, and a is the next free slot in J.
            k = s.Substring(m, 1)
            If CheckCR_LF.CheckState = CheckState.Checked Then
                If k = "$" Then
                    ' The two characters after "$" are taken as hex digits. If fewer than two
                    ' remain, Substring throws; if they are not hex digits, the Byte conversion
                    ' throws. Both end in the caller's Catch.
                    h = s.Substring(m + 1, 2)
                    J(a) = CType("&h" & h, Byte)
                    m = m + 3
                    ' Three characters were consumed, so 3 × 2 bytes leave the count.
                    n = n - 6
                    a = a + 1
                Else

                    '中英文分开   
                    Dim bytetemp2(1) As Byte
                    bytetemp2 = System.Text.Encoding.Unicode.GetBytes(k)

                    ' A character whose code is above &H80 is copied as both bytes of its
                    ' little-endian UTF-16 code unit, low byte first, taking two output slots;
                    ' otherwise one byte is written from the character code.
                    If AscW(k) > &H80 Then
                        J(a) = bytetemp2(0)
                        J(a + 1) = bytetemp2(1)
                        m += 1
                        n -= 2
                        a += 2
                    Else
                        ' Codes up to &H80 fit in one byte, so "A" is written as &H41.
                        J(a) = AscW(k)
                        m += 1
                        n -= 2
                        a = a + 1
                    End If
                End If
            Else
                '中英文分开   
                Dim bytetemp2(1) As Byte
                ' Same per-character rule as above but without "$" escapes, so with CheckCR_LF
                ' unchecked "$0D" is sent as the three bytes 24 30 44.
                bytetemp2 = System.Text.Encoding.Unicode.GetBytes(k)

                If AscW(k) > &H80 Then
                    J(a) = bytetemp2(0)
                    J(a + 1) = bytetemp2(1)
                    m += 1
                    n -= 2
                    a += 2
                Else
                    J(a) = AscW(k)
                    m += 1
                    n -= 2
                    a = a + 1
                End If
            End If
        End While
        ' Trims J to the a bytes actually written. For example, "A中" starts with n=4 and four
        ' slots but writes 41 2D 4E, so a=3 and one slot is dropped.
        ReDim Preserve J(a - 1)
        Return J
    End Function
    ''' <summary>
    ''' The delegates match the signatures of ShowText and setControlEnable, so Invoke and
    ''' BeginInvoke can pass each argument array through unchanged.
    ''' </summary>
    Private Delegate Sub ShowTextCallback(ByVal txtBox As RichTextBox, ByVal txt As String)
    Private Delegate Sub setControlEnableCallback(ByVal cntl As Object, ByVal b As Boolean)

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off the cross-thread check, so COM_DataReceived can set recv_num.Text directly
        ' from the port thread without the debugger raising InvalidOperationException.
        CheckForIllegalCrossThreadCalls = False
        textrevieve.Text = ""
        ' These indices pick default entries from the combo item lists defined in the designer.
        cbobaud.SelectedIndex = 6
        cbodatabit.SelectedIndex = 1
        cbostopbit.SelectedIndex = 1
        cboparity.SelectedIndex = 0
        cboflow.SelectedIndex = 0

        Dim i As Integer
        ' Port names as reported by the system. btnf5_Click repeats this same list-building when
        ' the user refreshes.
        For i = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            System.Diagnostics.Debug.Print(My.Computer.Ports.SerialPortNames(i))

            cbocomname.Items.Add(My.Computer.Ports.SerialPortNames(i))


        Next

        '对cbocomname.items进行排序
        cbocomname.Sorted = True


        ' With at least one port, the first in sorted order is selected. With none, the box stays
        ' empty and btnopen_Click keeps COM's existing PortName.
        If cbocomname.Items.Count > 0 Then
            cbocomname.SelectedIndex = 0

        End If

        ' Settings S0–S16 hold the texts of the seventeen preset boxes, each written back by its
        ' atN_Click after a successful send. S19 and S20 hold the last send-box and AT-combo
        ' texts.
        attext1.Text = My.Settings.S0
        attext2.Text = My.Settings.S1
        attext3.Text = My.Settings.S2
        attext4.Text = My.Settings.S3
        attext5.Text = My.Settings.S4
        attext6.Text = My.Settings.S5
        attext7.Text = My.Settings.S6
        attext8.Text = My.Settings.S7
        attext9.Text = My.Settings.S8
        attext10.Text = My.Settings.S9
        attext11.Text = My.Settings.S10
        attext12.Text = My.Settings.S11
        attext13.Text = My.Settings.S12
        attext14.Text = My.Settings.S13
        attext15.Text = My.Settings.S14
        attext16.Text = My.Settings.S15
        attext17.Text = My.Settings.S16
        textsend.Text = My.Settings.S19
        combats.Text = My.Settings.S20
        ' Seeds the clock label; tmrTime_Tick keeps it current afterwards.
        tsslDate.Text = VB.Now.ToString("yyyy-MM-dd HH:mm:ss")
        send_num.Text = "Tx: " & 0
        recv_num.Text = "Rx: " & 0

        ' The preset panel starts hidden (lblHide toggles it) and disabled. Like the send buttons,
        ' it is enabled by btnopen_Click when the port opens.
        GroupBox4.Visible = False
        GroupBox4.Enabled = False
        btnsend.Enabled = False
        clearsend.Enabled = False
        System.Diagnostics.Debug.Print(combats.Items.Count)

        'read string save in application history
        'load into string stratc
        Dim ATstrtemp As String
        ' S21 is the "$"-terminated command list written by Btnsaveat_Click.
        ATstrtemp = My.Settings.S21

        Dim atcmds() As String
        ' For example, "AT$AT+CSQ$" splits into {"AT", "AT+CSQ", ""}. Stopping the loop at Length
        ' - 2 leaves out the empty part after the last "$".
        atcmds = ATstrtemp.Split(New [Char]() {"$"c})
        If atcmds.Length > 2 Then
            For i = 0 To atcmds.Length - 2
                '不添加重复项
                If combats.Items.Contains(atcmds(i)) Then
                    Continue For
                Else
                    combats.Items.Add(atcmds(i))
                End If
            Next
        End If

        ' Rebuilds stratc from every combo item, designer items included, so the next save in
        ' Btnsaveat_Click stores the whole list.
        For i = 0 To combats.Items.Count - 1
            stratc += combats.Items(i) + "$"
        Next
    End Sub

    Private Sub btnopen_Click(sender As Object, e As EventArgs) Handles btnopen.Click
        ' PortName is assigned only while the port is closed, since SerialPort throws when
        ' PortName changes on an open port. An empty name leaves COM's current PortName.
        If COM.IsOpen = False Then
            If cbocomname.Text = "" Then

            Else
                COM.PortName = cbocomname.Text
            End If

        End If
        COM.BaudRate = CInt(cbobaud.Text)
        COM.DataBits = CInt(cbodatabit.Text)
        ' The stop-bit text is cast by value onto the StopBits enum, so "1" gives One and "2"
        ' gives Two.
        COM.StopBits = CType(CInt(cbostopbit.Text), System.IO.Ports.StopBits)

        ' Matching is exact and case-sensitive ("NONE", "EVEN", "Odd"). Any other text leaves
        ' COM's current Parity in place.
        Select Case cboparity.Text

            Case "NONE"
                COM.Parity = Ports.Parity.None
            Case "EVEN"
                COM.Parity = Ports.Parity.Even

            Case "Odd"
                COM.Parity = Ports.Parity.Odd
        End Select

        ' "CTS/RTS" selects hardware RequestToSend and "XTS/OTS" selects software XOnXOff.
        ' Unmatched text leaves the current Handshake.
        Select Case cboflow.Text
            Case "NONE"
                COM.Handshake = Ports.Handshake.None
            Case "CTS/RTS"
                COM.Handshake = Ports.Handshake.RequestToSend

            Case "XTS/OTS"
                COM.Handshake = Ports.Handshake.XOnXOff

        End Select

        Try

            ' The caption is the port's state for this handler: "open" means closed and ready to
            ' open, and "close" means open. It changes only after Open or Close returns without
            ' throwing.
            Select Case btnopen.Text.ToLower
                Case "open"
                    If COM.IsOpen = False Then

                        ' Buffer sizes must be set before Open.
                        COM.ReadBufferSize = 4096
                        COM.WriteBufferSize = 4096

                        ' If Open throws, for example on a busy or missing port, the Catch shows
                        ' the message and the caption and control states stay as they were.
                        COM.Open()
                        btnopen.Text = "close"
                        setControlEnable(cbocomname, False)
                        setControlEnable(cbobaud, False)
                        setControlEnable(cbodatabit, False)
                        setControlEnable(cboflow, False)
                        setControlEnable(cboparity, False)
                        setControlEnable(cbostopbit, False)

                        ' Port-list refresh is unavailable while the port is open and is
                        ' re-enabled in the "close" case below.
                        btnf5.Enabled = False

                        btnsend.Enabled = True
                        clearsend.Enabled = True
                        GroupBox4.Enabled = True
                    End If

                Case "close"
                    COM.Close()
                    btnopen.Text = "open"
                    setControlEnable(cbocomname, True)

                    setControlEnable(cbobaud, True)
                    setControlEnable(cbodatabit, True)
                    setControlEnable(cboflow, True)
                    setControlEnable(cboparity, True)

                    setControlEnable(cbostopbit, True)
                    btnf5.Enabled = True
                    btnsend.Enabled = False

                    clearsend.Enabled = False
                    GroupBox4.Enabled = False
            End Select

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' With chk_while checked, the click only starts Timer1, and disabling btnsend is the signal
    ''' Timer1_Tick checks before each send. Otherwise the text is sent once through TextToBytes and
    ''' counted in sendnum.
    ''' </summary>
    Private Sub btnsend_Click(sender As Object, e As EventArgs) Handles btnsend.Click
        Try
            If textsend.Text.Length > 0 Then
                ' The text is saved to S19 before sending, so it is kept even if the write fails.
                My.Settings.S19 = textsend.Text
                If chk_while.CheckState = CheckState.Checked Then
                    btnsend.Enabled = False
                    ' Textinterval is read as milliseconds. Text that CInt cannot convert throws
                    ' into the Catch below, which also closes the port.
                    Timer1.Interval = CInt(Me.Textinterval.Text)
                    Timer1.Enabled = True
                Else
                    btnsend.Enabled = True
                    Dim t() As Byte
                    t = TextToBytes(textsend.Text)
                    COM.Write(t, 0, t.Length)
                    sendnum += t.Length
                    send_num.Text = "Tx: " & sendnum
                End If


            End If

        Catch ex As Exception
            ' Any failure here, including a write to a closed port, closes COM and restores the
            ' same control states as the "close" case in btnopen_Click.
            MessageBox.Show(ex.Message)
            COM.Close()

            btnopen.Text = "open"
            setControlEnable(cbocomname, True)

            setControlEnable(cbobaud, True)
            setControlEnable(cbodatabit, True)
            setControlEnable(cboflow, True)
            setControlEnable(cboparity, True)

            setControlEnable(cbostopbit, True)
            btnf5.Enabled = True
            btnsend.Enabled = False

            clearsend.Enabled = False
            GroupBox4.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a secondary thread raised by SerialPort, not the UI thread. Text goes through
    ''' ShowText, while recv_num is set directly, which frmMain_Load's
    ''' CheckForIllegalCrossThreadCalls setting allows.
    ''' </summary>
    Private Sub COM_DataReceived(sender As Object, e As IO.Ports.SerialDataReceivedEventArgs) Handles COM.DataReceived
        Dim str As String = ""

        Try
            If chkhex.Checked Then
                ' Reads exactly the bytes pending at this moment; bytes that arrive later raise
                ' the event again.
                Dim len As Integer = COM.BytesToRead
                Dim buf(len - 1) As Byte
                COM.Read(buf, 0, len)
                For i As Integer = 0 To len - 1
                    ' "X" gives uppercase hex with no padding, so 0x0A shows as "A " and 0x41 as
                    ' "41 ". chkhex_CheckedChanged can parse both back.
                    str &= buf(i).ToString("X") & " "
                Next
                ' Checking Checkshow only suppresses display; the bytes are still read and
                ' counted.
                If Not Checkshow.Checked Then ShowText(textrevieve, str)
                recvnum += len
                recv_num.Text = "Rx: " & recvnum
            Else
                ' ReadExisting empties the receive buffer and decodes it with COM.Encoding.
                str = Me.COM.ReadExisting()
                If Checkshow.CheckState = CheckState.Unchecked Then ShowText(textrevieve, str)
                ' Rx counts the characters returned by ReadExisting, as the hex branch above counts
                ' the bytes it read.
                recvnum += str.Length
                recv_num.Text = "Rx: " & recvnum
            End If

        Catch ex As Exception

            ' The message box is shown from the port thread. If the port is still open, it is
            ' closed and the caption reset to "open" so the next click reopens it.
            MessageBox.Show(ex.Message)
            If COM.IsOpen Then

                COM.Close()
                btnopen.Text = "open"

            End If
        End Try


    End Sub

    ''' <summary>
    ''' Rebuilds the port list the same way frmMain_Load does. btnopen_Click disables this button
    ''' while the port is open.
    ''' </summary>
    Private Sub btnf5_Click(sender As Object, e As EventArgs) Handles btnf5.Click
        cbocomname.Items.Clear()

        Dim i As Integer
        For i = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            System.Diagnostics.Debug.Print(My.Computer.Ports.SerialPortNames(i))

            cbocomname.Items.Add(My.Computer.Ports.SerialPortNames(i))


        Next

        '对cbocomname.items进行排序
        cbocomname.Sorted = True


        If cbocomname.Items.Count > 0 Then
            cbocomname.SelectedIndex = 0

        End If

    End Sub

    ''' <summary>
    ''' Rewrites the receive box's existing content between plain text and space-separated hex when
    ''' hex mode is toggled, so earlier text matches the new mode; data arriving later is formatted
    ''' by COM_DataReceived. A round trip turns "AB" into "41 42 " and back into "AB".
    ''' </summary>
    Private Sub chkhex_CheckedChanged(sender As Object, e As EventArgs) Handles chkhex.CheckedChanged
        Dim str As String
        Dim len As Integer
        Dim str1 As String = ""
        Dim i As Integer
        Dim strarr() As String
        Dim bytearr() As Byte
        If chkhex.Checked Then
            str = textrevieve.Text
            len = str.Length
            If len > 0 Then

                bytearr = System.Text.Encoding.Default.GetBytes(str)
                For i = 0 To bytearr.Length - 1
                    ' Writes each byte of the text in the system ANSI code page, which the branch
                    ' below decodes; for example, "A" becomes "41 ".
                    str1 &= bytearr(i).ToString("X") & " "
                Next
                textrevieve.Text = str1
            End If

        Else
            str = textrevieve.Text
            len = str.Length
            If len > 0 Then
                ' Empty tokens, such as the one after the trailing space, are dropped; each token
                ' must be a hex value from 0 to FF, as the branch above produces, or the Byte
                ' conversion throws.
                strarr = str.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                Dim str2 As String = ""
                ' One byte slot per non-empty token.
                ReDim bytearr(strarr.Length - 1)

                For i = 0 To strarr.Length - 1
                    If strarr(i).Length > 0 Then
                        bytearr(i) = CType("&h" & strarr(i), Byte)
                    End If

                Next
                ' Decoding uses the system ANSI code page, matching the branch above.
                str2 = System.Text.Encoding.Default.GetString(bytearr)
                textrevieve.Text = str2

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the AT combo text. With CR_LF checked, the string plus vbCrLf goes through
    ''' SerialPort.Write(String), encoded with COM.Encoding and without "$" escapes. Otherwise it
    ''' goes through TextToBytes with no line ending added. The text is saved to S20 only after the
    ''' write succeeds.
    ''' </summary>
    Private Sub ats_Click(sender As Object, e As EventArgs) Handles ats.Click
        Try
            Dim send As String
            send = Me.combats.Text
            If send.Length > 0 Then
                If CR_LF.Checked Then
                    COM.Write(send + vbCrLf)
                Else
                    Dim t() As Byte
                    t = TextToBytes(send)
                    COM.Write(t, 0, t.Length)
                End If
                My.Settings.S20 = send
            Else
                MessageBox.Show("content is null!")
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' A failed write closes the port and resets the caption so btnopen_Click will try to
            ' open it again.
            COM.Close()
            btnopen.Text = "open"

        End Try
    End Sub
    ''' <summary>
    ''' Adds the combo text as a new saved command, appending it to stratc and writing the whole
    ''' list to S21. A text already in the combo is refused with a message and nothing is stored.
    ''' </summary>
    Private Sub Btnsaveat_Click(sender As Object, e As EventArgs) Handles Btnsaveat.Click
        Dim atcmd As String
        atcmd = Me.combats.Text
        If atcmd.Length > 0 Then
            If combats.Items.Contains(atcmd) Then
                MessageBox.Show("AT Command is existed!")
            Else
                combats.Items.Add(atcmd)
                stratc += atcmd + "$"
                System.Diagnostics.Debug.Print(stratc)
                MessageBox.Show("save succeed!")
                My.Settings.S21 = stratc
            End If
            System.Diagnostics.Debug.Print(combats.Items.Count)
        Else
            MessageBox.Show("content is null!")
        End If


    End Sub

    ''' <summary>
    ''' at1 to at17 all follow this pattern: button N sends attextN and, once the write succeeds,
    ''' stores it in setting S(N-1). A failed write, or a bad "$" escape, shows its error instead.
    ''' </summary>
    Private Sub at1_Click(sender As Object, e As EventArgs) Handles at1.Click
        Try
        Dim send As String
        send = Me.attext1.Text
        If send.Length > 0 Then
            ' With CR_LF checked, "AT" goes out as 41 54 0D 0A; otherwise TextToBytes sends 41 54
            ' with no line ending.
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If

            My.Settings.S0 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub at2_Click(sender As Object, e As EventArgs) Handles at2.Click
        Try
        Dim send As String
        send = Me.attext2.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S1 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub at3_Click(sender As Object, e As EventArgs) Handles at3.Click
        Try
        Dim send As String
        send = Me.attext3.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S2 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub at4_Click(sender As Object, e As EventArgs) Handles at4.Click
        Try
        Dim send As String
        send = Me.attext4.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S3 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub at5_Click(sender As Object, e As EventArgs) Handles at5.Click
        Try
        Dim send As String
        send = Me.attext5.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If

            My.Settings.S4 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub at6_Click(sender As Object, e As EventArgs) Handles at6.Click
        Try
        Dim send As String
        send = Me.attext6.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S5 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub at7_Click(sender As Object, e As EventArgs) Handles at7.Click
        Try
        Dim send As String
        send = Me.attext7.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S6 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub at8_Click(sender As Object, e As EventArgs) Handles at8.Click
        Try
        Dim send As String
        send = Me.attext8.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S7 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub at9_Click(sender As Object, e As EventArgs) Handles at9.Click
        Try
        Dim send As String
        send = Me.attext9.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S8 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub at10_Click(sender As Object, e As EventArgs) Handles at10.Click
        Try
        Dim send As String
        send = Me.attext10.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S9 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub at11_Click(sender As Object, e As EventArgs) Handles at11.Click
        Try
        Dim send As String
        send = Me.attext11.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S10 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub at12_Click(sender As Object, e As EventArgs) Handles at12.Click
        Try
        Dim send As String
        send = Me.attext12.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S11 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub at13_Click(sender As Object, e As EventArgs) Handles at13.Click
        Try
        Dim send As String
        send = Me.attext13.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S12 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub at14_Click(sender As Object, e As EventArgs) Handles at14.Click
        Try
        Dim send As String
        send = Me.attext14.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S13 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub at15_Click(sender As Object, e As EventArgs) Handles at15.Click
        Try
        Dim send As String
        send = Me.attext15.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S14 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub at16_Click(sender As Object, e As EventArgs) Handles at16.Click
        Try
        Dim send As String
        send = Me.attext16.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If

            My.Settings.S15 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub at17_Click(sender As Object, e As EventArgs) Handles at17.Click
        Try
        Dim send As String
        send = Me.attext17.Text
        If send.Length > 0 Then
            If CR_LF.Checked Then
                COM.Write(send + vbCrLf)
            Else
                Dim t() As Byte
                t = TextToBytes(send)
                COM.Write(t, 0, t.Length)
            End If
            My.Settings.S16 = send
        Else
            MessageBox.Show("content is null!")
        End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub clearsend_Click(sender As Object, e As EventArgs) Handles clearsend.Click
        textsend.Text = ""
    End Sub

    ''' <summary>
    ''' Fires every Textinterval milliseconds once btnsend_Click starts it. The send box is re-read
    ''' and converted on every tick, so edits take effect on the next send.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If chk_while.Checked = True Then

            Try
                ' A disabled btnsend is the loop-mode flag set by btnsend_Click;
                ' chk_while_CheckedChanged re-enables it when the box is unchecked.
                If btnsend.Enabled = False Then
                    Dim t() As Byte
                    t = TextToBytes(textsend.Text)

                    COM.Write(t, 0, t.Length)
                    sendnum += t.Length

                    send_num.Text = "Tx:" & sendnum
                End If

            Catch ex As Exception
                ' Any failure in a tick stops the loop: the port is closed and the timer stopped.
                ' chk_while is unchecked, which also fires chk_while_CheckedChanged.
                MessageBox.Show("Please open COMport！")
                COM.Close()
                btnsend.Enabled = True
                Timer1.Enabled = False
                chk_while.CheckState = CheckState.Unchecked

                btnopen.Text = "open"

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Unchecking ends loop mode by re-enabling btnsend and stopping Timer1. Checking alone starts
    ''' nothing until btnsend is clicked.
    ''' </summary>
    Private Sub chk_while_CheckedChanged(sender As Object, e As EventArgs) Handles chk_while.CheckedChanged
        If chk_while.CheckState = CheckState.Unchecked Then

            btnsend.Enabled = True
            Timer1.Enabled = False
        End If

    End Sub

    Private Sub textrevieve_DoubleClick(sender As Object, e As EventArgs) Handles textrevieve.DoubleClick
        ' The dialog's result is not checked; FontDialog.Font keeps its previous value when the
        ' dialog is cancelled.
        FontDialog1.ShowDialog()
        textrevieve.Font = FontDialog1.Font
    End Sub

    ''' <summary>
    ''' Toggles the preset panel, and GroupBox4_VisibleChanged resizes the layout to match.
    ''' </summary>
    Private Sub lblHide_Click(sender As Object, e As EventArgs) Handles lblHide.Click
        GroupBox4.Visible = Not GroupBox4.Visible
    End Sub

    Private Sub lblHide_MouseEnter(sender As Object, e As EventArgs) Handles lblHide.MouseEnter
        lblHide.BackColor = Color.BlueViolet
    End Sub

    Private Sub lblHide_MouseLeave(sender As Object, e As EventArgs) Handles lblHide.MouseLeave
        lblHide.BackColor = Color.LightPink
    End Sub

    Private Sub GroupBox4_VisibleChanged(sender As Object, e As EventArgs) Handles GroupBox4.VisibleChanged
        If Not GroupBox4.Visible Then
            ' Column 3 of tlpMain holds the panel: width 0 collapses it and 325 restores it. The
            ' arrow on lblHide shows which way the next click moves it.
            tlpMain.ColumnStyles(3).Width = 0
            lblHide.Text = "<"
        Else
            tlpMain.ColumnStyles(3).Width = 325
            lblHide.Text = ">"
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a counter resets just that counter; resettxrx_Click resets both.
    ''' </summary>
    Private Sub send_num_DoubleClick(sender As Object, e As EventArgs) Handles send_num.DoubleClick
        send_num.Text = "Tx: 0"
        sendnum = 0
    End Sub

    Private Sub recv_num_DoubleClick(sender As Object, e As EventArgs) Handles recv_num.DoubleClick
        recv_num.Text = "Rx: 0"
        recvnum = 0
    End Sub

    ''' <summary>
    ''' Keeps the clock label current at the timer's interval.
    ''' </summary>
    Private Sub tmrTime_Tick(sender As Object, e As EventArgs) Handles tmrTime.Tick
        tsslDate.Text = VB.Now.ToString("yyyy-MM-dd HH:mm:ss")
    End Sub

    ''' <summary>
    ''' CheckCR_LF ("$" escapes in TextToBytes) and CR_LF (appending CR LF to preset and AT sends)
    ''' disable each other, so the user can have only one of them checked at a time.
    ''' </summary>
    Private Sub CheckCR_LF_CheckedChanged(sender As Object, e As EventArgs) Handles CheckCR_LF.CheckedChanged
        If CheckCR_LF.Checked Then
            CR_LF.Enabled = False
        Else
            CR_LF.Enabled = True

        End If
    End Sub

    Private Sub CR_LF_CheckedChanged(sender As Object, e As EventArgs) Handles CR_LF.CheckedChanged
        If CR_LF.Checked Then
            CheckCR_LF.Enabled = False
        Else
            CheckCR_LF.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label clears the receive box and leaves the Tx/Rx counters untouched.
    ''' </summary>
    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        textrevieve.Text = ""
    End Sub

    Private Sub label10_MouseEnter(sender As Object, e As EventArgs) Handles Label10.MouseEnter
        Label10.ForeColor = Color.Blue
        Label10.Font = New Font("宋体", 11)
    End Sub

    Private Sub Label10_MouseLeave(sender As Object, e As EventArgs) Handles Label10.MouseLeave
        Label10.ForeColor = Color.Black
        Label10.Font = New Font("宋体", 9, FontStyle.Underline)
    End Sub

    Private Sub resettxrx_Click(sender As Object, e As EventArgs) Handles resettxrx.Click
        send_num.Text = "Tx: 0"
        sendnum = 0
        recv_num.Text = "Rx: 0"
        recvnum = 0
    End Sub

    Private Sub resettxrx_MouseEnter(sender As Object, e As EventArgs) Handles resettxrx.MouseEnter
        resettxrx.ForeColor = Color.Blue
        resettxrx.Font = New Font("Times New Roman", 12)
    End Sub

    Private Sub resettxrx_MouseLeave(sender As Object, e As EventArgs) Handles resettxrx.MouseLeave
        resettxrx.ForeColor = Color.Black
        resettxrx.Font = New Font("Times New Roman", 9)
    End Sub

    Private Sub textrevieve_KeyDown(sender As Object, e As KeyEventArgs) Handles textrevieve.KeyDown
    End Sub

    ''' <summary>
    ''' While the port is open, typing in the receive box sends each key straight to the port,
    ''' bypassing TextToBytes and sendnum. Enter (vbCr) goes out as CR LF, 0D 0A.
    ''' </summary>
    Private Sub textrevieve_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textrevieve.KeyPress
        If (COM.IsOpen) Then
            Dim temp() As Byte
            ReDim temp(1)

            If e.KeyChar = vbCr Then 'CRLF  
                temp(0) = &HD
                temp(1) = &HA

                COM.Write(temp, 0, 2)

            Else
                ' The key's bytes in the system ANSI code page (several for a double-byte key).
                temp = System.Text.Encoding.Default.GetBytes(e.KeyChar)
                COM.Write(temp, 0, temp.Length)

            End If

        End If
    End Sub

    ''' <summary>
    ''' When the box's last character is a backspace (code 8), such as one received from the port,
    ''' it is removed together with the character before it and the caret moves to the end. For
    ''' example, "AB" &amp; Chr(8) becomes "A". Setting Text raises TextChanged again, which stops
    ''' once the last character is no longer 8.
    ''' </summary>
    Private Sub textrevieve_TextChanged(sender As Object, e As EventArgs) Handles textrevieve.TextChanged
        If textrevieve.Text.Length > 0 Then
            Dim tempstr As String = textrevieve.Text.Substring(textrevieve.Text.Length - 1, 1)
            Dim tempByte As Integer = Asc(tempstr)
            If tempByte = 8 Then
                ' A lone backspace (length 1) has nothing before it to erase and is left in place.
                If textrevieve.Text.Length - 1 > 0 Then
                    textrevieve.Text = textrevieve.Text.Substring(0, textrevieve.Text.Length - 2)
                    textrevieve.Select(textrevieve.Text.Length, 0)

                End If
            End If
        End If
    End Sub
End Class
