' Drives a device on a serial port from a Windows form. The form lists the COM ports and opens
' one. It then either passes keystrokes and incoming text through a terminal box, or runs fixed
' command exchanges that download stored records, read settings and write settings. Timer1 is the
' shared timeout for each wait: a routine sets its interval, enables it and pumps messages while
' polling BytesToRead, and treats Timer1.Enabled = False, set by its Tick handler, as expiry.
' During an exchange, ReceivedBytesThreshold is raised to 10000 so the DataReceived handler leaves
' replies in the buffer, and it is set back to 1 afterwards so terminal display resumes. The
' download, read and upload routines start with an "n" request answered by "N OK" and end with an
' "m" request answered by "M OK".
#Region "Imports"
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
#End Region
Partial Public Class SR4

    ''' <summary>
    ''' Signature used with Invoke to hand text read on the serial port's event thread to Anzeigen
    ''' on the form's thread.
    ''' </summary>
    Private Delegate Sub toTextbox(ByVal s As String)

#Region "Geschwindigkeitsmessgerät"

#Region "Formular"

    ''' <summary>
    ''' Closes the port first so it is released, then Application.Exit ends the whole program, not
    ''' only this form.
    ''' </summary>
    Private Sub SR4_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If SerialPort1.IsOpen Then
            SerialPort1.Close()
        End If
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Loads the texts, fills the clock labels and lists the ports. If COMPort already holds a
    ''' name, that port is selected and connected at once; otherwise the first listed port is
    ''' selected.
    ''' </summary>
    Private Sub SR4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any failing statement is skipped and the next one runs, e.g. setting SelectedIndex to 0
        ' when no port was listed.
        On Error Resume Next
        Dim comportname As String
        Dim num As String
        Dim c As Char
        '
        ' Sprachmodul laden
        '
        SR4_Sprachmodul.SR4_Sprache_laden()
        Uhrzeit.Text = FormatDateTime(Now, DateFormat.LongTime)
        Datum.Text = FormatDateTime(Now, DateFormat.ShortDate)
        '
        ' COM-Ports auslesen und in Combobox eintragen
        '
        For Each comportname In My.Computer.Ports.SerialPortNames
            Dim comportnumber() As Char

            ' Each port name is rebuilt as "COM" plus the digits found after its first three
            ' characters, so "COM3" stays "COM3" and any non-digit characters in that tail are
            ' dropped.
            num = Microsoft.VisualBasic.Right(comportname, comportname.Length - 3)
            comportnumber = num.ToCharArray()
            comportname = "COM"
            For Each c In comportnumber
                If Char.IsDigit(c) Then comportname += c
            Next
            ComNrBox.Items.Add(comportname)
        Next
        '
        ' Anzeige reinigen
        '
        If COMPort <> "" Then
            With SerialPort1
                .PortName = COMPort
            End With
            ' Connect takes the port name from ComNrBox.Text, so the text is set before the call.
            ' The TextChanged this raises only closes an open port, and the port is still closed
            ' here.
            ComNrBox.Text = COMPort
            Connect()
        Else
            ComNrBox.SelectedIndex = 0
        End If
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' When none of the two speed fields, the terminal box or the port list has focus, the typed
    ''' character is redirected to the terminal box. Focus moves there, the original key is marked
    ''' handled, and SendKeys replays it so RTextBox1_KeyPress sends it to the device.
    ''' </summary>
    Private Sub SR4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        'Terminal Modus
        '-------------
        If Not (SU.Focused) And Not (SO.Focused) And Not (RTextBox1.Focused) And Not (ComNrBox.Focused) Then
            Try
                Dim k As Char
                RTextBox1.Focus()
                k = e.KeyChar
                e.Handled = True
                SendKeys.Send(k)
            Catch ex As Exception
                Beep()
                MessageBox.Show("Error: " & ex.ToString)
            End Try
        End If


    End Sub

#End Region

#Region "SR4 Download"
    '
    ' Reading Traffic Data from SR4
    '
    Private Sub DownloadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadButton.Click
        ' Downloads all stored records to a file the user chooses and can clear the device memory
        ' afterwards. The steps run in this order: open port, "n" handshake, "a" count query, file
        ' choice, binary transfer into a temporary file, copy to the chosen file, optional delete,
        ' then the "m" exchange. The "m" exchange also runs when the Try block is left early.
        Dim a As String
        Dim dataS() As Byte
        Dim i, j As Integer
        Dim k As Short
        Dim datenfeld(10) As Byte
        Dim length As Integer
        Dim dataS2() As Byte
        Dim anzDatensätze As Integer
        Dim h As Short
        Dim p As String

        ' Schnittstelle öffnen und Daten auslesen
        Try
            ' Opens the port under the listed name if it is not open yet. If opening fails, the
            ' routine ends before any command is sent.
            Cursor = Cursors.WaitCursor
            If Not (SerialPort1.IsOpen) Then
                SerialPort1.PortName = ComNrBox.Text
                SerialPort1.Open()
                ConnectButton.BackColor = Color.LightGreen
                ConnectButton.Text = SR4txtTrennen
            End If
        Catch exeption As Exception
            MessageBox.Show(SR4txtSchnittstelle1, SR4txtSchnittstelle2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        Try
            Progress.ready = False
            ' From here the DataReceived handler ignores incoming data, so the replies below stay
            ' in the input buffer for BytesToRead and ReadExisting. Stale bytes are discarded so
            ' they are not taken for a reply.
            SerialPort1.ReceivedBytesThreshold = 10000
            SerialPort1.DiscardInBuffer()
            Thread.Sleep(1000)

            i = 0
            Timer1.Enabled = False
            Timer1.Interval = 2500
            Timer1.Enabled = True
            ' Sends "n" at most twice, each time waiting up to 2.5 seconds for 6 bytes. When a
            ' wait expires, Timer1 is enabled again, which starts a new 2.5 seconds for the second
            ' try. After two tries the loop stops, whatever has arrived.
            Do
                SerialPort1.Write("n")
                Do Until (SerialPort1.BytesToRead >= 6) Or (Timer1.Enabled = False)
                    Application.DoEvents()
                Loop
                Timer1.Enabled = True
                i = i + 1
            Loop Until SerialPort1.BytesToRead >= 6 Or i = 2

            ' The reply must be exactly the six characters "N OK" plus CR LF. Fewer means no
            ' answer and more means extra data. Each case shows its own message and skips to the
            ' "m" exchange after the Try.
            If SerialPort1.BytesToRead < 6 Then
                MessageBox.Show(SR4txtVerbindungsaufbau2, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            ElseIf SerialPort1.BytesToRead = 6 Then
                ' ReadExisting takes the whole 6-character reply, leaving the buffer empty for the
                ' count query.
                a = SerialPort1.ReadExisting
                If a <> "N OK" & vbCrLf Then
                    MessageBox.Show(SR4txtVerbindungsaufbau3, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            Else
                MessageBox.Show(SR4txtVerbindungsaufbau4, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            End If
            '
            '
            '
            SerialPort1.Write("a")
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            ' The count reply must be exactly 11 characters: "HEX", six hex digits, CR LF. A
            ' timeout, a different length or another prefix each gets its own message.
            Do Until (SerialPort1.BytesToRead >= 11) Or (Timer1.Enabled = False)
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(SR4txtAnzDS2, SR4txtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            Else
                If SerialPort1.BytesToRead = 11 Then
                    a = SerialPort1.ReadExisting
                    If Mid(a, 1, 3) <> "HEX" Then
                        MessageBox.Show(SR4txtAnzDS3, SR4txtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Try
                    End If
                Else
                    MessageBox.Show(SR4txtAnzDS4, SR4txtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            End If
            ' The six hex digits become a VB hex literal for CInt, e.g. "HEX00002A" gives
            ' "&H00002A" = 42. The displayed record count is that value minus 5, here 37.
            a = "&H" & Mid(a, 4, 6)
            anzDatensätze = CInt(a)
            AnzdDatensätze.Text = CInt(a) - 5
            ' Repeats the save dialog until the user picks a file that does not exist or agrees to
            ' overwrite. Cancelling either dialog leaves the Try before anything is sent for the
            ' transfer, so only the "m" exchange follows.
            Do
                '
                ' Datei zum speichern Öffnen
                ' --------------------------
                SaveFileDialog1.FileName = SR4txtneu
                SaveFileDialog1.Filter = SR4txtDateien
                ' Any result other than OK from the save dialog, including closing it, counts as
                ' cancel.
                If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then
                    '
                    ' Dialog wurde nicht OK bestätigt
                    '
                    Exit Try
                ElseIf File.Exists(SaveFileDialog1.FileName) Then
                    '   Datei ist vorhanden
                    '
                    Select Case MessageBox.Show(SR4txtersetzen1 & SaveFileDialog1.FileName & SR4txtersetzen2, _
                             "Garlavo SR4", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                        Case DialogResult.Cancel
                            '   Benutzer will Abbrechen
                            '
                            Exit Try
                        ' "No" falls through to the end of the Select, so the loop shows the save
                        ' dialog again.
                        Case DialogResult.No
                            '   Benutzer will nicht überschrieben
                            '
                        Case Else ' Benutzer stimmt Überschreiben zu
                            Exit Do
                    End Select

                Else ' Datei ist nicht vorhanden
                    Exit Do
                End If
            Loop
            '
            ' Fortschrittsanzeige anzeigen und Anz. der Datensätze hinzufügen
            '

            Progress.Show()
            Progress.Label1.Text = "Anzahl der Datensätze: " & anzDatensätze - 5
            '
            ' Datei zum abspeichern der Daten in temporärem Verzeichnis
            '
            p = System.IO.Path.GetTempPath() & "SRABT.tmp"
            ' All data goes first into SRABT.tmp in the temp folder, after any earlier copy is
            ' deleted, and reaches the chosen file only after the transfer loop. FreeFile supplies
            ' an unused file number for the FileOpen, FilePut and FileClose calls.
            If File.Exists(p) Then My.Computer.FileSystem.DeleteFile(p)
            h = FreeFile()
            FileOpen(h, p, OpenMode.Binary)

            ReDim dataS2(1)
            '
            ' Daten downloaden und in f(i) speichern
            '
            dataS2(0) = &H15
            ' The single byte &H15 starts the transfer. dataS2 has two elements, but only the
            ' first is written.
            SerialPort1.Write(dataS2, 0, 1)
            '
            ' TimeOut setzen und warten bis Daten da sind
            '
            Timer1.Enabled = False
            Timer1.Interval = 5000
            Timer1.Enabled = True
            ' Waits up to 5 seconds for the first byte. If none arrives, the file is closed unused
            ' and the transfer message below is shown.
            Do While (SerialPort1.BytesToRead < 1) And Timer1.Enabled
                Application.DoEvents()
            Loop
            '
            ' Daten lesen und in Datei schreiben
            '
            If SerialPort1.BytesToRead > 0 Then
                '
                ' TimeOut verkürzen sobald die ersten Daten da sind
                '
                Timer1.Enabled = False
                ' Once data flows, the timeout is 3 seconds and is restarted after each chunk. The
                ' transfer therefore ends either at the end marker or after 3 seconds without new
                ' bytes.
                Timer1.Interval = 3000
                Timer1.Enabled = True
                '
                ' max. Wartezeit 3 sec
                ' sobald Daten angekommen sind, wird Timer auf 3 sek verkürzt
                '
                Do While (Progress.ready = False) And Timer1.Enabled
                    '
                    ' Daten lesen
                    '
                    Do While SerialPort1.BytesToRead <> 0
                        ' Each pass reads exactly what is buffered into a fresh array of that size
                        ' and appends it unchanged to the temp file.
                        length = SerialPort1.BytesToRead
                        ReDim dataS(length - 1)
                        k = SerialPort1.Read(dataS, 0, length)

                        ' FilePut writes at the current position of the binary file, so chunks are
                        ' stored one after another in arrival order.
                        FilePut(h, dataS)
                        '
                        ' Testen ob in den 11 Byte Werte enthalten sind
                        '
                        If k < 10 Then  'k: letztes Byte, j: i + 1
                            ' datenfeld(1) to datenfeld(10) hold the last ten bytes received,
                            ' across chunk borders; index 0 is unused. A chunk shorter than ten
                            ' bytes shifts the window left by its length and is appended, e.g. k =
                            ' 3: positions 1 to 7 take old 4 to 10, and positions 8 to 10 take
                            ' dataS(0) to dataS(2). Ten &H1A bytes in a row in the window set
                            ' Progress.ready, which ends the outer loop.
                            For j = k + 1 To 10
                                datenfeld(j - k) = datenfeld(j)
                            Next j
                            For j = 1 To k
                                datenfeld(10 - k + j) = dataS(j - 1)
                            Next j
                        Else
                            ' For a chunk of ten or more bytes the window is replaced by its last
                            ' ten: j = 1 puts dataS(k - 1) at datenfeld(10), and j = 10 puts
                            ' dataS(k - 10) at datenfeld(1).
                            For j = 1 To 10
                                datenfeld(11 - j) = dataS(k - j)
                            Next j
                        End If
                        '
                        ' Ende des Speichers erreicht?
                        '
                        If (datenfeld(1) = &H1A And datenfeld(2) = &H1A And _
                            datenfeld(3) = &H1A And datenfeld(4) = &H1A And _
                            datenfeld(5) = &H1A And datenfeld(6) = &H1A And _
                            datenfeld(7) = &H1A And datenfeld(8) = &H1A And _
                            datenfeld(9) = &H1A And datenfeld(10) = &H1A) Then Progress.ready = True

                        ' Disabling and enabling again starts a fresh 3 seconds after every chunk,
                        ' so only a pause in the data ends the transfer by timeout.
                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                    Loop
                    '
                    ' Fortschrittsbalken füllen
                    '
                    Application.DoEvents()
                    Try
                        ' Divides the file's bytes by 5, relates that to the record count plus 2
                        ' and scales by 99.5. E.g. 250 bytes with a count of 98 gives 50 / 100 *
                        ' 99.5 = 49.75, stored as 50. An exception from setting the value, such as
                        ' one outside the bar's range, is ignored so the transfer goes on.
                        Progress.ProgressBar1.Value = (LOF(h) / 5) / (anzDatensätze + 2) * 99.5
                    Catch ex As Exception

                    End Try


                Loop
                ' The file is closed before FileCopy and the temp copy is removed afterwards. When
                ' the transfer stopped on the 3-second timeout instead of the end marker, the data
                ' read so far is still copied.
                FileClose(h)

                FileCopy(p, SaveFileDialog1.FileName)
                FileSystem.Kill(p)
            Else
                FileClose(h)
            End If
 
            ' Timer1 is still enabled only when the end marker ended the loop in time. A missing
            ' first byte or a stall shows the transfer message here and skips the delete step.
            If Timer1.Enabled = False Then
                MessageBox.Show(SR4txtDUE1 _
                , "Garlavo BT Comm", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Try
            End If
            '
            ' Datensätze und Daten löschen
            '
            If Speicher_löschen.Checked Then
                ' The delete request is "l" sent twice, 200 ms apart. The record count display is
                ' set to 0 only if the reply is exactly "L?", CR LF, "OK", CR LF, which is 8
                ' characters.
                SerialPort1.Write("l")
                Thread.Sleep(200)
                SerialPort1.Write("l")

                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                Do Until (SerialPort1.BytesToRead >= 8) Or (Timer1.Enabled = False)
                    Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    MessageBox.Show(SR4txtLL2, SR4txtLL1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    If SerialPort1.BytesToRead = 8 Then
                        ' A reply of 8 characters with different content gets its own message; the
                        ' display keeps its old count.
                        If SerialPort1.ReadExisting <> "L?" & vbCrLf & "OK" & vbCrLf Then
                            MessageBox.Show(SR4txtLL3, SR4txtLL1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Else
                            AnzdDatensätze.Text = "0"
                        End If
                    Else
                        MessageBox.Show(SR4txtLL4, SR4txtLL1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                End If
            End If

        Catch exeption As Exception
            ' The temp file is released, or the next download could not delete or reopen it.
            If h > 0 Then FileClose(h)
            Beep()
            MessageBox.Show("Error: " & exeption.ToString)
        End Try
        ' Runs however the Try ended: it restores the cursor, closes the progress form and sends
        ' "m" with the same two-try, 2.5-second pattern as "n", expecting "M OK" plus CR LF.
        Cursor = Cursors.Default
        Progress.Close()

        i = 0
        Timer1.Enabled = False
        Timer1.Interval = 2500
        Timer1.Enabled = True
        Do
            SerialPort1.Write("m")
            Do Until (SerialPort1.BytesToRead >= 6) Or (Timer1.Enabled = False)
                Application.DoEvents()
            Loop
            Timer1.Enabled = True
            i = i + 1
        Loop Until SerialPort1.BytesToRead >= 6 Or i = 2

        ' On no answer the threshold is reset before leaving early, as on the normal path below.
        If SerialPort1.BytesToRead < 6 Then
            MessageBox.Show(SR4txtVerbindungsaufbau2, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SerialPort1.ReceivedBytesThreshold = 1
            Exit Sub
        ElseIf SerialPort1.BytesToRead = 6 Then
            a = SerialPort1.ReadExisting
            If a <> "M OK" & vbCrLf Then
                MessageBox.Show(SR4txtVerbindungsaufbau3, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            MessageBox.Show(SR4txtVerbindungsaufbau4, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' Lets DataReceived pass incoming text to the terminal box again.
        SerialPort1.ReceivedBytesThreshold = 1
    End Sub
#End Region

#Region "SR4 Timer"
    ''' <summary>
    ''' The handler does nothing but switch the timer off. That state is the timeout signal every
    ''' wait loop polls through Timer1.Enabled.
    ''' </summary>
    Public Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Keeps the time and date labels that were filled at load up to date.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
        Uhrzeit.Text = FormatDateTime(Now, DateFormat.LongTime)
        Datum.Text = FormatDateTime(Now, DateFormat.ShortDate)
    End Sub
#End Region

#End Region

#Region "COM-Port Auswahl"

    ''' <summary>
    ''' The same toggle that Load uses when a port name is stored.
    ''' </summary>
    Private Sub ConnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectButton.Click
        Connect()
    End Sub

    ''' <summary>
    ''' Toggles the port. An open port is closed and the button shows the connect state. A closed
    ''' one is opened under the combo box name, and the "a" count query fills the record count, with
    ''' the same 11-character "HEX" reply and minus-5 display as in the download. Timer1 is stopped
    ''' first so no earlier timeout is pending.
    ''' </summary>
    Private Sub Connect()
        Dim a As String
        Timer1.Enabled = False
        Try
            ' UploadSettingsButton_Click and RTextBox1_KeyPress call Connect only when the port is
            ' closed, so for them it always takes the opening branch.
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
                ConnectButton.BackColor = Color.LightCoral
                ConnectButton.Text = SR4txtVerbinden

            Else
                ' The button turns green as soon as Open succeeds, even if the count query below
                ' then fails.
                SerialPort1.PortName = ComNrBox.Text
                SerialPort1.Open()
                ConnectButton.BackColor = Color.LightGreen
                ConnectButton.Text = SR4txtTrennen
                SerialPort1.DiscardInBuffer()
                ' Holds back DataReceived during the count query. Each normal exit of this branch
                ' sets the threshold back to 1.
                SerialPort1.ReceivedBytesThreshold = 10000
                SerialPort1.Write("a")
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                Do Until (SerialPort1.BytesToRead >= 11) Or (Timer1.Enabled = False)
                    Application.DoEvents()
                Loop
                If Timer1.Enabled = False Then
                    MessageBox.Show(SR4txtAnzDS2, SR4txtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    SerialPort1.ReceivedBytesThreshold = 1
                    Exit Sub
                Else
                    If SerialPort1.BytesToRead = 11 Then
                        a = SerialPort1.ReadExisting
                        If Mid(a, 1, 3) <> "HEX" Then
                            MessageBox.Show(SR4txtAnzDS3, SR4txtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            SerialPort1.ReceivedBytesThreshold = 1
                            Exit Sub
                        End If
                    Else
                        MessageBox.Show(SR4txtAnzDS4, SR4txtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        SerialPort1.ReceivedBytesThreshold = 1
                        Exit Sub
                    End If
                End If
                ' Same conversion as in the download: "HEX" plus six hex digits, shown minus 5.
                a = "&H" & Mid(a, 4, 6)

                AnzdDatensätze.Text = CInt(a) - 5
                SerialPort1.ReceivedBytesThreshold = 1
            End If

        Catch exeption As Exception
            MessageBox.Show(SR4txtSchnittstelle1, SR4txtSchnittstelle2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

    ''' <summary>
    ''' Changing the chosen port closes the open one, so the next Connect or command opens the newly
    ''' chosen name.
    ''' </summary>
    Private Sub ComNrBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComNrBox.SelectedIndexChanged
        If SerialPort1.IsOpen Then
            SerialPort1.Close()
            ConnectButton.BackColor = Color.LightCoral
            ConnectButton.Text = SR4txtVerbinden
        End If

    End Sub

    ''' <summary>
    ''' Same as for a selection, for a name typed into the box.
    ''' </summary>
    Private Sub ComNrBox_TextChanged(sender As Object, e As EventArgs) Handles ComNrBox.TextChanged
        If SerialPort1.IsOpen Then
            SerialPort1.Close()
            ConnectButton.BackColor = Color.LightCoral
            ConnectButton.Text = SR4txtVerbinden
        End If
    End Sub
#End Region

#Region "Terminal Modus"

    ''' <summary>
    ''' A click moves the caret to the end so it does not sit inside old output.
    ''' </summary>
    Private Sub RTextBox1_Click(sender As Object, e As EventArgs) Handles RTextBox1.Click
        RTextBox1.SelectionStart = RTextBox1.TextLength
        RTextBox1.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Terminal input: each typed character goes straight to the device, and Connect opens the port
    ''' first if needed. e.Handled keeps the character out of the box, so the box shows only what
    ''' arrives from the port. If Connect could not open the port, Write throws and the error is
    ''' shown.
    ''' </summary>
    Private Sub RTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RTextBox1.KeyPress

        Try
            If Not (SerialPort1.IsOpen) Then
                Connect()
            End If
            SerialPort1.Write(e.KeyChar)

            e.Handled = True

        Catch exeption As Exception
            Beep()
            MessageBox.Show("Error: " & exeption.ToString)
        End Try
    End Sub

    'Lesen der Seriellen Schnittstelle, das Ereignis SerialPort_DataReceived
    ' wird ausgelößt wenn neue Daten vorhanden sind
    'Siehe Eigenschaften SerialPort ReceivedBytesThreshold load= 10000, sonst einfügen
    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        ' Command routines set the threshold to 10000 while they wait for replies. Returning here
        ' leaves those bytes in the buffer for them.
        If SerialPort1.ReceivedBytesThreshold = 10000 Then
            Exit Sub
        End If
        Try
            Dim s As String
            ' DataReceived runs on a thread other than the form's, so the text is handed to
            ' Anzeigen through Invoke, which runs it on the box's thread and waits for it.
            s = SerialPort1.ReadExisting

            Me.RTextBox1.Invoke(New toTextbox(AddressOf Anzeigen), s)
        Catch exeption As Exception
            Beep()
            MessageBox.Show("Error: " & exeption.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Appends received text and formats each line this text completes. When units are MPH it
    ''' converts readings, and it counts them, trims the box to 100 lines and scrolls to the end.
    ''' </summary>
    Private Sub Anzeigen(ByVal text As String)
        'Zeile in Textbox aktualisieren
        Dim i As Integer
        Dim line, line2, line3 As String
        Dim PrevLines As Integer = RTextBox1.Lines.Length
        Dim PrevELine As Integer
        Dim d As Integer
        Dim c As Integer


        ' An empty box counts as one line, so the difference below counts only the lines added by
        ' the new text.
        If PrevLines = 0 Then PrevLines = 1
        ' Text an bestehenden Text anhängen
        RTextBox1.AppendText(text)
        'PRüfung der Lines, nach dem hinzufügen der neuen Daten, gibt es eine neue Zeile,
        ' Prevlines (alte Differenz zu Null setzen) muss um ein verringert werden
        '
        PrevLines = CInt(RTextBox1.Lines.Length - PrevLines)
        ' End Line ist die Anzahl der RTEXTBOX Zeilen
        '
        PrevELine = CInt(RTextBox1.Lines.Length)
        For i = 0 To (PrevLines - 1)
            line = RTextBox1.Lines(PrevELine - i - 2)
            ' The line's start is asked of the box: stepping back by line lengths missed the line
            ' breaks (one character on Windows, CR LF under Mono).
            c = RTextBox1.GetFirstCharIndexFromLine(PrevELine - i - 2)
            ' Selects the whole line so the alignment, color and any replacement text below apply
            ' to it alone.
            RTextBox1.SelectionStart = c
            RTextBox1.SelectionLength = Len(line)
            ' Only lines longer than 19 characters that end in "sec" are treated as readings. All
            ' others are shown blue and left-aligned.
            If Len(line) > 19 Then

                If Mid(line, Len(line) - 2) = "sec" Then
                    ' A reading starting with "-" is right-aligned in red; other readings are
                    ' left-aligned in green. Both add one to the record count display.
                    If Mid(line, 1, 1) = "-" Then
                        RTextBox1.SelectionAlignment = HorizontalAlignment.Right
                        RTextBox1.SelectionColor = Color.Red
                        AnzdDatensätze.Text = CInt(AnzdDatensätze.Text) + 1
                        If Einheiten = "MPH" And InStr(line, "km/h") = 0 Then
                            ' In MPH mode, unless the line already shows km/h, the number in
                            ' characters 9 to 10 plus one decimal from character 12 is multiplied
                            ' by 39.37 and rounded. E.g. "12" and "5" give 12.5 * 39.37 = 492.125,
                            ' so 492. The new line keeps characters 1 to 8, adds the number and
                            ' "in ", then the text from character 15 on, and replaces the selected
                            ' line.
                            d = CInt((CSng(Mid(line, 9, 2)) + CSng(Mid(line, 12, 1)) / 10) * 39.37)
                            line2 = Mid(line, 1, 8) & CStr(d) & "in " & Mid(line, 15)
                            RTextBox1.SelectedText = line2
                        End If
                    Else
                        RTextBox1.SelectionAlignment = HorizontalAlignment.Left
                        RTextBox1.SelectionColor = Color.Green
                        AnzdDatensätze.Text = CInt(AnzdDatensätze.Text) + 1
                        If Einheiten = "MPH" And InStr(line, "km/h") = 0 Then
                            ' Same conversion for a reading without the leading "-", so each
                            ' position is one character earlier: digits at 8 to 9, decimal at 11,
                            ' a prefix of 7 and the rest from 14.
                            d = CInt((CSng(Mid(line, 8, 2)) + CSng(Mid(line, 11, 1)) / 10) * 39.37)
                            line3 = Mid(line, 1, 7) & CStr(d) & "in " & Mid(line, 14)
                            RTextBox1.SelectedText = line3
                        End If
                    End If
                Else
                    ' Lines of more than 19 characters that do not end in "sec" are not counted.
                    RTextBox1.SelectionAlignment = HorizontalAlignment.Left
                    RTextBox1.SelectionColor = Color.Blue
                End If
            Else
                RTextBox1.SelectionAlignment = HorizontalAlignment.Left
                RTextBox1.SelectionColor = Color.Blue
            End If
        Next i

        ' Removes the first line and its line break until at most 100 lines remain. The line's
        ' end is asked of the box, as above; the old selection is dropped first, since Mono's box
        ' otherwise selects nothing after the first removal.
        Do Until RTextBox1.Lines.Length <= 100
            RTextBox1.SelectionLength = 0
            RTextBox1.SelectionStart = 0
            RTextBox1.SelectionLength = RTextBox1.GetFirstCharIndexFromLine(1)
            RTextBox1.SelectedText = ""
        Loop

        ' Leaves the caret at the end and scrolls there so the newest output stays visible.
        RTextBox1.SelectionStart = RTextBox1.TextLength
        RTextBox1.ScrollToCaret()

    End Sub
#End Region

#Region "Read Settings"

    ''' <summary>
    ''' Reads stored settings and status from the device and shows them in one summary message:
    ''' record count, date, time and a value after "VO". A settings dump also fills SU, SO and the
    ''' bidirectional check box. The "n" handshake opens the exchange and the "m" exchange closes
    ''' it, as in the download.
    ''' </summary>
    Private Sub ReadSettingsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadSettingsButton.Click
        Dim test As String
        Dim s As String

        Dim geschwind As Integer
        Dim c As String
        Dim i, j As Integer

        ' Schnittstelle öffnen und Daten auslesen
        Try
            Cursor = Cursors.WaitCursor
            If Not (SerialPort1.IsOpen) Then
                SerialPort1.PortName = ComNrBox.Text
                SerialPort1.Open()
                ConnectButton.BackColor = Color.LightGreen
                ConnectButton.Text = SR4txtTrennen
            End If
        Catch exeption As Exception
            MessageBox.Show(SR4txtSchnittstelle1, SR4txtSchnittstelle2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        Try
            ' Same suppression and buffer reset as in the download, without the one-second pause.
            SerialPort1.ReceivedBytesThreshold = 10000
            SerialPort1.DiscardInBuffer()

            i = 0
            Timer1.Enabled = False
            Timer1.Interval = 2500
            Timer1.Enabled = True
            Do
                SerialPort1.Write("n")
                Do Until (SerialPort1.BytesToRead >= 6) Or (Timer1.Enabled = False)
                    Application.DoEvents()
                Loop
                Timer1.Enabled = True
                i = i + 1
            Loop Until SerialPort1.BytesToRead >= 6 Or i = 2

            If SerialPort1.BytesToRead < 6 Then
                MessageBox.Show(SR4txtVerbindungsaufbau2, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            ElseIf SerialPort1.BytesToRead = 6 Then
                test = SerialPort1.ReadExisting
                If test <> "N OK" & vbCrLf Then
                    MessageBox.Show(SR4txtVerbindungsaufbau3, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            Else
                MessageBox.Show(SR4txtVerbindungsaufbau4, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            End If
            '
            '
            '
            SerialPort1.Write("a")
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do Until (SerialPort1.BytesToRead >= 11) Or (Timer1.Enabled = False)
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(SR4txtAnzDS2, SR4txtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            Else
                If SerialPort1.BytesToRead = 11 Then
                    test = SerialPort1.ReadExisting
                    If Mid(test, 1, 3) <> "HEX" Then
                        MessageBox.Show(SR4txtAnzDS3, SR4txtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Try
                    End If
                Else
                    MessageBox.Show(SR4txtAnzDS4, SR4txtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            End If
            test = "&H" & Mid(test, 4, 6)
            ' geschwind here holds the record count, the hex value minus 5, as in the download.
            geschwind = CInt(test) - 5
            AnzdDatensätze.Text = CStr(geschwind)
            s = SR4txtAnzDS1 & ": " & geschwind & vbCrLf
            '
            ' Datum auslesen
            '
            SerialPort1.Write("d")
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do Until (SerialPort1.BytesToRead >= 10) Or (Timer1.Enabled = False)
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(SR4txtAnzDS2, "Date", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            Else
                ' The date reply must be exactly 10 characters with "." as the third. Its first 8
                ' characters go into the summary.
                If SerialPort1.BytesToRead = 10 Then
                    test = SerialPort1.ReadExisting
                    If Mid(test, 3, 1) <> "." Then
                        MessageBox.Show(SR4txtAnzDS3, "Date", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Try
                    End If
                Else
                    MessageBox.Show(SR4txtAnzDS4, "Date", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            End If
            test = Mid(test, 1, 8)
            s = s & SR4txtDatum5 & test & vbCrLf
            '
            ' Zeit auslesen
            '
            SerialPort1.Write("t")
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do Until (SerialPort1.BytesToRead >= 10) Or (Timer1.Enabled = False)
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(SR4txtAnzDS2, "Time", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            Else
                If SerialPort1.BytesToRead = 10 Then
                    test = SerialPort1.ReadExisting
                    ' The time reply must be exactly 10 characters with ":" at positions 3 and 6.
                    ' Its first 8 characters go into the summary.
                    If Mid(test, 3, 1) <> ":" Or Mid(test, 6, 1) <> ":" Then
                        MessageBox.Show(SR4txtAnzDS3, "Time", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Try
                    End If
                Else
                    MessageBox.Show(SR4txtAnzDS4, "Time", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            End If
            test = Mid(test, 1, 8)
            s = s & SR4txtZeit5 & test & vbCrLf
            '
            ' Versionsnummer auslesen
            '
            SerialPort1.Write("v")
            ' "v" and then "e", 100 ms apart, request a settings dump of at least 62 characters.
            ' Unlike the other replies, a longer one is accepted as long as characters 5 to 7 read
            ' "SR4".
            Thread.Sleep(100)
            SerialPort1.Write("e")
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do Until (SerialPort1.BytesToRead >= 62) Or (Timer1.Enabled = False)
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(SR4txtAnzDS2, "VE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            Else
                If SerialPort1.BytesToRead >= 62 Then
                    test = SerialPort1.ReadExisting
                    If Mid(test, 5, 3) <> "SR4" Then
                        MessageBox.Show(SR4txtAnzDS3, "VE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Try
                    End If
                Else
                    MessageBox.Show(SR4txtAnzDS4, "VE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            End If
            '
            ' Untere Geschwindigkeit auslesen
            '
            j = InStr(test, "SU", CompareMethod.Text)
            ' Each value is the three characters starting three after the first match of its
            ' two-letter tag, in any letter case, which leaves one character between tag and
            ' value. If the tag is absent, InStr returns 0 and characters 3 to 5 are taken.
            c = Mid(test, j + 3, 3)
            SU.Text = c
            '
            ' Obere Geschwindigkeit auslesen
            '
            j = InStr(test, "SO", CompareMethod.Text)
            c = Mid(test, j + 3, 3)
            SO.Text = c
            '
            ' Bidirektionaler busbetrieb auslesen
            '
            j = InStr(test, "SN", CompareMethod.Text)
            c = Mid(test, j + 3, 3)
            ' An SN value of 0 clears the check box and any other number sets it. Non-numeric text
            ' throws and ends in the catch below.
            If CInt(c) = 0 Then
                Bidirekt_CheckBox.CheckState = CheckState.Unchecked
            Else
                Bidirekt_CheckBox.CheckState = CheckState.Checked
            End If
            '
            '
            '
            SerialPort1.Write("v")
            Thread.Sleep(100)
            ' "v" and then "o" expect exactly 11 characters beginning with "VO". Characters 5 to 9
            ' are added to the summary after SR4txtSpannung.
            SerialPort1.Write("o")
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do Until (SerialPort1.BytesToRead >= 11) Or (Timer1.Enabled = False)
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(SR4txtAnzDS2, "VO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            Else
                If SerialPort1.BytesToRead = 11 Then
                    test = SerialPort1.ReadExisting
                    If Mid(test, 1, 2) <> "VO" Then
                        MessageBox.Show(SR4txtAnzDS3, "VO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Try
                    End If
                Else
                    MessageBox.Show(SR4txtAnzDS4, "VO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            End If
            test = Mid(test, 5, 5)
            s = s & SR4txtSpannung & test & vbCrLf
            ' Shown only when every query succeeded; any failure ends at its own message instead.
            MessageBox.Show(s, "Garlavo BT Comm", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch exeption As Exception
            Beep()
            MessageBox.Show("Error: " & exeption.ToString)
        End Try
        Cursor = Cursors.Default

        ' Closing "m" exchange and threshold reset, as at the end of the download.
        i = 0
        Timer1.Enabled = False
        Timer1.Interval = 2500
        Timer1.Enabled = True
        Do
            SerialPort1.Write("m")
            Do Until (SerialPort1.BytesToRead >= 6) Or (Timer1.Enabled = False)
                Application.DoEvents()
            Loop
            Timer1.Enabled = True
            i = i + 1
        Loop Until SerialPort1.BytesToRead >= 6 Or i = 2

        If SerialPort1.BytesToRead < 6 Then
            MessageBox.Show(SR4txtVerbindungsaufbau2, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SerialPort1.ReceivedBytesThreshold = 1
            Exit Sub
        ElseIf SerialPort1.BytesToRead = 6 Then
            test = SerialPort1.ReadExisting
            If test <> "M OK" & vbCrLf Then
                MessageBox.Show(SR4txtVerbindungsaufbau3, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            MessageBox.Show(SR4txtVerbindungsaufbau4, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        SerialPort1.ReceivedBytesThreshold = 1
    End Sub
#End Region

#Region "Upload Settings"

    ''' <summary>
    ''' Writes the PC's time and date, the two speed values and the bidirectional flag to the device
    ''' in six steps. It checks the echoed reply after each step and stops at the first mismatch.
    ''' The "m" exchange runs afterwards in every case.
    ''' </summary>
    Private Sub UploadSettingsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadSettingsButton.Click
        Dim geschwind As String
        Dim datum, zeit, c As String
        Dim j As Integer
        Dim Speed As String
        Dim test As String

        ' Eingabewerte prüfen
        '
        Try
            ' Both fields must parse as decimals from 0 to 255. Text that does not parse throws
            ' and gets the same message.
            If (CDec(SU.Text) < CDec(0)) Or (CDec(SU.Text) > CDec(255)) Or (CDec(SO.Text) < CDec(0)) Or (CDec(SO.Text) > CDec(255)) Then
                MessageBox.Show(SR4txtWerte2, SR4txtWerte1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Catch exeption As Exception
            MessageBox.Show(SR4txtWerte2, SR4txtWerte1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        '
        ' Schnittstelle öffnen und Daten auslesen
        '
        Try
            Cursor = Cursors.WaitCursor
            ' Connect also reads the record count and sets the threshold back to 1 before the
            ' exchange below. It shows its own message when the port does not open.
            If Not (SerialPort1.IsOpen) Then Connect()
            If Not (SerialPort1.IsOpen) Then
                Cursor = Cursors.Default
                Exit Sub
            End If
        Catch exeption As Exception
            MessageBox.Show(SR4txtSchnittstelle1, SR4txtSchnittstelle2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cursor = Cursors.Default
            Exit Sub
        End Try

        Try
            Progress.Show()
            Progress.Label1.Text = "1/6"
            Progress.ProgressBar1.Value = 0
            Progress.Refresh()
            ' If Connect ran above, it left the threshold at 1, so it is raised again before the
            ' handshake.
            SerialPort1.ReceivedBytesThreshold = 10000
            SerialPort1.DiscardInBuffer()
            Thread.Sleep(1000)

            j = 0
            Timer1.Enabled = False
            Timer1.Interval = 2500
            Timer1.Enabled = True
            Do
                SerialPort1.Write("n")
                Do Until (SerialPort1.BytesToRead >= 6) Or (Timer1.Enabled = False)
                    Application.DoEvents()
                Loop
                Timer1.Enabled = True
                j = j + 1
            Loop Until SerialPort1.BytesToRead >= 6 Or j = 2

            If SerialPort1.BytesToRead < 6 Then
                MessageBox.Show(SR4txtVerbindungsaufbau2, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            ElseIf SerialPort1.BytesToRead = 6 Then
                test = SerialPort1.ReadExisting
                If test <> "N OK" & vbCrLf Then
                    MessageBox.Show(SR4txtVerbindungsaufbau3, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            Else
                MessageBox.Show(SR4txtVerbindungsaufbau4, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            End If
            '
            ' Uhrzeit schreiben
            '
            Progress.Label1.Text = "2/6"
            ' The step values 100/6 to 500/6 are rounded when stored, giving 17, 33, 50, 67 and
            ' 83.
            Progress.ProgressBar1.Value = 100 / 6
            Progress.Refresh()

            ' Only hours and minutes are sent, so the device echoes the time with seconds as
            ' ":00".
            zeit = Now.ToString("HH:mm")
            datum = Now.ToString("dd.MM.yy")
            ' The time is set with "s", "t", then hour and minute as two digits each, with pauses
            ' between. E.g. 14:05 must come back as "ST14:05", CR LF, "14:05:00", CR LF, which is
            ' 19 characters.
            SerialPort1.Write("s")
            Thread.Sleep(100)
            SerialPort1.Write("t")
            Thread.Sleep(100)
            SerialPort1.Write(Mid(zeit, 1, 2))
            Thread.Sleep(200)
            SerialPort1.Write(Mid(zeit, 4, 2))
            '
            ' Quittung lesen
            '
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do Until (SerialPort1.BytesToRead >= 19) Or (Timer1.Enabled = False)
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(SR4txtZeit2, SR4txtZeit1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            Else
                If SerialPort1.BytesToRead = 19 Then
                    test = SerialPort1.ReadExisting
                    If test <> "ST" & zeit & vbCrLf & zeit & ":00" & vbCrLf Then
                        MessageBox.Show(SR4txtZeit3, SR4txtZeit1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Try
                    End If
                Else
                    MessageBox.Show(SR4txtZeit4, SR4txtZeit1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            End If
            '
            ' Datum schreiben
            '
            Progress.Label1.Text = "3/6"
            Progress.ProgressBar1.Value = 200 / 6
            Progress.Refresh()
            SerialPort1.Write("s")
            Thread.Sleep(100)
            SerialPort1.Write("d")
            Thread.Sleep(100)
            ' The date in "dd.MM.yy" goes out as day, month and two-digit year. The 22-character
            ' reply must be "SD" and the date, CR LF, the date again, CR LF.
            SerialPort1.Write(Mid(datum, 1, 2))
            Thread.Sleep(200)
            SerialPort1.Write(Mid(datum, 4, 2))
            Thread.Sleep(200)
            SerialPort1.Write(Mid(datum, 7, 2))
            '
            ' Quittung lesen
            '
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do Until (SerialPort1.BytesToRead >= 22) Or (Timer1.Enabled = False)
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(SR4txtDatum2, SR4txtDatum1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            Else
                If SerialPort1.BytesToRead = 22 Then
                    test = SerialPort1.ReadExisting
                    If test <> "SD" & Mid(datum, 1, 8) & vbCrLf & Mid(datum, 1, 8) & vbCrLf Then
                        MessageBox.Show(SR4txtDatum3, SR4txtDatum1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Try
                    End If
                Else
                    MessageBox.Show(SR4txtDatum4, SR4txtDatum1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            End If
            '
            ' Untere Geschwindigkeit schreiben
            '
            Progress.Label1.Text = "4/6"
            Progress.ProgressBar1.Value = 300 / 6
            Progress.Refresh()
            ' The value is split into a hundreds digit, a tens digit and the field's last
            ' character. E.g. "125" gives 1, 2 and "5", sent as "s", "u1", "25"; "7" gives 0, 0
            ' and "7", sent as "u0", "07". The 11-character reply must be "SU" plus those three
            ' digits, CR LF, "OK", CR LF.
            c = Int(CDec(SU.Text) / 100)
            Speed = Int((CDec(SU.Text) - c * 100) / 10)
            geschwind = Microsoft.VisualBasic.Right(SU.Text, 1)
            SerialPort1.Write("s")
            Thread.Sleep(100)
            SerialPort1.Write("u" & c)
            Thread.Sleep(100)
            SerialPort1.Write(Speed & geschwind)
            '
            ' Quittung lesen
            '
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do Until (SerialPort1.BytesToRead >= 11) Or (Timer1.Enabled = False)
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(SR4txtSU2, SR4txtSU1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            Else
                If SerialPort1.BytesToRead = 11 Then
                    test = SerialPort1.ReadExisting
                    If test <> "SU" & c & Speed & geschwind & vbCrLf & "OK" & vbCrLf Then
                        MessageBox.Show(SR4txtSU3, SR4txtSU1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Try
                    End If
                Else
                    MessageBox.Show(SR4txtSU4, SR4txtSU1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            End If
            '
            ' Obere Geschwindigkeit schreiben
            '
            Progress.Label1.Text = "5/6"
            Progress.ProgressBar1.Value = 400 / 6
            Progress.Refresh()
            ' Upper value: the same split and reply check, with "o" and "SO".
            c = Int(CDec(SO.Text) / 100)
            Speed = Int((CDec(SO.Text) - c * 100) / 10)
            geschwind = Microsoft.VisualBasic.Right(SO.Text, 1)
            SerialPort1.Write("s")
            Thread.Sleep(100)
            SerialPort1.Write("o" & c)
            Thread.Sleep(100)
            SerialPort1.Write(Speed & geschwind)
            '
            ' Quittung lesen
            '
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do Until (SerialPort1.BytesToRead >= 11) Or (Timer1.Enabled = False)
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(SR4txtSO2, SR4txtSO1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            Else
                If SerialPort1.BytesToRead = 11 Then
                    test = SerialPort1.ReadExisting
                    If test <> "SO" & c & Speed & geschwind & vbCrLf & "OK" & vbCrLf Then
                        MessageBox.Show(SR4txtSO3, SR4txtSO1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Try
                    End If
                Else
                    MessageBox.Show(SR4txtSO4, SR4txtSO1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            End If
            '
            ' Bidirektionalen Bus Datenerfassung programmieren
            '
            Progress.Label1.Text = "6/6"
            Progress.ProgressBar1.Value = 500 / 6
            Progress.Refresh()
            ' Sends "s" and then "n1" or "n0" depending on the check box. A 9-character reply of
            ' "SN1" or "SN0" followed by CR LF, "OK", CR LF is accepted.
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
            Do Until (SerialPort1.BytesToRead >= 9) Or (Timer1.Enabled = False)
                Application.DoEvents()

            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(SR4txtSN2, SR4txtSN1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Try
            Else
                If SerialPort1.BytesToRead = 9 Then
                    test = SerialPort1.ReadExisting
                    If test <> "SN1" & vbCrLf & "OK" & vbCrLf And test <> "SN0" & vbCrLf & "OK" & vbCrLf Then
                        MessageBox.Show(SR4txtSN3, SR4txtSN1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Try
                    End If
                Else
                    MessageBox.Show(SR4txtSN4, SR4txtSN1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
            End If
            ' The bar is filled only after all six steps passed.
            Progress.ProgressBar1.Value = 100
            Progress.Refresh()

        Catch exeption As Exception
            Beep()
            MessageBox.Show("Error: " & exeption.ToString)
        End Try
        Cursor = Cursors.Default
        Progress.Close()

        ' Closing "m" exchange, as in the other routines; every way out of it leaves the threshold
        ' at 1.
        j = 0
        Timer1.Enabled = False
        Timer1.Interval = 2500
        Timer1.Enabled = True
        Do
            SerialPort1.Write("m")
            Do Until (SerialPort1.BytesToRead >= 6) Or (Timer1.Enabled = False)
                Application.DoEvents()
            Loop
            Timer1.Enabled = True
            j = j + 1
        Loop Until SerialPort1.BytesToRead >= 6 Or j = 2

        If SerialPort1.BytesToRead < 6 Then
            MessageBox.Show(SR4txtVerbindungsaufbau2, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SerialPort1.ReceivedBytesThreshold = 1
            Exit Sub
        ElseIf SerialPort1.BytesToRead = 6 Then
            test = SerialPort1.ReadExisting
            If test <> "M OK" & vbCrLf Then
                MessageBox.Show(SR4txtVerbindungsaufbau3, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            MessageBox.Show(SR4txtVerbindungsaufbau4, SR4txtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        SerialPort1.ReceivedBytesThreshold = 1
    End Sub

#End Region 'Upload Settings

End Class
