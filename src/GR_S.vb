' Configures a measuring device over a serial port from a single form and can also download its
' stored records. Pressing Start runs one long sequence: it checks the thresholds and opens the
' port, then does a handshake and reads the record count. It then optionally saves the download to
' a file and clears the device memory, and finally writes time, date, thresholds, brightness,
' second limit, direction and pulse mode. Each command is answered by an echo that must match byte
' for byte; a match reveals that step's checkmark, and a mismatch or timeout shows a message and
' jumps to the shared exit. Timer1 serves as the timeout for every wait: a loop arms it and pumps
' events until enough bytes arrive or Timer1_Tick switches it off. disconnect closes the port and
' hides all checkmarks; Stop and any change of port selection call it.
Imports System.IO
Imports System.Threading

Public Class GR_S
    Inherits System.Windows.Forms.Form

    Private Sub GR_S_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub GR_S_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Errors are ignored throughout loading, so an empty port list or a failed assignment
        ' leaves the form partly filled instead of stopping it.
        On Error Resume Next
        'Update Form with current language
        Sprachmodul.GR_S_Sprache_laden()
        ' The button text is captured only after the language strings are loaded, so disconnect
        ' can restore the translated caption later.
        Sprachmodul.GRStxtStop1 = StopButton.Text

        Uhrzeit.Text = FormatDateTime(Now, DateFormat.LongTime)
        Datum.Text = FormatDateTime(Now, DateFormat.ShortDate)

        Dim portname As String
        Dim chars As Char()
        Dim cnr As Char
        For Each PortNr As String In My.Computer.Ports.SerialPortNames
            ' Each reported port name is rebuilt as "COM" plus only the digits that follow its
            ' first three characters, for example "COM12" stays "COM12" while any trailing
            ' non-digit characters are dropped.
            portname = PortNr.Substring(3)
            chars = portname.ToCharArray()
            portname = "COM"
            For Each cnr In chars
                If Char.IsDigit(cnr) Then
                    portname = portname & cnr.ToString
                End If
            Next
            ComNrBox.Items.Add(portname)
        Next
        ' A non-empty COMPort preselects that port; otherwise the first listed port is chosen.
        If COMPort <> "" Then
            SerialPort1.PortName = COMPort
            ComNrBox.Text = COMPort
        Else
            ComNrBox.SelectedIndex = 0
        End If
        ' The second-limit controls are shown only for Version 4.8 and above, and
        ' StartButton_Click later keys its SL2 validation and SL2 command off SL2.Visible.
        If Version >= 4.8 Then
            Blinken_SL2_CheckBox.Visible = True
            Schwelle2lbl.Visible = True
            SL2.Visible = True
            Einheit3lbl.Visible = True
        End If
    End Sub

    Private Sub SH100_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SH100.CheckedChanged
        ' The three pulse-mode boxes behave as one exclusive group: checking one unchecks the
        ' other two, and those unchecks raise no further changes because each handler acts only
        ' when its box is checked.
        If eventSender.Checked Then
            SHauto.Checked = False
            SH100.Checked = True
            SH75.Checked = False
        End If
    End Sub

    Private Sub SH75_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SH75.CheckedChanged
        If eventSender.Checked Then
            SHauto.Checked = False
            SH100.Checked = False
            SH75.Checked = True
        End If
    End Sub

    Private Sub SHauto_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SHauto.CheckedChanged
        If eventSender.Checked Then
            SHauto.Checked = True
            SH100.Checked = False
            SH75.Checked = False
        End If
    End Sub
    Private Sub StartButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StartButton.Click
        Dim aktZeit As String
        Dim aktDatum As String
        Dim buff2() As Byte


        Dim buffer(10) As Byte

        On Error GoTo inputcheck
        ' Both speed thresholds must parse as numbers in 0..200; a parse failure also lands at
        ' inputcheck through the error handler.
        If (CDec(SU.Text) < 0) Or (CDec(SU.Text) > 200) Or (CDec(SO.Text) < 0) Or (CDec(SO.Text) > 200) Then
            GoTo inputcheck
        End If
        If SL2.Visible Then
            ' The second limit is checked only when visible and may range up to 999, because it is
            ' sent as three digits.
            If (CDec(SL2.Text) < 0) Or (CDec(SL2.Text) > 999) Then
                GoTo inputcheck
            End If
        End If
        GoTo inputchecked
inputcheck:
        MessageBox.Show(GRStxtSchwellen1, GRStxtSchwellen2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        GoTo Schluss
inputchecked:

        On Error GoTo noport
        Me.Cursor = Cursors.WaitCursor 'Change mouse pointer to hourglass
        Dim jumpfree As Boolean = False

        ' The condition reads (IsOpen = False) = True, so the port is opened with the selected
        ' name only when it is not already open; a failure to open goes to noport.
        If SerialPort1.IsOpen = False = True Then
            SerialPort1.PortName = ComNrBox.Text
            SerialPort1.Open()
        End If
        GoTo serialOK
noport:
        MessageBox.Show(GRStxtSchnittstelle1, GRStxtSchnittstelle2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        GoTo Schluss
serialOK:
        Dim i As Integer

        Dim fname As String
        Dim slice1 As String
        Dim slice2 As String
        Dim slice3 As String
        Dim value As Short
        Dim dr As DialogResult
        Dim responsem As String
        ' From here on, any runtime error beeps and resumes at the next statement instead of
        ' aborting the sequence.
        On Error GoTo downloaderror2
        StartButton.Enabled = False
        StopButton.Enabled = True

        ' Stale input is discarded and the device gets a second to settle, because every reply
        ' below is judged by the exact count of bytes waiting.
        SerialPort1.DiscardInBuffer()
        Thread.Sleep(1000)
        i = 0

        'stop check
        Timer1.Enabled = False
        Timer1.Interval = 2500
        Timer1.Enabled = True
        ' Handshake: "n" is sent at most twice, each attempt waiting up to 2500 ms for six bytes;
        ' the timer is re-armed for the retry.
        Do
            SerialPort1.Write("n")
            Do Until ((SerialPort1.BytesToRead >= 6) Or (Timer1.Enabled = False))
                Application.DoEvents()
            Loop
            Timer1.Enabled = True
            i = i + 1
        Loop Until (SerialPort1.BytesToRead >= 6) Or (i >= 2)
        If (i = 2) And (SerialPort1.BytesToRead < 6) Then
            MessageBox.Show(GRStxtVerbindungsaufbau2, GRStxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If
        ' The reply must be exactly "N OK" plus CR LF (6 bytes), so extra bytes fail just as wrong
        ' text does.
        If (SerialPort1.BytesToRead = 6) Then
            responsem = SerialPort1.ReadExisting()
            If (responsem <> "N OK" & vbCrLf) Then
                MessageBox.Show(GRStxtVerbindungsaufbau3, GRStxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Schluss
            End If
        Else
            MessageBox.Show(GRStxtVerbindungsaufbau4, GRStxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If

        'number of data sets check
        SerialPort1.Write("a")
        Timer1.Enabled = False
        Timer1.Interval = 3000
        Timer1.Enabled = True
        Do Until ((SerialPort1.BytesToRead >= 11) Or (Timer1.Enabled = False))
            Application.DoEvents()
        Loop
        If Timer1.Enabled = False Then
            MessageBox.Show(GRStxtAnzDS2, GRStxtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If
        If (SerialPort1.BytesToRead = 11) Then
            responsem = SerialPort1.ReadExisting()
            If (Mid(responsem, 1, 3) <> "HEX") Then
                MessageBox.Show(GRStxtAnzDS3, GRStxtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Schluss
            End If
        Else
            MessageBox.Show(GRStxtAnzDS4, GRStxtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If
        ' The six digits are read as a VB hex literal, for example "0001F4" becomes "&H0001F4",
        ' which CInt turns into 500.
        responsem = "&H" & Mid(responsem, 4, 6)
        AnzdDatensätze.Text = CInt(responsem)
        AnzdDatensätze.Visible = True
        'data transfer

        'check if file can be overwritten
        If DUE_überspringen.Checked = False Then

            ' This loop has no exit condition of its own: No reopens the file dialog, Yes or a new
            ' file name continues at datasaveok, and Cancel on either prompt aborts.
            Do Until 1 = 0


                CommonDialog1.FileName = GRStxtneu
                CommonDialog1.Filter = GRStxtDateien
                If (CommonDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                    If File.Exists(CommonDialog1.FileName) Then
                        dr = MessageBox.Show(GRStxtersetzen1 & CommonDialog1.FileName & GRStxtersetzen2, "Garlavo GRS", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                        If dr = System.Windows.Forms.DialogResult.Cancel Then
                            GoTo Schluss
                        ElseIf dr <> System.Windows.Forms.DialogResult.No Then
                            GoTo datasaveok
                        End If
                    Else
                        GoTo datasaveok
                    End If
                Else
                    GoTo Schluss
                End If


            Loop
datasaveok:
            DUEProgressBar.Visible = True
            ' The download first goes to a fixed temp file, which is deleted beforehand so FilePut
            ' starts writing at offset zero. It is copied to the chosen name only after the
            ' transfer.
            fname = System.IO.Path.GetTempPath & "SRABT.tmp"
            If File.Exists(fname) Then
                My.Computer.FileSystem.DeleteFile(fname)
            End If
            value = FreeFile()
            FileOpen(value, fname, OpenMode.Binary)
            ReDim buff2(1)
            ' Sending the single byte &H15 starts the transfer; the device then has 5 seconds to
            ' send its first byte.
            buff2(0) = &H15
            SerialPort1.Write(buff2, 0, 1)
            Timer1.Enabled = False
            Timer1.Interval = 5000
            Timer1.Enabled = True
            Do Until ((Timer1.Enabled = False) Or (SerialPort1.BytesToRead > 0))
                Application.DoEvents()
            Loop
            If (SerialPort1.BytesToRead > 0) Then
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True

                ' The transfer runs until the end marker is seen or until 3 seconds pass with no
                ' data, because the timer is re-armed after every chunk read.
                Do While (jumpfree = False) And (Timer1.Enabled = True)
                    Do While SerialPort1.BytesToRead <> 0

                        ' Each chunk takes whatever is waiting, appends it to the temp file and
                        ' feeds the rolling tail check below.
                        Dim C2 As Integer = SerialPort1.BytesToRead
                        Dim C As Short
                        Dim outbytes(C2 - 1) As Byte
                        C = SerialPort1.Read(outbytes, 0, C2)
                        FilePut(value, outbytes)
                        ' buffer(1..10) always holds the last ten bytes received and index 0 is
                        ' unused. A short chunk shifts the old bytes left and appends; with C = 3,
                        ' buffer(1..7) takes the old buffer(4..10) and buffer(8..10) takes
                        ' outbytes(0..2). A chunk of ten or more simply copies its last ten bytes.
                        If C < 10 Then
                            For i = C + 1 To 10 Step 1
                                buffer(i - C) = buffer(i)
                            Next i
                            For i = 1 To C Step 1
                                buffer(10 - C + i) = outbytes(i - 1)
                            Next i
                        Else
                            For i = 1 To 10 Step 1
                                buffer(11 - i) = outbytes(C - i)
                            Next i
                        End If

                        ' Ten consecutive &H1A bytes, even when split across reads, mark the end
                        ' of the transfer.
                        If buffer(1) = &H1A And buffer(2) = &H1A And _
                    buffer(3) = &H1A And buffer(4) = &H1A And _
                    buffer(5) = &H1A And buffer(6) = &H1A And _
                    buffer(7) = &H1A And buffer(8) = &H1A And _
                    buffer(9) = &H1A And buffer(10) = &H1A Then
                            jumpfree = True
                        End If
                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                    Loop

                    Application.DoEvents()
                    ' Progress is file length / 5 / (records + 2) * 99.5; for example, 1255 bytes
                    ' with 500 records gives 1255/5/502*99.5 = 49.75, shown as 50.
                    DUEProgressBar.Value = CInt((LOF(value) / 5 / (CDbl(AnzdDatensätze.Text) + 2)) * 99.5)
                Loop

                'close and save data
                FileClose(value)
                ' A copy failure, such as a locked target file, is reported with the temp path and
                ' aborts, leaving the temp file in place.
                On Error Resume Next
                FileCopy(fname, CommonDialog1.FileName)
                If Err.Number <> 0 Then
                    MessageBox.Show(Err.Description & vbCrLf & fname, "Garlavo SRA", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    GoTo Schluss
                End If
                On Error GoTo downloaderror2
                Kill(fname)
            Else
                FileClose(value)
            End If

            ' The timer is still running only if the loop ended on the end marker. If it stopped,
            ' either no data arrived or the data stopped without the marker, and both are reported
            ' as a transfer error.
            If Timer1.Enabled = False Then
                MessageBox.Show(GRStxtDUE1, "Garlavo SRA", MessageBoxButtons.OK, MessageBoxIcon.Error)
                GoTo Schluss
            End If
        Else
            GoTo jumpfree
        End If
jumpfree:
        If Speicher_löschen.Checked Then
            ' The clear command "l" is sent twice with a short pause, and the device must answer
            ' exactly "L?" CR LF "OK" CR LF (8 bytes).
            SerialPort1.Write("l")
            Thread.Sleep(100)
            SerialPort1.Write("l")
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do Until ((SerialPort1.BytesToRead >= 8) Or (Timer1.Enabled = False))
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(GRStxtLL2, GRStxtLL1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Schluss
            End If
            If (SerialPort1.BytesToRead = 8) Then
                responsem = SerialPort1.ReadExisting()
                If (responsem <> "L?" & vbCrLf & "OK" & vbCrLf) Then
                    MessageBox.Show(GRStxtLL3, GRStxtLL1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo Schluss
                Else
                    memoryok.Visible = True
                End If
            Else
                MessageBox.Show(GRStxtLL4, GRStxtLL1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Schluss
            End If
        End If

        'set time (HH:mm)
        aktZeit = Now.ToString("HH:mm")
        aktDatum = Now.ToString("dd.MM.yy")
        SerialPort1.Write("s")
        Thread.Sleep(100)
        SerialPort1.Write("t")
        Thread.Sleep(100)
        SerialPort1.Write(Mid(aktZeit, 1, 2))
        Thread.Sleep(100)
        SerialPort1.Write(Mid(aktZeit, 4, 2))
        Timer1.Enabled = False
        Timer1.Interval = 3000
        Timer1.Enabled = True
        Do Until ((SerialPort1.BytesToRead >= 16) Or (Timer1.Enabled = False))
            Application.DoEvents()
        Loop
        If Timer1.Enabled = False Then
            MessageBox.Show(GRStxtZeit2, GRStxtZeit1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If
        If (SerialPort1.BytesToRead = 16) Then
            responsem = SerialPort1.ReadExisting()
            If (responsem <> "ST" & aktZeit & vbCrLf & aktZeit & vbCrLf) Then
                MessageBox.Show(GRStxtZeit3, GRStxtZeit1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Schluss
            Else
                Timeok.Visible = True
            End If
        Else
            MessageBox.Show(GRStxtZeit4, GRStxtZeit1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If

        'variable aktualisieren(dd MM yy)
        SerialPort1.Write("s")
        Thread.Sleep(100)
        SerialPort1.Write("d")
        Thread.Sleep(100)
        SerialPort1.Write(Mid(aktDatum, 1, 2))
        Thread.Sleep(100)
        SerialPort1.Write(Mid(aktDatum, 4, 2))
        Thread.Sleep(100)
        SerialPort1.Write(Mid(aktDatum, 7, 2))
        Timer1.Enabled = False
        Timer1.Interval = 3000
        Timer1.Enabled = True
        Do Until ((SerialPort1.BytesToRead >= 22) Or (Timer1.Enabled = False))
            Application.DoEvents()
        Loop
        If Timer1.Enabled = False Then
            MessageBox.Show(GRStxtDatum2, GRStxtDatum1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If
        If (SerialPort1.BytesToRead = 22) Then
            responsem = SerialPort1.ReadExisting()
            If (responsem <> "SD" & Mid(aktDatum, 1, 8) & vbCrLf & Mid(aktDatum, 1, 8) & vbCrLf) Then
                MessageBox.Show(GRStxtDatum3, GRStxtDatum1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Schluss
            Else
                dateok.Visible = True
            End If
        Else
            MessageBox.Show(GRStxtDatum4, GRStxtDatum1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If

        'speed threshold setting unterer wert
        slice1 = Int(CDec(SU.Text) / 100)
        slice2 = Int((CDec(SU.Text) - slice1 * 100) / 10)
        slice3 = Microsoft.VisualBasic.Right(SU.Text, 1)
        SerialPort1.Write("s")
        Thread.Sleep(100)
        SerialPort1.Write("u" & slice1)
        Thread.Sleep(100)
        SerialPort1.Write(slice2 & slice3)
        Timer1.Enabled = False
        Timer1.Interval = 3000
        Timer1.Enabled = True
        Do Until ((SerialPort1.BytesToRead >= 11) Or (Timer1.Enabled = False))
            Application.DoEvents()
        Loop
        If Timer1.Enabled = False Then
            MessageBox.Show(GRStxtSU2, GRStxtSU1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If
        If (SerialPort1.BytesToRead = 11) Then
            responsem = SerialPort1.ReadExisting()
            If (responsem <> "SU" & slice1 & slice2 & slice3 & vbCrLf & "OK" & vbCrLf) Then
                MessageBox.Show(GRStxtSU3, GRStxtSU1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Schluss
            Else
                suok.Visible = True
            End If
        Else
            MessageBox.Show(GRStxtSU4, GRStxtSU1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If

        'speed threshold setting oberer wert
        slice1 = Int(CDec(SO.Text) / 100)
        slice2 = Int((CDec(SO.Text) - slice1 * 100) / 10)
        slice3 = Microsoft.VisualBasic.Right(SO.Text, 1)
        SerialPort1.Write("s")
        Thread.Sleep(100)
        SerialPort1.Write("o" & slice1)
        Thread.Sleep(100)
        SerialPort1.Write(slice2 & slice3)
        Timer1.Enabled = False
        Timer1.Interval = 3000
        Timer1.Enabled = True
        Do Until ((SerialPort1.BytesToRead >= 11) Or (Timer1.Enabled = False))
            Application.DoEvents()
        Loop
        If Timer1.Enabled = False Then
            MessageBox.Show(GRStxtSO2, GRStxtSO1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If
        If (SerialPort1.BytesToRead = 11) Then
            responsem = SerialPort1.ReadExisting()
            If (responsem <> "SO" & slice1 & slice2 & slice3 & vbCrLf & "OK" & vbCrLf) Then
                MessageBox.Show(GRStxtSO3, GRStxtSO1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Schluss
            Else
                sook.Visible = True
            End If
        Else
            MessageBox.Show(GRStxtSO4, GRStxtSO1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If

        'brightness setting
        If blinkend.Checked Then
            If Version >= 4.8 And Blinken_SL2_CheckBox.Checked Then
                SerialPort1.Write("s")
                Thread.Sleep(100)
                SerialPort1.Write("b")
                Thread.Sleep(100)
                SerialPort1.Write("76")
            Else
                SerialPort1.Write("s")
                Thread.Sleep(100)
                SerialPort1.Write("b")
                Thread.Sleep(100)
                SerialPort1.Write("12")
            End If
        Else
            SerialPort1.Write("s")
            Thread.Sleep(100)
            SerialPort1.Write("b")
            Thread.Sleep(100)
            SerialPort1.Write("00")
        End If
        Timer1.Enabled = False
        Timer1.Interval = 3000
        Timer1.Enabled = True
        Do Until ((SerialPort1.BytesToRead >= 10) Or (Timer1.Enabled = False))
            Application.DoEvents()
        Loop
        If Timer1.Enabled = False Then
            MessageBox.Show(GRStxtSB2, GRStxtSB1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If
        If (SerialPort1.BytesToRead = 10) Then
            responsem = SerialPort1.ReadExisting()
            ' Any of the three brightness echoes is accepted whichever code was sent; the reply
            ' must be exactly 10 bytes.
            If (responsem <> "SB" & "12" & vbCrLf & "OK" & vbCrLf) And (responsem <> "SB" & "76" & vbCrLf & "OK" & vbCrLf) And (responsem <> "SB" & "00" & vbCrLf & "OK" & vbCrLf) Then
                MessageBox.Show(GRStxtSB3, GRStxtSB1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Schluss
            Else
                sbok.Visible = True
                ' The second-limit blink checkmark is shown only where that option exists on the
                ' form.
                If Blinken_SL2_CheckBox.Visible = True Then blsl2ok.Visible = True
            End If
        Else
            MessageBox.Show(GRStxtSB4, GRStxtSB1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If


        'second speed limit
        If SL2.Visible = True Then

            ' The second limit uses the same hundreds, tens and last-character split, sent as
            ' "l2", the hundreds digit, then tens and units. The expected echo is "SL2" plus three
            ' digits, CR LF, "OK", CR LF, which is 12 bytes.
            slice1 = Int(CDec(SL2.Text) / 100)
            slice2 = Int((CDec(SL2.Text) - slice1 * 100) / 10)
            slice3 = Microsoft.VisualBasic.Right(SL2.Text, 1)
            SerialPort1.Write("s")
            Thread.Sleep(100)
            SerialPort1.Write("l2")
            Thread.Sleep(100)
            SerialPort1.Write(slice1)
            Thread.Sleep(100)
            SerialPort1.Write(slice2 & slice3)
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do Until ((SerialPort1.BytesToRead >= 12) Or (Timer1.Enabled = False))
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(GRStxtSL2, GRStxtSL1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Schluss
            End If
            If (SerialPort1.BytesToRead = 12) Then
                responsem = SerialPort1.ReadExisting()
                If (responsem <> "SL2" & slice1 & slice2 & slice3 & vbCrLf & "OK" & vbCrLf) Then
                    MessageBox.Show(GRStxtSL3, GRStxtSL1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo Schluss
                Else
                    SL2OK.Visible = True
                End If
            Else
                MessageBox.Show(GRStxtSL4, GRStxtSL1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Schluss
            End If
        End If

        'biderectional check
        If Bidirekt_CheckBox.Checked Then
            SerialPort1.Write("s")
            Thread.Sleep(100)
            SerialPort1.Write("n1")
        Else
            SerialPort1.Write("s")
            Thread.Sleep(100)
            SerialPort1.Write("n0")
        End If
        Timer1.Enabled = False
        Timer1.Interval = 3000
        Timer1.Enabled = True
        Do Until ((SerialPort1.BytesToRead >= 9) Or (Timer1.Enabled = False))
            Application.DoEvents()
        Loop
        If Timer1.Enabled = False Then
            MessageBox.Show(GRStxtSN2, GRStxtSN1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If
        If (SerialPort1.BytesToRead = 9) Then
            responsem = SerialPort1.ReadExisting()
            If (responsem <> "SN1" & vbCrLf & "OK" & vbCrLf) And (responsem <> "SN0" & vbCrLf & "OK" & vbCrLf) Then
                MessageBox.Show(GRStxtSN3, GRStxtSN1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Schluss
            Else
                SNok.Visible = True
            End If
        Else
            MessageBox.Show(GRStxtSN4, GRStxtSN1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If

        'pulseOUTmode
        If SHauto.Checked = True Then
            SerialPort1.Write("s")
            Thread.Sleep(100)
            SerialPort1.Write("h0")
        ElseIf SH100.Checked = True Then
            SerialPort1.Write("s")
            Thread.Sleep(100)
            SerialPort1.Write("h4")
        ElseIf SH75.Checked = True Then
            SerialPort1.Write("s")
            Thread.Sleep(100)
            SerialPort1.Write("h3")
        End If
        Timer1.Enabled = False
        Timer1.Interval = 3000
        Timer1.Enabled = True
        Do Until ((SerialPort1.BytesToRead >= 9) Or (Timer1.Enabled = False))
            Application.DoEvents()
        Loop
        If Timer1.Enabled = False Then
            MessageBox.Show(GRStxtSH2, GRStxtSH1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If
        If (SerialPort1.BytesToRead = 9) Then
            responsem = SerialPort1.ReadExisting()
            If (responsem <> "SH0" & vbCrLf & "OK" & vbCrLf) And (responsem <> "SH3" & vbCrLf & "OK" & vbCrLf) And (responsem <> "SH4" & vbCrLf & "OK" & vbCrLf) Then
                MessageBox.Show(GRStxtSH3, GRStxtSH1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Schluss
            Else
                SHok.Visible = True
            End If
        Else
            MessageBox.Show(GRStxtSH4, GRStxtSH1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Schluss
        End If

        'end
        Timer1.Enabled = False
        ' After the last step the routine idles for one timer period before closing the port.
        Timer1.Interval = 1000
        Timer1.Enabled = True
        Do Until Timer1.Enabled = False
            Application.DoEvents()
        Loop
        Timer1.Enabled = False
' All successful and failed paths converge here; the port is closed and the Stop button becomes a
' close caption. Start stays disabled until disconnect runs.
Schluss:
        On Error Resume Next
        Me.Cursor = Cursors.Default
        If SerialPort1.IsOpen = True Then SerialPort1.Close()
        'Restore Leave and Off buttons to initial status
        StopButton.Text = GRStxtschliessen
        Exit Sub
' Reached only through On Error GoTo downloaderror2: it beeps and resumes after the failing
' statement, so later echo checks still decide the outcome.
downloaderror2:
        Beep()

        Resume Next

    End Sub


    Sub StopButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StopButton.Click
        On Error Resume Next
        ' Stopping the timer ends any wait loop still running in StartButton_Click at its next
        ' check; that loop then reports a timeout.
        Timer1.Enabled = False


        disconnect()
    End Sub

    Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Timer1 stops itself on its first tick, so Enabled = False means the interval set by the
        ' waiting code has elapsed.
        Timer1.Enabled = False

    End Sub

    ''' <summary>
    ''' Refreshes the clock display shown on the form; the values sent to the device are read
    ''' separately from Now when Start runs.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick

        Uhrzeit.Text = FormatDateTime(Now, DateFormat.LongTime)
        Datum.Text = FormatDateTime(Now, DateFormat.ShortDate)
    End Sub


    ''' <summary>
    ''' Any change of port closes the current connection and resets the form, so the next Start
    ''' opens the newly chosen port.
    ''' </summary>
    Private Sub ComNrBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComNrBox.SelectedIndexChanged
        disconnect()
    End Sub

    Private Sub ComNrBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComNrBox.TextChanged
        disconnect()
    End Sub


    ''' <summary>
    ''' Returns the form to its ready state: port closed, Start enabled, Stop disabled with its
    ''' captured caption, and every step checkmark hidden.
    ''' </summary>
    Private Sub disconnect()
        SerialPort1.Close()

        StartButton.Enabled = True
        StopButton.Enabled = False
        StopButton.Text = GRStxtStop1

        'checkmarkspictures invisible

        Timeok.Visible = False
        dateok.Visible = False
        suok.Visible = False
        sook.Visible = False
        sbok.Visible = False
        memoryok.Visible = False
        SNok.Visible = False
        SHok.Visible = False
        blsl2ok.Visible = False
        SL2OK.Visible = False
    End Sub

End Class
