' A settings dialog that talks to a unit on a serial port and pushes a fixed sequence of settings
' to it, each step checked against the exact text echoed back. Load fills the port list.
' StartButton_Click opens the port and handshakes with "n", then reads a record count with "a". It
' can download the records into a file and clear the memory, then sends time, date, two
' thresholds, blink mode, a bidirectional flag, the "h" setting, three colours and two limits,
' showing an OK marker after each success. Timer1 is the shared timeout: Timer1_Tick only disables
' it, and every wait loop polls Timer1.Enabled while calling DoEvents. disconnect resets the port,
' buttons and markers and runs from StopButton_Click and from any change to the port box.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class GR_FC

    ''' <summary>
    ''' Closing this form ends the whole application, not just the form.
    ''' </summary>
    Private Sub GR_FC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        System.Windows.Forms.Application.Exit()
    End Sub

    ''' <summary>
    ''' On Error Resume Next makes every failure in Load silent. With no serial ports at all,
    ''' SelectedIndex = 0 raises and is skipped, leaving the box empty.
    ''' </summary>
    Private Sub GR_FC_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim PortName As String
        Dim tempChar As Char
        On Error Resume Next
        GR_FC_Sprache_laden()
        ' Saved before the port box is filled, because setting ComNrBox.Text or SelectedIndex
        ' below raises its change events. Those run disconnect, which writes GRFCtxtStop1 back
        ' into StopButton.Text.
        GRFCtxtStop1 = StopButton.Text

        ' Timer2_Tick refreshes these two labels the same way, so they are only set once here to
        ' avoid blank labels until the first tick.
        Uhrzeit.Text = FormatDateTime(Now, DateFormat.LongTime)
        Datum.Text = FormatDateTime(Now, DateFormat.ShortDate)

        ' Each entry is rebuilt as "COM" plus the digits found after the first three characters.
        ' "COM12" stays "COM12", and a name with trailing non-digit characters such as "COM3x"
        ' becomes "COM3".
        For Each sp1 As String In My.Computer.Ports.SerialPortNames
            Dim temparray As Char() = sp1.Substring(3).ToCharArray()
            PortName = "COM"

            For Each tempChar In temparray
                If Char.IsDigit(tempChar) Then PortName = PortName + tempChar.ToString
            Next
            ' Entries go in the order the system reports them, with no sorting and no duplicate
            ' check.
            ComNrBox.Items.Add(PortName)
        Next
        ' COMPort is a value held outside this form. When set, it preselects that port, even if it
        ' is not in the list, since only Text is assigned.
        If COMPort <> "" Then
            SerialPort1.PortName = COMPort
            ComNrBox.Text = COMPort
        Else
            ' Without a stored port the first listed one is chosen, which also fires
            ' SelectedIndexChanged and thereby disconnect.
            ComNrBox.SelectedIndex = 0
        End If
        ' The extra checkbox only appears for Version 4.8 or higher. StartButton_Click applies the
        ' same test before it sends blink code "76", and uses the checkbox's visibility to decide
        ' on blsl2ok.
        If Version >= 4.8 Then
            Blinken_SL2_CheckBox.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' The three SH* checkboxes behave like radio buttons. Checking one clears the other two, whose
    ''' own handlers then do nothing because their sender is unchecked. Unchecking the checked one
    ''' leaves none selected, and then no "h" command is sent at all.
    ''' </summary>
    Private Sub SH100_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SH100.CheckedChanged
        ' eventSender is typed Object, so .Checked is resolved at run time, which Option Strict
        ' Off allows.
        If eventSender.Checked Then
            SHauto.Checked = False
            SH100.Checked = True
            SH75.Checked = False


        End If
    End Sub
    ''' <summary>
    ''' Same mutual exclusion as SH100_CheckedChanged, with SH75 as the one left checked.
    ''' </summary>
    Private Sub SH75_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SH75.CheckedChanged
        If eventSender.Checked Then
            SHauto.Checked = False
            SH100.Checked = False
            SH75.Checked = True

        End If
    End Sub
    ''' <summary>
    ''' Same mutual exclusion, with SHauto as the one left checked.
    ''' </summary>
    Private Sub SHauto_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SHauto.CheckedChanged
        If eventSender.Checked Then
            SHauto.Checked = True
            SH100.Checked = False
            SH75.Checked = False

        End If
    End Sub
    ''' <summary>
    ''' Runs the whole configuration sequence in one call, pumping messages with DoEvents while it
    ''' waits. Every failed step shows its own warning and jumps to error_this. Each request/echo
    ''' pair must keep its byte count, because each wait loop waits for an exact reply length and
    ''' then compares the full string.
    ''' </summary>
    Private Sub StartButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StartButton.Click
        Dim intTest As Short
        Dim Buffer() As Byte
        Dim bufferzeros() As Byte
        Dim bufferD(10) As Byte
        Dim FN As Short
        Dim bufferLenght As Integer

        Dim TWDatum As String
        Dim TW As String
        Dim WW As String
        Dim strBuff As String

        Dim intFNr As Integer

        Dim MemFin As Boolean

        ' Any conversion error in the range check below jumps into that If block at
        ' Schwellen_error.
        On Error GoTo Schwellen_error
        ' Both speed thresholds must lie between 0 and 200 km/h, and both limits between 0 and 999.
        ' Non-numeric text makes CDec raise an error, which lands on Schwellen_error inside this
        ' block and shows the same warning.
        If CDec(SU.Text) < 0 Or CDec(SU.Text) > 200 Or CDec(SO.Text) < 0 Or CDec(SO.Text) > 200 Or CDec(SL1.Text) < 0 Or CDec(SL1.Text) > 999 Or CDec(SL2.Text) < 0 Or CDec(SL2.Text) > 999 Then
' This label is reached both when a value is out of range and when CDec fails on non-numeric text.
Schwellen_error:
            System.Windows.Forms.MessageBox.Show(GRFCtxtSchwellen1, GRFCtxtSchwellen2, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            ' Nothing has been opened yet at this point, so the jump only resets the cursor and
            ' changes the Stop button text.
            GoTo error_this
        End If
        ' From here until the port is open, any failure, such as a missing port or a port in use,
        ' shows the interface warning instead.
        On Error GoTo start_comm_error
        Me.Cursor = Cursors.WaitCursor

        ' MemFin becomes True only when the download sees ten consecutive bytes of value 26. It
        ' must start False for every run.
        MemFin = False

        ' PortName can only be changed while the port is closed, so it is taken from the combo box
        ' only in that case.
        If SerialPort1.IsOpen = False Then
            SerialPort1.PortName = ComNrBox.Text
            SerialPort1.Open()
        End If

        ' Jumps over the port-error block, which is only entered through the On Error target.
        GoTo start_comm_OK
' Reached only through the error handler set just before opening the port.
start_comm_error:
        System.Windows.Forms.MessageBox.Show(GRFCtxtSchnittstelle1, GRFCtxtSchnittstelle2, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        GoTo error_this
start_comm_OK:
        ' From here on, any runtime error beeps and continues with the next statement. A failed
        ' Write therefore usually shows up as a timeout in the wait that follows it.
        On Error GoTo SerialPort_error

        ' StopButton stays enabled during the sequence. Clicking it is handled inside one of the
        ' DoEvents calls, and stopping Timer1 there makes the current wait end like a timeout.
        StartButton.Enabled = False
        StopButton.Enabled = True
        ' Clears stale input and then pauses one second, so old bytes cannot be mistaken for the
        ' reply length the next loop counts.
        SerialPort1.DiscardInBuffer()
        System.Threading.Thread.Sleep(1000)
        intTest = 0

        ' Disable-then-enable restarts the countdown with the new interval. Timer1_Tick switches
        ' it off, which is the timeout signal the loops test.
        Timer1.Enabled = False
        Timer1.Interval = 2500
        Timer1.Enabled = True
        ' Handshake: sends "n" and waits up to 2.5 s for six bytes. It makes at most two attempts,
        ' counted in intTest.
        Do
            SerialPort1.Write("n")
            ' DoEvents lets Timer1's Tick and button clicks run while waiting. Without it,
            ' Timer1_Tick could not run and this loop would only end on data.
            Do While SerialPort1.BytesToRead < 6 And Timer1.Enabled = True
                System.Windows.Forms.Application.DoEvents()
            Loop
            ' After a timeout this restarts Timer1 for a fresh 2.5 s on the second try. If the
            ' timer is still running, the assignment changes nothing.
            Timer1.Enabled = True
            intTest += 1
        Loop Until SerialPort1.BytesToRead >= 6 Or intTest = 2
        ' When the second try also got no reply only the warning is shown. The Else branch holding
        ' all further steps is skipped, and the code falls through to error_this.
        If intTest = 2 And SerialPort1.BytesToRead < 6 Then
            System.Windows.Forms.MessageBox.Show(GRFCtxtVerbindungsaufbau2, GRFCtxtVerbindungsaufbau1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        Else

            ' The reply must be exactly "N OK" plus CR LF, which is 4 + 2 = 6 bytes. More bytes
            ' count as a wrong answer.
            If SerialPort1.BytesToRead = 6 Then
                strBuff = SerialPort1.ReadExisting()
                If strBuff <> "N OK" & vbCrLf & "" Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtVerbindungsaufbau3, GRFCtxtVerbindungsaufbau1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                End If
            Else
                System.Windows.Forms.MessageBox.Show(GRFCtxtVerbindungsaufbau4, GRFCtxtVerbindungsaufbau1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                GoTo error_this
            End If

            ' Anzahl der Datensätze abfragen
            SerialPort1.Write("a")
            ' Record-count request "a", with a 3 s limit for an 11-byte reply.
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                System.Windows.Forms.Application.DoEvents()
            Loop
            ' A timeout here only shows the warning. All later steps sit in the Else branch, so
            ' none of them run and control falls through to error_this.
            If Timer1.Enabled = False Then
                System.Windows.Forms.MessageBox.Show(GRFCtxtAnzDS2, GRFCtxtAnzDS1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Else
                ' Expected form is "HEX", six hex digits and CR LF, which is 3 + 6 + 2 = 11 bytes.
                If SerialPort1.BytesToRead = 11 Then
                    strBuff = SerialPort1.ReadExisting()
                    If Mid(strBuff, 1, 3) <> "HEX" Then
                        System.Windows.Forms.MessageBox.Show(GRFCtxtAnzDS3, GRFCtxtAnzDS1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                Else
                    System.Windows.Forms.MessageBox.Show(GRFCtxtAnzDS4, GRFCtxtAnzDS1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                End If

                ' The six digits after "HEX" become a VB hex literal. For example, "HEX0001F4"
                ' gives "&H0001F4", which CInt turns into 500.
                strBuff = "&H" & Mid(strBuff, 4, 6)
                ' If the digits are not valid hex, CInt raises, SerialPort_error beeps, and the
                ' label keeps its previous text.
                AnzdDatensätze.Text = CInt(strBuff)
                AnzdDatensätze.Visible = True

                ' The download runs unless the skip box is checked. All later steps run either
                ' way.
                If DUE_überspringen.Checked = False Then
                ' The save dialog is shown again from here whenever the user answers No to
                ' replacing an existing file.
                Anfang_DUE:
                    CommonDialog1.FileName = GRFCtxtneu
                    CommonDialog1.Filter = GRFCtxtDateien
                    ' Cancelling the save dialog aborts the whole sequence, not just the download.
                    If CommonDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        If System.IO.File.Exists(CommonDialog1.FileName) Then
                            Dim Taste As System.Windows.Forms.DialogResult
                            Taste = System.Windows.Forms.MessageBox.Show(GRFCtxtersetzen1 & CommonDialog1.FileName & GRFCtxtersetzen2, "Garlavo GRS", Windows.Forms.MessageBoxButtons.YesNoCancel, Windows.Forms.MessageBoxIcon.Exclamation)
                            ' Yes goes on with the chosen file, No asks for another name, and
                            ' Cancel aborts the sequence.
                            Select Case Taste
                                Case Windows.Forms.DialogResult.Yes
                                Case Windows.Forms.DialogResult.No
                                    GoTo Anfang_DUE
                                Case Windows.Forms.DialogResult.Cancel
                                    GoTo error_this
                            End Select
                        End If
                    Else
                        GoTo error_this
                    End If

                    ' Records are first collected in a temporary file and only copied to the
                    ' chosen name once the transfer is over.
                    DUEProgressBar.Visible = True
                    Dim TransferFile As String
                    ' The fixed temp name means each run reuses the same file.
                    TransferFile = System.IO.Path.GetTempPath & "SRABT.tmp"
                    ' Binary FileOpen does not truncate an existing file, so an old longer file
                    ' would leave stale bytes after the new data. Deleting it first prevents that.
                    If System.IO.File.Exists(TransferFile) Then _
                        My.Computer.FileSystem.DeleteFile(TransferFile)
                    ' FN is the legacy VB file handle used by FilePut, LOF and FileClose below.
                    FN = FreeFile()
                    FileOpen(FN, TransferFile, OpenMode.Binary)

                    ' Datensätze abholen
                    ReDim bufferzeros(1)
                    ' Only the first element, the byte value 21, is sent. It is the request that
                    ' starts the record transfer.
                    bufferzeros(0) = 21
                    SerialPort1.Write(bufferzeros, 0, 1)

                    ' Allows up to 5 s for the first byte of the transfer.
                    Timer1.Enabled = False
                    Timer1.Interval = 5000
                    Timer1.Enabled = True
                    Do While Timer1.Enabled = True And SerialPort1.BytesToRead < 1
                        System.Windows.Forms.Application.DoEvents()
                    Loop
                    ' No byte at all means the file is only closed. Timer1 is already off, so the
                    ' check after this block reports the failed transfer.
                    If SerialPort1.BytesToRead > 0 Then

                        ' From here on, each received chunk restarts a 3 s silence limit. The loop
                        ' ends either on the end marker (MemFin) or after 3 s without data.
                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                        ' The outer loop only pumps messages and updates the progress bar. The
                        ' inner loop drains everything currently buffered.
                        Do While MemFin = False And Timer1.Enabled = True
                            ' Each pass reads what has arrived, writes it to the file, and updates
                            ' bufferD.
                            Do While SerialPort1.BytesToRead <> 0
                                bufferLenght = SerialPort1.BytesToRead
                                ' The buffer is sized to exactly the bytes waiting, and this is
                                ' never zero here because the inner loop only runs while
                                ' BytesToRead is not zero.
                                ReDim Buffer(bufferLenght - 1)

                                ' intTest now holds the number of bytes actually read.
                                intTest = SerialPort1.Read(Buffer, 0, bufferLenght)
                                ' Every received byte goes to the file, including the end marker
                                ' bytes.
                                FilePut(FN, Buffer)
                                ' bufferD(1..10) holds the last ten bytes received across all
                                ' reads; element 0 is unused. For a chunk shorter than ten bytes,
                                ' the window shifts left by its length and the chunk fills the
                                ' end. With 3 bytes, bufferD(1..7) takes the old bufferD(4..10)
                                ' and bufferD(8..10) takes Buffer(0..2).
                                If intTest < 10 Then
                                    For intFNr = intTest + 1 To 10
                                        bufferD(intFNr - intTest) = bufferD(intFNr)
                                    Next
                                    For intFNr = 1 To intTest
                                        bufferD(10 - intTest + intFNr) = Buffer(intFNr - 1)
                                    Next
                                Else
                                    ' With ten or more bytes, the window is just the chunk's last
                                    ' ten bytes: bufferD(10) gets Buffer(n-1) and bufferD(1) gets
                                    ' Buffer(n-10).
                                    For intFNr = 1 To 10
                                        bufferD(11 - intFNr) = Buffer(intTest - intFNr)
                                    Next
                                End If

                                ' Ten bytes of value 26 in a row mark the end of the data. Because
                                ' bufferD spans reads, the marker is found even when it arrives
                                ' split over several chunks.
                                If bufferD(1) = 26 And bufferD(2) = 26 And bufferD(3) = 26 And bufferD(4) = 26 And bufferD(5) = 26 And bufferD(6) = 26 And bufferD(7) = 26 And bufferD(8) = 26 And bufferD(9) = 26 And bufferD(10) = 26 Then MemFin = True
                                ' Restarts the 3 s silence limit after every chunk.
                                Timer1.Enabled = False
                                Timer1.Interval = 3000
                                Timer1.Enabled = True
                            Loop

                            ' DoEvents here lets Timer1's Tick end the loop when no more data
                            ' comes.
                            System.Windows.Forms.Application.DoEvents()
                            ' Progress is file length / 5 / (record count + 2) × 99.5. For
                            ' example, 500 records and 1255 bytes give 1255 / 5 / 502 × 99.5 =
                            ' 49.75, shown as 50. At 5 × (count + 2) bytes, CInt(99.5) rounds to
                            ' even and gives 100. A value above the bar's Maximum raises an error,
                            ' which only beeps.
                            DUEProgressBar.Value = CInt(LOF(FN) / 5 / (CDbl(AnzdDatensätze.Text) + 2) * 99.5)
                        Loop

                        ' The file must be closed before it is copied.
                        FileClose(FN)
                        ' FileCopy errors are caught inline, so the message can show the error
                        ' together with the temp path.
                        On Error Resume Next
                        FileCopy(TransferFile, CommonDialog1.FileName)
                        ' On a copy failure the temp file is left in place, because Kill is
                        ' skipped by the jump.
                        If Err.Number <> 0 Then
                            System.Windows.Forms.MessageBox.Show(Err.Description & vbCrLf & TransferFile, "Garlavo SRA", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                            GoTo error_this
                        End If
                        ' Restores the beep-and-continue handler for the remaining steps.
                        On Error GoTo SerialPort_error
                        ' The temp file is removed only after a successful copy.
                        Kill(TransferFile)
                    Else
                        ' Only the handle is closed here; the empty temp file stays.
                        FileClose(FN)
                    End If

                    ' After the download, Timer1 is still running only if the loop ended on the
                    ' end marker. Ending on 3 s of silence is reported as an error, even though
                    ' the file has already been copied.
                    If Timer1.Enabled = False Then
                        System.Windows.Forms.MessageBox.Show(GRFCtxtDUE1, "Garlavo SRA", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                        GoTo error_this
                    End If

                End If

                ' The memory-clear command is "l" sent twice, 100 ms apart. The expected reply is
                ' "L?" CR LF "OK" CR LF, 2 + 2 + 2 + 2 = 8 bytes.
                If Speicher_löschen.Checked = True Then
                    SerialPort1.Write("l")
                    System.Threading.Thread.Sleep(100)
                    SerialPort1.Write("l")

                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    ' Unlike the count step, a timeout here aborts straight to error_this.
                    Do While SerialPort1.BytesToRead < 8 And Timer1.Enabled = True
                        System.Windows.Forms.Application.DoEvents()
                    Loop
                    If Timer1.Enabled = False Then
                        System.Windows.Forms.MessageBox.Show(GRFCtxtLL2, GRFCtxtLL1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    Else
                        If SerialPort1.BytesToRead = 8 Then
                            strBuff = SerialPort1.ReadExisting()
                            If strBuff <> "L?" & vbCrLf & "OK" & vbCrLf & "" Then
                                System.Windows.Forms.MessageBox.Show(GRFCtxtLL3, GRFCtxtLL1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                                GoTo error_this
                            End If
                        Else
                            System.Windows.Forms.MessageBox.Show(GRFCtxtLL4, GRFCtxtLL1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                        ' memoryok is shown only after the full 8-byte reply matched.
                        memoryok.Visible = True
                    End If
                End If

                ' Zeit übertragen

                TWDatum = Now.ToString("HH:mm")
                ' The time is "HH:mm" and the date "dd.MM.yy". Both are taken from Now, one call
                ' apart. In the time format ":" is the culture's time separator, so the Mid
                ' positions 1 and 4 below assume a one-character separator.
                WW = Now.ToString("dd.MM.yy")
                ' Time is set with "s", "t", the hour digits, then the minute digits, sent 100 ms
                ' apart.
                SerialPort1.Write("s")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("t")
                System.Threading.Thread.Sleep(100)
                ' For 14:05 this sends "14" and then "05".
                SerialPort1.Write(Mid(TWDatum, 1, 2))
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(Mid(TWDatum, 4, 2))

                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                ' The reply echoes the time twice. For 14:05 that is "ST14:05" CR LF "14:05" CR
                ' LF, which is 2 + 5 + 2 + 5 + 2 = 16 bytes.
                Do While SerialPort1.BytesToRead < 16 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtZeit2, GRFCtxtZeit1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else

                    If SerialPort1.BytesToRead = 16 Then
                        strBuff = SerialPort1.ReadExisting()
                        ' The comparison uses the same TWDatum that was sent, so the echo must
                        ' match the time string exactly.
                        If strBuff <> "ST" & TWDatum & vbCrLf & TWDatum & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtZeit3, GRFCtxtZeit1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtZeit4, GRFCtxtZeit1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If

                    Timeok.Visible = True
                End If

                ' Datum übertragen

                SerialPort1.Write("s")
                ' Date is set with "s", "d", then day, month and two-digit year, two characters
                ' each.
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("d")
                System.Threading.Thread.Sleep(100)
                ' Positions 1, 4 and 7 of "dd.MM.yy" skip the literal dots.
                SerialPort1.Write(Mid(WW, 1, 2))
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(Mid(WW, 4, 2))
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(Mid(WW, 7, 2))

                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                ' The reply is "SD", the eight-character date, CR LF, the date again and CR LF,
                ' which is 2 + 8 + 2 + 8 + 2 = 22 bytes.
                Do While SerialPort1.BytesToRead < 22 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtDatum2, GRFCtxtDatum1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else

                    If SerialPort1.BytesToRead = 22 Then
                        strBuff = SerialPort1.ReadExisting()
                        ' Mid(WW, 1, 8) is the whole eight-character date string.
                        If strBuff <> "SD" & Mid(WW, 1, 8) & vbCrLf & Mid(WW, 1, 8) & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtDatum3, GRFCtxtDatum1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtDatum4, GRFCtxtDatum1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                    dateok.Visible = True
                End If

                ' Schwelle unten übertragen
                TW = Int(CDec(SU.Text) / 100)
                ' Each value is sent as three digits: hundreds, tens, and the last character of
                ' the text as units. For "85" that gives TW "0", TWDatum "8" and WW "5", so the
                ' unit receives "s", "u0", "85".
                TWDatum = VB.Int((CDec(SU.Text) - (TW * 100)) / 10)
                ' The units digit comes from the text, not the number, so the text must end in
                ' that digit. "7" gives 0, 0, "7", which is "007".
                WW = VB.Right(SU.Text, 1)
                SerialPort1.Write("s")
                System.Threading.Thread.Sleep(100)
                ' TW is a String holding the result of Int, converted implicitly under Option
                ' Strict Off.
                SerialPort1.Write("u" & TW)
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(TWDatum & WW)

                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                ' For "85" the reply is "SU085" CR LF "OK" CR LF, which is 2 + 3 + 2 + 2 + 2 = 11
                ' bytes.
                Do While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtSU2, GRFCtxtSU1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 11 Then
                        strBuff = SerialPort1.ReadExisting()
                        ' The echo is checked against the same three digits that were sent.
                        If strBuff <> "SU" & TW & TWDatum & WW & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtSU3, GRFCtxtSU1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtSU4, GRFCtxtSU1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                    suok.Visible = True

                End If

                ' Schwelle oben übertragen
                TW = Int(CDec(SO.Text) / 100)
                ' Same three-digit split as the lower threshold, sent with the letter "o".
                TWDatum = VB.Int((CDec(SO.Text) - (TW * 100)) / 10)
                WW = VB.Right(SO.Text, 1)
                SerialPort1.Write("s")
                System.Threading.Thread.Sleep(100)
                ' Upper threshold uses "s", "o" plus hundreds digit, then tens and units, with the
                ' same 11-byte echo as the "u" command.
                SerialPort1.Write("o" & TW)
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(TWDatum & WW)

                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                Do While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtSO2, GRFCtxtSO1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 11 Then
                        strBuff = SerialPort1.ReadExisting()
                        ' The echo must be "SO", the three digits, CR LF, "OK" and CR LF.
                        If strBuff <> "SO" & TW & TWDatum & WW & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtSO3, GRFCtxtSO1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtSO4, GRFCtxtSO1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                    sook.Visible = True

                End If


                ' Blink code is "76" when blinking is on and the extra box applies (Version 4.8 or
                ' higher and checked), "12" when blinking is on otherwise, and "00" when blinking
                ' is off.
                If blinkend.Checked = True Then ' blinkend
                    ' The Version test repeats the one in Load, because the checkbox can hold a
                    ' checked state while hidden.
                    If Version >= 4.8 And Blinken_SL2_CheckBox.Checked = True Then ' blinkend
                        SerialPort1.Write("s")
                        System.Threading.Thread.Sleep(100)
                        SerialPort1.Write("b")
                        System.Threading.Thread.Sleep(100)
                        SerialPort1.Write("76")
                    Else
                        SerialPort1.Write("s")
                        System.Threading.Thread.Sleep(100)
                        SerialPort1.Write("b")
                        System.Threading.Thread.Sleep(100)
                        ' "12" is sent when blinking is on but the extra option is off or not
                        ' available.
                        SerialPort1.Write("12")
                    End If
                Else
                    SerialPort1.Write("s")
                    System.Threading.Thread.Sleep(100)
                    SerialPort1.Write("b")
                    System.Threading.Thread.Sleep(100)
                    ' "00" is sent when blinking is off.
                    SerialPort1.Write("00")
                End If

                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                ' Any reply is "SB", two digits, CR LF, "OK" and CR LF, which is 4 + 2 + 2 + 2 =
                ' 10 bytes.
                Do While SerialPort1.BytesToRead < 10 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtSB2, GRFCtxtSB1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 10 Then
                        strBuff = SerialPort1.ReadExisting()
                        ' Any of the three valid echoes is accepted, whatever code was actually
                        ' sent.
                        If strBuff <> "SB12" & vbCrLf & "OK" & vbCrLf & "" And strBuff <> "SB76" & vbCrLf & "OK" & vbCrLf & "" And strBuff <> "SB00" & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtSB3, GRFCtxtSB1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtSB4, GRFCtxtSB1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                    sbok.Visible = True
                    ' blsl2ok follows the checkbox's visibility, which depends on Version at Load
                    ' time, not on whether the box is checked.
                    If Blinken_SL2_CheckBox.Visible = True Then
                        blsl2ok.Visible = True
                    End If

                End If

                ' Bidirektional
                If Bidirekt_CheckBox.Checked = True Then  ' bidirektionale Übertragung
                    ' "n1" or "n0" after "s". The reply is "SN1" or "SN0" plus CR LF "OK" CR LF,
                    ' which is 3 + 2 + 2 + 2 = 9 bytes.
                    SerialPort1.Write("s")
                    System.Threading.Thread.Sleep(100)
                    SerialPort1.Write("n1")
                Else
                    SerialPort1.Write("s")
                    System.Threading.Thread.Sleep(100)
                    SerialPort1.Write("n0")
                End If
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                ' Same 3 s limit and exact 9-byte length check as every other settings step.
                Do While SerialPort1.BytesToRead < 9 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtSN2, GRFCtxtSN1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 9 Then
                        strBuff = SerialPort1.ReadExisting()
                        ' Either echo is accepted, independent of the checkbox state.
                        If strBuff <> "SN1" & vbCrLf & "OK" & vbCrLf & "" And strBuff <> "SN0" & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtSN3, GRFCtxtSN1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtSN4, GRFCtxtSN1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                    SNok.Visible = True
                End If

                ' Schartzübertragung
                If SHauto.Checked = True Then
                    ' Auto maps to "h0", the SH100 box to "h4" and the SH75 box to "h3".
                    SerialPort1.Write("s")
                    System.Threading.Thread.Sleep(100)
                    SerialPort1.Write("h0")
                ElseIf SH100.Checked = True Then
                    SerialPort1.Write("s")
                    System.Threading.Thread.Sleep(100)
                    SerialPort1.Write("h4")
                ElseIf SH75.Checked = True Then
                    SerialPort1.Write("s")
                    System.Threading.Thread.Sleep(100)
                    SerialPort1.Write("h3")
                End If

                ' If none of the three boxes is checked, nothing was sent. This wait then times
                ' out and shows the GRFCtxtSH2 warning.
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                Do While SerialPort1.BytesToRead < 9 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtSH2, GRFCtxtSH1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 9 Then
                        strBuff = SerialPort1.ReadExisting()
                        ' The reply is 9 bytes, such as "SH4" CR LF "OK" CR LF. Any of the three
                        ' values is accepted.
                        If strBuff <> "SH0" & vbCrLf & "OK" & vbCrLf & "" And strBuff <> "SH3" & vbCrLf & "OK" & vbCrLf & "" And strBuff <> "SH4" & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtSH3, GRFCtxtSH1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtSH4, GRFCtxtSH1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If

                    SHok.Visible = True
                End If

                '########################################################################################
                'Farbübertragung
                '########################################################################################

                ' C0R übertragen
                TW = VB.Int(PicBoxC1.BackColor.R / 100)
                ' Each colour channel (0 to 255) is sent as three decimal digits. For R = 173, TW
                ' = 1, TWDatum = Int(73 / 10) = 7 and WW = 173 - 100 - 70 = 3.
                TWDatum = VB.Int((PicBoxC1.BackColor.R - (TW * 100)) / 10)
                ' WW is the units digit. For 200 all three steps give 2, 0, 0.
                WW = VB.Int((PicBoxC1.BackColor.R - (TW * 100) - (TWDatum * 10)))
                ' A colour channel is set with "c", the slot digit, the channel letter plus
                ' hundreds digit, then tens and units. PicBoxC1 is slot 0, PicBoxC2 slot 1 and
                ' PicBoxC3 slot 2.
                SerialPort1.Write("c")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("0")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("r" & TW)
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(TWDatum & WW)

                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                ' For R = 200 the reply is "C0R200" CR LF "OK" CR LF, which is 3 + 3 + 2 + 2 + 2 =
                ' 12 bytes.
                Do While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtFarben2, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 12 Then
                        strBuff = SerialPort1.ReadExisting()
                        ' The echo must repeat slot, channel and the same three digits.
                        If strBuff <> "C0R" & TW & TWDatum & WW & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtFarben3, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtFarben4, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                End If

                ' C0G übertragen
                TW = VB.Int(PicBoxC1.BackColor.G / 100)
                ' Green channel of slot 0, with the same digit split and 12-byte echo as red.
                TWDatum = VB.Int((PicBoxC1.BackColor.G - (TW * 100)) / 10)
                WW = VB.Int((PicBoxC1.BackColor.G - (TW * 100) - (TWDatum * 10)))
                SerialPort1.Write("c")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("0")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("g" & TW)
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(TWDatum & WW)

                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                Do While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtFarben2, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 12 Then
                        strBuff = SerialPort1.ReadExisting()
                        If strBuff <> "C0G" & TW & TWDatum & WW & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtFarben3, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtFarben4, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                End If

                ' C0B übertragen
                TW = VB.Int(PicBoxC1.BackColor.B / 100)
                TWDatum = VB.Int((PicBoxC1.BackColor.B - (TW * 100)) / 10)
                WW = VB.Int((PicBoxC1.BackColor.B - (TW * 100) - (TWDatum * 10)))
                SerialPort1.Write("c")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("0")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("b" & TW)
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(TWDatum & WW)

                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                Do While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtFarben2, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 12 Then
                        strBuff = SerialPort1.ReadExisting()
                        If strBuff <> "C0B" & TW & TWDatum & WW & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtFarben3, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtFarben4, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                End If
                ' C1OK appears only after all three channels of PicBoxC1 were echoed correctly.
                ' Any failure jumps to error_this first.
                C1OK.Visible = True

                ' Schwelle 1 übertragen
                TW = Int(CDec(SL1.Text) / 100)
                ' Limit 1 (0 to 999) uses the same hundreds/tens/last-character split as the
                ' thresholds.
                TWDatum = VB.Int((CDec(SL1.Text) - (TW * 100)) / 10)
                WW = VB.Right(SL1.Text, 1)
                SerialPort1.Write("s")
                System.Threading.Thread.Sleep(100)
                ' Limit 1 is sent as "s", "l1", the hundreds digit alone, then tens and units.
                SerialPort1.Write("l1")
                System.Threading.Thread.Sleep(100)
                ' TW holds one digit because the range check caps the value at 999.
                SerialPort1.Write(TW)
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(TWDatum & WW)

                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                Do While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtSL2, GRFCtxtSL1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 12 Then
                        strBuff = SerialPort1.ReadExisting()
                        ' The reply is "SL1" plus three digits, CR LF, "OK" and CR LF, which is 12
                        ' bytes.
                        If strBuff <> "SL1" & TW & TWDatum & WW & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtSL3, GRFCtxtSL1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtSL4, GRFCtxtSL1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                    SL1OK.Visible = True
                End If

                ' C1R übertragen
                TW = VB.Int(PicBoxC2.BackColor.R / 100)
                ' Slot 1 colours come from PicBoxC2, sent with slot digit "1".
                TWDatum = VB.Int((PicBoxC2.BackColor.R - (TW * 100)) / 10)
                WW = VB.Int((PicBoxC2.BackColor.R - (TW * 100) - (TWDatum * 10)))
                SerialPort1.Write("c")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("1")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("r" & TW)
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(TWDatum & WW)

                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                Do While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtFarben2, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 12 Then
                        strBuff = SerialPort1.ReadExisting()
                        If strBuff <> "C1R" & TW & TWDatum & WW & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtFarben3, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtFarben4, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                End If

                ' C1G übertragen
                TW = VB.Int(PicBoxC2.BackColor.G / 100)
                TWDatum = VB.Int((PicBoxC2.BackColor.G - (TW * 100)) / 10)
                WW = VB.Int((PicBoxC2.BackColor.G - (TW * 100) - (TWDatum * 10)))
                SerialPort1.Write("c")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("1")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("g" & TW)
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(TWDatum & WW)
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                Do While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtFarben2, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 12 Then
                        strBuff = SerialPort1.ReadExisting()
                        If strBuff <> "C1G" & TW & TWDatum & WW & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtFarben3, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtFarben4, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                End If

                ' C1B übertragen
                TW = VB.Int(PicBoxC2.BackColor.B / 100)
                TWDatum = VB.Int((PicBoxC2.BackColor.B - (TW * 100)) / 10)
                WW = VB.Int((PicBoxC2.BackColor.B - (TW * 100) - (TWDatum * 10)))
                SerialPort1.Write("c")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("1")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("b" & TW)
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(TWDatum & WW)
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                Do While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtFarben2, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 12 Then
                        strBuff = SerialPort1.ReadExisting()
                        If strBuff <> "C1B" & TW & TWDatum & WW & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtFarben3, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtFarben4, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                End If
                ' C2OK is shown once all three PicBoxC2 channels are confirmed.
                C2OK.Visible = True

                ' Schwelle 2 übertragen
                TW = Int(CDec(SL2.Text) / 100)
                ' Limit 2 uses the same split as limit 1.
                TWDatum = VB.Int((CDec(SL2.Text) - (TW * 100)) / 10)
                WW = VB.Right(SL2.Text, 1)
                SerialPort1.Write("s")
                System.Threading.Thread.Sleep(100)
                ' Limit 2 is split as "l", then "2" plus the hundreds digit. The combined
                ' characters match limit 1's "l1" layout, and the echo is again 12 bytes.
                SerialPort1.Write("l")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("2" & TW)
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(TWDatum & WW)
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                Do While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtSL2, GRFCtxtSL1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else

                    If SerialPort1.BytesToRead = 12 Then
                        strBuff = SerialPort1.ReadExisting()
                        ' The echo must be "SL2", the three digits, CR LF, "OK" and CR LF.
                        If strBuff <> "SL2" & TW & TWDatum & WW & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtSL3, GRFCtxtSL1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtSL4, GRFCtxtSL1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                    SL2OK.Visible = True
                End If

                ' C2R übertragen
                TW = VB.Int(PicBoxC3.BackColor.R / 100)
                ' Slot 2 colours come from PicBoxC3, sent with slot digit "2".
                TWDatum = VB.Int((PicBoxC3.BackColor.R - (TW * 100)) / 10)
                WW = VB.Int((PicBoxC3.BackColor.R - (TW * 100) - (TWDatum * 10)))
                SerialPort1.Write("c")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("2")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("r" & TW)
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(TWDatum & WW)
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                Do While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtFarben2, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 12 Then
                        strBuff = SerialPort1.ReadExisting()
                        If strBuff <> "C2R" & TW & TWDatum & WW & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtFarben3, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtFarben4, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                End If

                ' C2G übertragen
                TW = VB.Int(PicBoxC3.BackColor.G / 100)
                TWDatum = VB.Int((PicBoxC3.BackColor.G - (TW * 100)) / 10)
                WW = VB.Int((PicBoxC3.BackColor.G - (TW * 100) - (TWDatum * 10)))
                SerialPort1.Write("c")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("2")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("g" & TW)
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(TWDatum & WW)
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                Do While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtFarben2, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 12 Then
                        strBuff = SerialPort1.ReadExisting()
                        If strBuff <> "C2G" & TW & TWDatum & WW & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtFarben3, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtFarben4, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                End If

                ' C2B übertragen
                TW = VB.Int(PicBoxC3.BackColor.B / 100)
                TWDatum = VB.Int((PicBoxC3.BackColor.B - (TW * 100)) / 10)
                WW = VB.Int((PicBoxC3.BackColor.B - (TW * 100) - (TWDatum * 10)))
                SerialPort1.Write("c")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("2")
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write("b" & TW)
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(TWDatum & WW)
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True

                Do While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents()
                Loop

                If Timer1.Enabled = False Then
                    System.Windows.Forms.MessageBox.Show(GRFCtxtFarben2, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    GoTo error_this
                Else
                    If SerialPort1.BytesToRead = 12 Then
                        strBuff = SerialPort1.ReadExisting()
                        If strBuff <> "C2B" & TW & TWDatum & WW & vbCrLf & "OK" & vbCrLf & "" Then
                            System.Windows.Forms.MessageBox.Show(GRFCtxtFarben3, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            GoTo error_this
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(GRFCtxtFarben4, GRFCtxtFarben1, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                        GoTo error_this
                    End If
                    ' C3OK is the last marker, shown only when the whole sequence succeeded.
                    C3OK.Visible = True
                End If
                ' Stops the timeout timer after the final step.
                Timer1.Enabled = False

            End If
        End If

        '#####################################################################################
        '#####################################################################################

error_this:

        ' Cleanup runs for success and every failure. Resume Next keeps a failure here from
        ' re-entering a handler.
        On Error Resume Next
        Me.Cursor = Cursors.Default


        ' The port is closed after each run, so the next Start opens it again with the current box
        ' text.
        If SerialPort1.IsOpen Then SerialPort1.Close()
        ' StartButton stays disabled and StopButton enabled after a run. Only StopButton_Click or
        ' a port change, through disconnect, re-enables Start and restores this text.
        StopButton.Text = GRFCtxtschliessen

        ' Keeps normal flow from falling into the error handler below.
        Exit Sub
' Target for runtime errors once the port is open.
SerialPort_error:
        Beep()
        ' Continues with the statement after the one that failed, so the sequence goes on. The
        ' next reply check usually catches the problem.
        Resume Next

    End Sub
    ''' <summary>
    ''' Can run during StartButton_Click through DoEvents. Disabling Timer1 makes the current wait
    ''' behave as a timeout.
    ''' </summary>
    Public Sub StopButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StopButton.Click
        On Error Resume Next
        Timer1.Enabled = False
        ' disconnect closes the port and resets buttons and markers.
        disconnect()
    End Sub
    ''' <summary>
    ''' Timer1 works as a one-shot timeout: its first tick switches it off, and the wait loops see
    ''' that as the time limit being reached.
    ''' </summary>
    Public Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Refreshes the clock labels on every Timer2 tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
        Uhrzeit.Text = FormatDateTime(Now, DateFormat.LongTime)
        Datum.Text = FormatDateTime(Now, DateFormat.ShortDate)
    End Sub

    ''' <summary>
    ''' The dialog opens with the current colour and its result is not checked. The box and the C1R,
    ''' C1G, C1B labels take whatever Color holds afterwards.
    ''' </summary>
    Private Sub PicBoxC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicBoxC1.Click
        ColorDialog1.Color = PicBoxC1.BackColor
        ColorDialog1.ShowDialog()
        PicBoxC1.BackColor = ColorDialog1.Color
        ' The labels show decimal channel values, the same numbers StartButton_Click splits into
        ' three digits.
        C1R.Text = PicBoxC1.BackColor.R
        C1G.Text = PicBoxC1.BackColor.G
        C1B.Text = PicBoxC1.BackColor.B
    End Sub

    ''' <summary>
    ''' Same as PicBoxC1_Click, for PicBoxC2 and its C2R, C2G, C2B labels.
    ''' </summary>
    Private Sub PicBoxC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicBoxC2.Click
        ColorDialog1.Color = PicBoxC2.BackColor
        ColorDialog1.ShowDialog()
        PicBoxC2.BackColor = ColorDialog1.Color
        C2R.Text = PicBoxC2.BackColor.R
        C2G.Text = PicBoxC2.BackColor.G
        C2B.Text = PicBoxC2.BackColor.B
    End Sub

    ''' <summary>
    ''' Same as PicBoxC1_Click, for PicBoxC3 and its C3R, C3G, C3B labels.
    ''' </summary>
    Private Sub PicBoxC3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicBoxC3.Click
        ColorDialog1.Color = PicBoxC3.BackColor
        ColorDialog1.ShowDialog()
        PicBoxC3.BackColor = ColorDialog1.Color
        C3R.Text = PicBoxC3.BackColor.R
        C3G.Text = PicBoxC3.BackColor.G
        C3B.Text = PicBoxC3.BackColor.B
    End Sub

    ''' <summary>
    ''' Any port change drops the connection and clears all OK markers. This also happens during
    ''' Load when the first entry is selected.
    ''' </summary>
    Private Sub ComNrBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComNrBox.SelectedIndexChanged
        disconnect()
    End Sub

    ''' <summary>
    ''' Typing in the port box disconnects as well, on every keystroke.
    ''' </summary>
    Private Sub ComNrBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComNrBox.TextChanged
        disconnect()
    End Sub
    ''' <summary>
    ''' Resets everything StartButton_Click changes: it closes the port, re-enables Start, disables
    ''' Stop and hides every OK marker.
    ''' </summary>
    Private Sub disconnect()
        ' Calls Close whether or not the port is open; no IsOpen check is made first.
        SerialPort1.Close()
        StartButton.Enabled = True
        StopButton.Enabled = False
        ' Restores the Stop caption saved in Load, undoing the text set at error_this.
        StopButton.Text = GRFCtxtStop1
        Timeok.Visible = False
        dateok.Visible = False
        suok.Visible = False
        sook.Visible = False
        sbok.Visible = False
        memoryok.Visible = False
        SNok.Visible = False
        SHok.Visible = False
        blsl2ok.Visible = False
        C1OK.Visible = False
        SL1OK.Visible = False
        C2OK.Visible = False
        SL2OK.Visible = False
        C3OK.Visible = False
    End Sub


End Class
