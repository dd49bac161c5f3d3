' Runs one configuration session with a device on a serial port from a single form. The steps are
' a handshake, a record-count query, an optional binary download into a user-chosen file, an
' optional memory erase, and then setting the clock, the date, an SU value and a bidirectional
' flag. StartButton_Click performs every step in order on the UI thread, sending short commands
' and polling until a reply of exact length arrives or Timer1 expires. Timer1 works as a one-shot
' timeout flag because its Tick handler disables it, and the polling loops call DoEvents so that
' Tick can run. Each confirmed step shows a status indicator, which disconnect hides again when
' the port selection changes.
#Region "Imports"
Imports System.Threading
Imports System.IO
#End Region

Public Class SP_Flash

    ''' <summary>
    ''' Exits the whole application, not only this form, when the window closes.
    ''' </summary>
    Private Sub SP_Flash_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Application.Exit()

    End Sub

    ''' <summary>
    ''' Any error here is skipped, so a machine with no serial ports still opens the form even
    ''' though selecting index 0 of an empty list fails.
    ''' </summary>
    Private Sub SP_Flash_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        'Sprache laden
        SPFlash_Sprachmodul.SP_Flash_Sprache_laden()

        ' Keeps the localized stop caption so disconnect can restore it after a session has
        ' replaced it with the close caption.
        SPFlashtxtStop1 = StopButton.Text

        'Aktuelle Zeit und Datum einsetzen
        Uhrzeit.text = FormatDateTime(Now, DateFormat.LongTime)
        Datum.text = FormatDateTime(Now, DateFormat.ShortDate)

        Dim item As String

        'Combobox mit vorhandenen COM-Ports füllen
        For Each item In My.Computer.Ports.SerialPortNames
            ' Rebuilds each name as "COM" plus only the digits after the first three characters,
            ' so a reported name like "COM12x" is listed as "COM12".
            Dim ziffern() As Char = item.Substring(3).ToCharArray()
            Dim zeichen As String = "COM"
            For Each zeichenteil As Char In ziffern
                If Char.IsDigit(zeichenteil) Then
                    zeichen = zeichen + zeichenteil.ToString
                End If
            Next
            ComNrBox.Items.Add(zeichen)
        Next item

        ' COMPort is shared state set outside this form; setting the box's Text or SelectedIndex
        ' normally raises the change events, so disconnect runs during load and leaves Start
        ' enabled and Stop disabled.
        If COMPort <> "" Then

            SerialPort1.PortName = COMPort
            ComNrBox.Text = COMPort

        Else

            ComNrBox.SelectedIndex = 0

        End If

    End Sub

    ''' <summary>
    ''' Each step waits for a reply of one exact length and compares it with an expected string; on
    ''' a mismatch or timeout it shows a localized message and jumps to ENDE, which closes the port.
    ''' Errors go to three handlers in turn: invalid input, port opening, and from BT_Aufbaubeginn
    ''' on PROGRAMM_Ausnahme, which beeps and resumes with the next statement.
    ''' </summary>
    Private Sub StartButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StartButton.Click

        Dim titeltext As String
        Dim outgeschw, outgeschw4 As String
        Dim bytes() As Byte
        Dim DZbytes() As Byte
        Dim dateinummer As Short
        Dim anzdateien As Integer
        Dim anzbytes As Short
        Dim meldungsbyte(10) As Byte
        Dim i As Integer
        Dim down As DialogResult
        Dim abbrech As Boolean

        'nur wenn 0 <= Wert <= 200
        On Error GoTo Ungültige_Werte
        ' A non-numeric SU text makes CDec fail and jumps straight to Ungültige_Werte, and an
        ' out-of-range value falls through to it; only values from 0 to 200 reach OK1.
        If CDec(SU.Text) < 0 Or CDec(SU.Text) > 200 Then
        Else
            GoTo OK1
        End If
Ungültige_Werte:
        MessageBox.Show(SPFlashtxtSchwellen1, SPFlashtxtSchwellen2, _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        GoTo ENDE
OK1:

        On Error GoTo SERIAL_Ausnahme  'ab hier alle Fehler abfangen

        Cursor = Cursors.WaitCursor

        ' abbrech becomes True only when the download sees its end marker.
        abbrech = 0

        ' An already open port keeps its name; otherwise the box's text is used, and a bad name or
        ' busy port lands at SERIAL_Ausnahme.
        If Not SerialPort1.IsOpen() Then
            SerialPort1.PortName = ComNrBox.Text
            SerialPort1.Open() 'öffnet COM-Port
        End If

        GoTo BT_Aufbaubeginn

SERIAL_Ausnahme:
        MessageBox.Show(SPFlashtxtSchnittstelle1, SPFlashtxtSchnittstelle2, _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        GoTo ENDE

BT_Aufbaubeginn:

        On Error GoTo PROGRAMM_Ausnahme

        ' Start stays disabled after the session ends; only disconnect, run by changing the port
        ' selection, enables it again.
        StartButton.Enabled = False
        StopButton.Enabled = True

        Dim count As Integer

        ' Stale input is dropped because every step below decides by the exact BytesToRead count,
        ' which leftover bytes would throw off.
        SerialPort1.DiscardInBuffer()

        Thread.Sleep(1000)

        Dim s As String

        'Verbindung mit Garlavo Gerät aufbauen
        count = 0  'counter

        ' Disabling before setting Interval and enabling again restarts the countdown; Timer1_Tick
        ' then clears Enabled, which the loops read as the timeout.
        Timer1.Enabled = False
        Timer1.Interval = 2500

        Timer1.Enabled = True

        ' Sends "n" at most twice, each attempt waiting up to 2.5 seconds for six bytes; the timer
        ' is re-enabled after each try so the second attempt gets its own window.
        Do

            SerialPort1.Write("n")

            Do While SerialPort1.BytesToRead < 6 And Timer1.Enabled
                Application.DoEvents()  ' Yield to other processes.
            Loop

            Timer1.Enabled = True

            count = count + 1

        Loop While SerialPort1.BytesToRead < 6 And count < 2

        If SerialPort1.BytesToRead < 6 Then
            MessageBox.Show(SPFlashtxtVerbindungsaufbau2, SPFlashtxtVerbindungsaufbau1, _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else

            ' Exactly six bytes must read "N OK" plus CR LF; more than six bytes gives a separate
            ' message.
            If SerialPort1.BytesToRead = 6 Then

                s = SerialPort1.ReadExisting

                If s <> "N OK" & vbCrLf Then

                    MessageBox.Show(SPFlashtxtVerbindungsaufbau3, SPFlashtxtVerbindungsaufbau1, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    GoTo ENDE

                End If
            Else
                MessageBox.Show(SPFlashtxtVerbindungsaufbau4, SPFlashtxtVerbindungsaufbau1, _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                GoTo ENDE

            End If

            'Anzahl der Datensätze im Speicher ausgeben.

            SerialPort1.Write("a")

            ' After the "a" query, waits up to 3 seconds for an 11-byte reply.
            Timer1.Enabled = False
            Timer1.Interval = 3000

            Timer1.Enabled = True

            Do While SerialPort1.BytesToRead < 11 And Timer1.Enabled
                Application.DoEvents()  ' Yield to other processes.
            Loop

            If Timer1.Enabled = False Then  'Timer abgelaufen

                MessageBox.Show(SPFlashtxtAnzDS2, SPFlashtxtAnzDS1, _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                GoTo ENDE

            Else
                If SerialPort1.BytesToRead = 11 Then

                    s = SerialPort1.ReadExisting

                    ' The reply must start with "HEX", and characters 4 to 9 are taken as six hex
                    ' digits.
                    If Mid(s, 1, 3) <> "HEX" Then

                        MessageBox.Show(SPFlashtxtAnzDS3, SPFlashtxtAnzDS1, _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        GoTo ENDE

                    End If

                Else

                    MessageBox.Show(SPFlashtxtAnzDS4, SPFlashtxtAnzDS1, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    GoTo ENDE

                End If

                ' Prefixing "&H" lets CInt parse the hex digits, so "HEX00001A" followed by CR LF
                ' gives 26 records.
                s = "&H" & (Mid(s, 4, 6))

                AnzdDatensätze.text = CInt(s)
                AnzdDatensätze.Visible = True

            End If

            'Datentransfer zum PC
            Dim Dateiname As String

            If DUE_überspringen.Checked = False Then

                ' Define der Speicherdateityp
                Do

                    ' Loops until a usable name is chosen: Cancel in the dialog or in the
                    ' overwrite prompt ends the session, No shows the dialog again, and Yes or a
                    ' new file name continue at Ordnexist.
                    CommonDialog1.filename = SPFlashtxtneu 'init filename

                    CommonDialog1.filter = SPFlashtxtDateien

                    If CommonDialog1.ShowDialog() = DialogResult.OK Then

                        If File.Exists(CommonDialog1.FileName) Then
                            ' Meldung senden durch erneuten Speichervorgang 
                            ' selben Dateiname würde wiedrüberschrieben
                            down = MessageBox.Show(SPFlashtxtersetzen1 & CommonDialog1.FileName & SPFlashtxtersetzen2, _
                                                   "Garlavo GRS", _
                                                   MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)

                            If down = DialogResult.Cancel Then
                                GoTo ENDE
                            ElseIf down = DialogResult.Yes Then
                                Exit Do
                            End If
                        Else
                            GoTo Ordnexist
                        End If
                    Else
                        GoTo ENDE
                    End If
                Loop

Ordnexist:

                DUEProgressBar.visible = True

                ' Data lands first in a fixed temp file, cleared beforehand, and is copied to the
                ' chosen file only after the transfer.
                Dateiname = System.IO.Path.GetTempPath() & "SRABT.tmp"

                If System.IO.File.Exists(Dateiname) Then
                    My.Computer.FileSystem.DeleteFile(Dateiname)
                End If

                'Datei wird zur Übertragung gesendet

                dateinummer = FreeFile()

                FileOpen(dateinummer, Dateiname, OpenMode.Binary)

                ' Only the first element, the byte value 21, is sent to request the data.
                ReDim bytes(1)
                bytes(0) = 21
                'Datei bis einschließlich 20 erhalten. Meßdaten

                SerialPort1.Write(bytes, 0, 1)

                Timer1.Enabled = False
                ' Waits up to 5 seconds for the first byte; without one the temp file is just
                ' closed and the timeout message below appears.
                Timer1.Interval = 5000
                Timer1.Enabled = True

                Do While Timer1.Enabled = True And SerialPort1.BytesToRead < 1
                    Application.DoEvents()
                Loop
                If SerialPort1.BytesToRead > 0 Then
                    Timer1.Enabled = False
                    ' From here the transfer ends either on the end marker or after 3 seconds with
                    ' no new bytes, since each chunk read restarts the 3-second timer.
                    Timer1.Interval = 3000

                    Timer1.Enabled = True

                    Do While Timer1.Enabled = True

                        Do While SerialPort1.BytesToRead <> 0

                            anzdateien = SerialPort1.BytesToRead

                            ' Reads everything currently buffered as one chunk and appends it
                            ' unchanged to the temp file.
                            ReDim DZbytes(anzdateien - 1)

                            anzbytes = SerialPort1.Read(DZbytes, 0, anzdateien)

                            FilePut(dateinummer, DZbytes)

                            ' meldungsbyte(1..10) holds the last ten bytes received so far, oldest
                            ' first, with zeros before ten have arrived and index 0 unused. A
                            ' short chunk shifts the older bytes left and appends the new ones:
                            ' with 3 new bytes, old entries 4..10 move to 1..7 and the chunk fills
                            ' 8..10. A chunk of ten or more bytes just supplies its final ten.
                            If anzbytes < 10 Then

                                For i = anzbytes + 1 To 10

                                    meldungsbyte(i - anzbytes) = meldungsbyte(i)

                                Next

                                For i = 1 To anzbytes

                                    meldungsbyte(10 - anzbytes + i) = DZbytes(i - 1)

                                Next

                            Else
                                For i = 1 To 10

                                    meldungsbyte(11 - i) = DZbytes(anzbytes - i)

                                Next

                            End If

                            ' Ten consecutive bytes of value 26 at the end of the stream mark the
                            ' end of the transfer, even when they arrive split across chunks.
                            If meldungsbyte(1) = 26 And meldungsbyte(2) = 26 And meldungsbyte(3) = 26 And meldungsbyte(4) = 26 And meldungsbyte(5) = 26 And meldungsbyte(6) = 26 And meldungsbyte(7) = 26 And meldungsbyte(8) = 26 And meldungsbyte(9) = 26 And meldungsbyte(10) = 26 Then
                                abbrech = True
                            End If

                            Timer1.Enabled = False
                            Timer1.Interval = 3000
                            Timer1.Enabled = True

                        Loop

                        System.Windows.Forms.Application.DoEvents()

                        ' Progress is the file length divided by 5 and by the record count plus 2,
                        ' then scaled by 99.5; 250 bytes with 98 records gives 250 / 5 / 100 *
                        ' 99.5 = 49.75, shown as 50.
                        DUEProgressBar.Value = CInt(LOF(dateinummer) / 5 / (CDbl(AnzdDatensätze.text) + 2) * 99.5)

                        ' Leaving on the marker keeps Timer1 running, which the check after the
                        ' copy treats as success.
                        If abbrech = True Then
                            Exit Do
                        End If

                    Loop

                    FileClose(dateinummer)
                    ' A failed copy reports the error with the temp path and ends the session; on
                    ' success the normal handler is restored and the temp file is deleted.
                    On Error Resume Next
                    FileCopy(Dateiname, CommonDialog1.filename)
                    If Err.Number <> 0 Then
                        MessageBox.Show(Err.Description & vbCrLf & Dateiname, "Garlavo SRA", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        GoTo ENDE
                    End If
                    On Error GoTo PROGRAMM_Ausnahme
                    Kill(Dateiname)
                Else
                    FileClose(dateinummer)
                End If
                ' Timer1 is off only when the first byte never came or the stream went quiet for 3
                ' seconds without the end marker; in the second case the data has already been
                ' copied before this message appears.
                If Timer1.Enabled = False Then

                    MessageBox.Show(SPFlashtxtDUE1, "Garlavo SRA", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Hand)

                    GoTo ENDE

                End If

            End If  'DUE aktiviert ?

            'löschen aller Datensätze

            If Speicher_löschen.Checked = True Then

                '2 mal l senden weil das erste l sonst nicht übernommen wird
                SerialPort1.Write("l")

                ' The pause separates the two "l" commands so the device receives them one after
                ' the other.
                Thread.Sleep(100)

                SerialPort1.Write("l")

                'auf OK warten.

                Timer1.Enabled = False
                Timer1.Interval = 3000

                Timer1.Enabled = True

                Do While SerialPort1.BytesToRead < 8 And Timer1.Enabled
                    Application.DoEvents()  ' Yield to other processes.
                Loop

                If Timer1.Enabled = False Then

                    MessageBox.Show(SPFlashtxtLL2, SPFlashtxtLL1, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    GoTo ENDE

                Else
                    ' Expects exactly 8 bytes: "L?" and "OK", each followed by CR LF.
                    If SerialPort1.BytesToRead = 8 Then

                        s = SerialPort1.ReadExisting

                        If s = "L?" & vbCrLf & "OK" & vbCrLf Then
                            Me.memoryok.Visible = True
                        Else
                            MessageBox.Show(SPFlashtxtLL3, SPFlashtxtLL1, _
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                            GoTo ENDE
                        End If

                    Else

                        MessageBox.Show(SPFlashtxtLL4, SPFlashtxtLL1, _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        GoTo ENDE

                    End If

                End If

            End If

            'Zeit einstellen

            Dim jetztZeit, jetztDatum As String

            ' Time and date are read once, so the values sent and the echoes expected stay the
            ' same across the steps.
            jetztZeit = Now.ToString("HH:mm")
            jetztDatum = Now.ToString("dd.MM.yy")

            ' Sends command "s" and subcommand "t", then hours and minutes as two two-digit
            ' strings, with 100 ms pauses in between.
            SerialPort1.Write("s")

            Thread.Sleep(100)

            SerialPort1.Write("t")

            Thread.Sleep(100)

            SerialPort1.Write(Mid(jetztZeit, 1, 2))

            Thread.Sleep(100)

            SerialPort1.Write(Mid(jetztZeit, 4, 2))

            Timer1.Enabled = False
            Timer1.Interval = 3000

            Timer1.Enabled = True

            Do While SerialPort1.BytesToRead < 16 And Timer1.Enabled
                Application.DoEvents()  ' Yield to other processes.
            Loop

            If Timer1.Enabled = False Then

                MessageBox.Show(SPFlashtxtZeit2, SPFlashtxtZeit1, _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                GoTo ENDE

            Else
                If SerialPort1.BytesToRead = 16 Then

                    s = SerialPort1.ReadExisting

                    ' For 14:05 the expected 16 bytes are "ST14:05", CR LF, "14:05", CR LF.
                    If s = "ST" & jetztZeit & vbCrLf & jetztZeit & vbCrLf Then
                        Me.Timeok.Visible = True

                    Else
                        MessageBox.Show(SPFlashtxtZeit3, SPFlashtxtZeit1, _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        GoTo ENDE

                    End If

                Else
                    MessageBox.Show(SPFlashtxtZeit4, SPFlashtxtZeit1, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    GoTo ENDE

                End If

            End If

            'Datum einstellen

            SerialPort1.Write("s")

            Thread.Sleep(100)

            SerialPort1.Write("d")

            Thread.Sleep(100)

            ' Day, month and two-digit year are taken from the "dd.MM.yy" text and sent as
            ' separate strings.
            SerialPort1.Write(Mid(jetztDatum, 1, 2))

            Thread.Sleep(100)

            SerialPort1.Write(Mid(jetztDatum, 4, 2))

            Thread.Sleep(100)

            SerialPort1.Write(Mid(jetztDatum, 7, 2))

            Timer1.Enabled = False
            Timer1.Interval = 3000

            Timer1.Enabled = True

            Do While SerialPort1.BytesToRead < 22 And Timer1.Enabled
                Application.DoEvents()  ' Yield to other processes.
            Loop

            If Timer1.Enabled = False Then

                MessageBox.Show(SPFlashtxtDatum2, SPFlashtxtDatum1, _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                GoTo ENDE

            Else

                If SerialPort1.BytesToRead = 22 Then

                    s = SerialPort1.ReadExisting

                    ' The echo is "SD", the full eight-character date, CR LF, the date again and
                    ' CR LF, 22 bytes in all.
                    If s = "SD" & Mid(jetztDatum, 1, 8) & vbCrLf & Mid(jetztDatum, 1, 8) & vbCrLf Then
                        Me.dateok.Visible = True

                    Else

                        MessageBox.Show(SPFlashtxtDatum3, SPFlashtxtDatum1, _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        GoTo ENDE
                    End If

                Else

                    MessageBox.Show(SPFlashtxtDatum4, SPFlashtxtDatum1, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    GoTo ENDE

                End If

            End If

            ' Splits SU into its hundreds digit, its tens digit and the last character of the
            ' text. For "150" this sends "u1" then "50" and expects "SU150", CR LF, "OK", CR LF,
            ' 11 bytes; for "7" it sends "u0" then "07".
            titeltext = Int(CDec(SU.Text) / 100)
            outgeschw = Int((CDec(SU.Text) - titeltext * 100) / 10)
            outgeschw4 = Strings.Right(SU.text, 1)

            'SU Wert senden
            SerialPort1.Write("s")

            Thread.Sleep(100)

            SerialPort1.Write("u" & titeltext)

            Thread.Sleep(100)

            SerialPort1.Write(outgeschw & outgeschw4)

            Timer1.Enabled = False
            Timer1.Interval = 3000

            Timer1.Enabled = True

            Do While SerialPort1.BytesToRead < 11 And Timer1.Enabled
                Application.DoEvents()  ' Yield to other processes.
            Loop

            If Timer1.Enabled = False Then

                MessageBox.Show(SPFlashtxtSU2, SPFlashtxtSU1, _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                GoTo ENDE

            Else

                If SerialPort1.BytesToRead = 11 Then

                    s = SerialPort1.ReadExisting

                    If s = "SU" & titeltext & outgeschw & outgeschw4 & vbCrLf & "OK" & vbCrLf Then
                        Me.suok.Visible = True

                    Else

                        MessageBox.Show(SPFlashtxtSU3, SPFlashtxtSU1, _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        GoTo ENDE
                    End If
                Else

                    MessageBox.Show(SPFlashtxtSU4, SPFlashtxtSU1, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    GoTo ENDE

                End If

            End If

            'Bidirekt Wert senden

            If Bidirekt_CheckBox.Checked = True Then

                ' The checkbox chooses "n1" or "n0" after "s"; either 9-byte echo, "SN1" or "SN0"
                ' followed by "OK", is accepted.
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

            Do While SerialPort1.BytesToRead < 9 And Timer1.Enabled

                Application.DoEvents()  ' Yield to other processes.

            Loop

            ' A timeout here only shows a message; control still reaches ENDE because no step
            ' follows.
            If Timer1.Enabled = False Then

                MessageBox.Show(SPFlashtxtSN2, SPFlashtxtSN1, _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Else

                If SerialPort1.BytesToRead = 9 Then

                    s = SerialPort1.ReadExisting

                    If s = "SN1" & vbCrLf & "OK" & vbCrLf Or s = "SN0" & vbCrLf & "OK" & vbCrLf Then
                        Me.SNok.Visible = True

                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True

                        ' After the last step succeeds, waits about 3 seconds before the port is
                        ' closed.
                        Do While Timer1.Enabled = True 'ca. 3 sekunden warten
                            Application.DoEvents()
                        Loop

                        Timer1.Enabled = False

                    Else

                        MessageBox.Show(SPFlashtxtSN3, SPFlashtxtSN1, _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        GoTo ENDE

                    End If

                Else

                    MessageBox.Show(SPFlashtxtSN4, SPFlashtxtSN1, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    GoTo ENDE

                End If

            End If

        End If

' Every exit path runs here, success included: the port is closed and the stop button gets the
' close caption.
ENDE:
        On Error Resume Next
        Cursor = Cursors.Default

        If SerialPort1.IsOpen = True Then SerialPort1.Close() 'schließt COM-Port
        StopButton.Text = SPFlashtxtschliessen
        Exit Sub

' Resuming with the next statement means a runtime error in a protocol step does not end the
' session, and the code after the failing statement still runs.
PROGRAMM_Ausnahme:

        Beep()
        Resume Next  'Code fortsetzen

    End Sub

    ''' <summary>
    ''' Stops any pending timeout, closes the port and closes the form, which through FormClosed
    ''' ends the application.
    ''' </summary>
    Sub StopButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StopButton.Click

        On Error Resume Next

        Timer1.Enabled = False

        If SerialPort1.IsOpen = True Then SerialPort1.Close() 'schließt COM-Port

        Me.Close()

    End Sub

    ''' <summary>
    ''' Turning itself off makes Timer1 one-shot, and the polling loops read Enabled = False as a
    ''' timeout.
    ''' </summary>
    Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        Timer1.Enabled = False

    End Sub


    Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick

        'Zeit und Datum aktualisieren
        'Zeitanzeige wird jede sekunde aktualisiert
        Me.Uhrzeit.Text = FormatDateTime(Now, DateFormat.LongTime)
        Me.Datum.Text = FormatDateTime(Now, DateFormat.ShortDate)

    End Sub

    ''' <summary>
    ''' Both list selection and typed text can change the port, so each event resets the session
    ''' state.
    ''' </summary>
    Private Sub ComNrBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComNrBox.SelectedIndexChanged

        disconnect()

    End Sub

    Private Sub ComNrBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComNrBox.TextChanged

        disconnect()

    End Sub

    ''' <summary>
    ''' Returns the form to its ready state: port closed, Start enabled, Stop disabled with its
    ''' original caption, and all five confirmations hidden, so the next session starts from
    ''' scratch.
    ''' </summary>
    Private Sub disconnect()

        SerialPort1.Close()

        StartButton.Enabled = True
        StopButton.Enabled = False
        StopButton.Text = SPFlashtxtStop1

        Timeok.Visible = False
        dateok.Visible = False
        suok.Visible = False
        memoryok.Visible = False
        SNok.Visible = False

    End Sub

End Class
