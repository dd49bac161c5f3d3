Partial Public Class SPuni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Between fragments the method sleeps, and inside every wait loop it calls
    ''' Application.DoEvents so the form keeps processing messages. Every failure path ends at
    ''' Exit_Sub and the method returns normally after its message box, so a caller gets no success
    ''' or failure value to check.
    ''' </summary>
    Public Sub UploadSettings()
        ' For each zone, Zeilz1 to Zeilz5 hold how long ago its start time passed relative to the
        ' minute captured in the clock step. TimeSpan.MaxValue marks a zone that must not win the
        ' selection in Bildwahl.
        Dim Zeilz1, Zeilz2, Zeilz3, Zeilz4, Zeilz5 As TimeSpan
        ' ZeitBit1 is only ever set to the base 2. During the handshake ZeitBit2 counts attempts,
        ' and in the zone steps it is the list index. ZeitBit3 collects a zone's weekday bit mask.
        Dim ZeitBit1, ZeitBit2, ZeitBit3 As Integer
        ' These strings are reused across steps. Zeilstring5 keeps the HH:mm from the clock step
        ' for the whole method. Zeilstring3 holds the dd.MM.yy date until the date step.
        ' Zeilstring2 to Zeilstring4 carry the digits or flags of whichever value is being sent at
        ' the moment, and Zeilstring1 usually holds a reply or an expected echo.
        Dim Zeilstring1, Zeilstring2, Zeilstring3, Zeilstring4, Zeilstring5, Zeilstring6 As String

        Try
            ' All four texts must convert with CDec and lie between 0 and 255 inclusive. VB's Or
            ' does not short-circuit, so every CDec runs and a non-numeric entry in any of the
            ' four boxes throws into the Catch below. The range keeps the later
            ' hundreds-tens-units split of these four values at three digits or fewer.
            If CDec(SU.Text) < 0 Or CDec(SU.Text) > 255 Or CDec(SO.Text) < 0 Or CDec(SO.Text) > 255 Or CDec(SL1.Text) < 0 Or CDec(SL1.Text) > 255 Or CDec(SL2.Text) < 0 Or CDec(SL2.Text) > 255 Then
                ' This rejection happens before the cursor is changed or the port is touched, so a
                ' plain Exit Sub needs no cleanup here.
                MessageBox.Show(SPunitxtWerte2, SPunitxtWerte1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Catch ex As Exception
            ' Reached when CDec cannot convert one of the four texts, for example an empty box.
            ' The user sees the same warning as for a value outside 0 to 255.
            MessageBox.Show(SPunitxtWerte2, SPunitxtWerte1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
        Try
            ' Each of the five zone times must parse with CDate and fall between 00:00 and 23:59.
            ' Zones whose check boxes are off are checked too, so an empty or garbled time in an
            ' unused zone still stops the upload. A time with seconds past the last minute, such
            ' as 23:59:30, compares greater than the upper bound and is rejected.
            If CDate(Zeit1.Text) < CDate("00:00") Or CDate(Zeit1.Text) > CDate("23:59") Or CDate(Zeit2.Text) < CDate("00:00") Or CDate(Zeit2.Text) > CDate("23:59") Or CDate(Zeit3.Text) < CDate("00:00") Or CDate(Zeit3.Text) > CDate("23:59") Or CDate(Zeit4.Text) < CDate("00:00") Or CDate(Zeit4.Text) > CDate("23:59") Or CDate(Zeit5.Text) < CDate("00:00") Or CDate(Zeit5.Text) > CDate("23:59") Then
                MessageBox.Show(SPunitxtWerte3, SPunitxtWerte1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Catch ex As Exception
            ' Reached when CDate cannot parse one of the five time texts at all.
            MessageBox.Show(SPunitxtWerte3, SPunitxtWerte1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        Try
            ' The wait cursor set here is only reset at Exit_Sub, so every later exit from the
            ' method has to pass through that label.
            Me.Cursor = Cursors.WaitCursor
            ' An already open port is reused as it is. ComNrBox is read only when the port is
            ' closed, so a different port selection takes effect only after SerialPort1 has been
            ' closed.
            If SerialPort1.IsOpen = False Then
                SerialPort1.PortName = ComNrBox.Text
                SerialPort1.Open()
            End If
        Catch ex As Exception
            ' Any exception from assigning the port name or opening the port, for example a name
            ' that does not exist or a port held elsewhere, ends the upload through Exit_Sub.
            MessageBox.Show(SPunitxtSchnittstelle1, SPunitxtSchnittstelle2, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GoTo Exit_Sub
        End Try

        Try
            ' The Progress window shows step n of 20 and a bar from 0 to 100 that moves in steps
            ' of 5. Each update is followed by Refresh because the method does not return to the
            ' message loop between steps, apart from DoEvents inside the wait loops.
            Progress.Show()
            Progress.Label1.Text = "1/20"
            Progress.ProgressBar1.Value = 0
            Progress.Refresh()


            ' N , verify Serial and if Device is online
            SerialPort1.DiscardInBuffer()
            ' The leftover bytes were just dropped, so the handshake's six-byte count starts from
            ' an empty buffer. The one-second pause comes before the first command is written.
            Threading.Thread.Sleep(1000)

            ' ZeitBit2 counts handshake attempts here. Starting at 0 allows exactly one retry.
            ZeitBit2 = 0
            Timer1.Enabled = False
            ' The handshake waits 2500 ms per attempt, shorter than the 3000 ms every later step
            ' uses. Switching the timer off before setting the interval and on again restarts the
            ' wait for this step.
            Timer1.Interval = 2500
            Timer1.Enabled = True
' This is the retry point of the handshake. When nothing answers, the user waits for roughly two
' handshake timeouts before the warning appears.
N1:
            ' The handshake command is a single lowercase n. The only reply that passes is the six
            ' bytes N OK followed by CR LF.
            SerialPort1.Write("n")
            ' The loop polls until at least six bytes are buffered or Timer1.Enabled has become
            ' False. The tests after the loop, not the loop itself, decide between a timeout, a
            ' wrong length and a wrong text.
            While SerialPort1.BytesToRead < 6 And Timer1.Enabled = True
                Application.DoEvents()
            End While
            ' This re-enables Timer1 so that a jump back to N1 gets a new wait. When no retry
            ' follows, every later step resets the timer before using it.
            Timer1.Enabled = True
            ZeitBit2 = ZeitBit2 + 1
            ' A second "n" is sent only when the first drew fewer than six bytes. If the second
            ' also draws fewer than six, the upload stops with the connection warning.
            If SerialPort1.BytesToRead < 6 And ZeitBit2 < 2 Then GoTo N1
            ' Having fewer than six bytes at this point means both attempts stayed short.
            If SerialPort1.BytesToRead < 6 Then
                MessageBox.Show(SPunitxtVerbindungsaufbau2, SPunitxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If

            ' The reply must be exactly six bytes. If more arrived, for example 12, the length
            ' warning below is shown instead of the content warning.
            If SerialPort1.BytesToRead = 6 Then
                Zeilstring6 = SerialPort1.ReadExisting()
                ' Only an exact match continues to the clock step. Six bytes with any other
                ' content fall through to the mismatch warning after the If.
                If Zeilstring6 = "N OK" & vbCrLf Then GoTo Zeit
            Else
                ' Reached when more than six bytes are buffered.
                MessageBox.Show(SPunitxtVerbindungsaufbau4, SPunitxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If
            ' Reached when six bytes arrived but were not N OK with CR LF.
            MessageBox.Show(SPunitxtVerbindungsaufbau3, SPunitxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GoTo Exit_Sub
' Clock step: writes s, t, the hour and the minute as four separate fragments.
Zeit:
            'Zeit
            Progress.Label1.Text = "1/20"
            ' The step counter still shows 1/20, but the bar moves to 5 once the handshake has
            ' passed.
            Progress.ProgressBar1.Value = 5
            Progress.Refresh()
            ' The time and date are captured once, before either is sent. Bildwahl later reuses
            ' Zeilstring5 as its reference time, so the zone choice is based on this captured
            ' minute, not on the time when Bildwahl runs.
            Zeilstring5 = Now.ToString("HH:mm")
            ' Characters 1-2 are the day, 4-5 the month and 7-8 the two-digit year. The date step
            ' reads them by these positions with Mid.
            Zeilstring3 = Now.ToString("dd.MM.yy")
            ' Every command starts with a separate s fragment, followed by the command letters and
            ' then the value.
            SerialPort1.Write("s")
            Threading.Thread.Sleep(100)
            SerialPort1.Write("t")
            Threading.Thread.Sleep(100)
            ' The hour (characters 1-2) and the minute (characters 4-5) go out as separate writes,
            ' so the separator at position 3 is never sent.
            SerialPort1.Write(Mid(Zeilstring5, 1, 2))
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Mid(Zeilstring5, 4, 2))
            ' Switching the timer off, setting 3000 ms and switching it on again gives this step
            ' its own three-second limit. The same three lines open every later wait.
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            ' The expected reply is ST, the time, CR LF, the time again, CR LF, which is 2 + 5 + 2
            ' + 5 + 2 = 16 bytes.
            While SerialPort1.BytesToRead < 16 And Timer1.Enabled = True
                Application.DoEvents()
            End While
            ' If Timer1 is disabled once the loop ends, the three seconds ran out before 16 bytes
            ' arrived.
            If Timer1.Enabled = False Then
                MessageBox.Show(SPunitxtZeit2, SPunitxtZeit1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If
            ' As in the handshake, the length must match exactly before the content is compared.
            If SerialPort1.BytesToRead = 16 Then
                Zeilstring1 = SerialPort1.ReadExisting()
                ' Both copies of the time in the reply must equal the HH:mm that was sent.
                If Zeilstring1 = "ST" & Zeilstring5 & vbCrLf & Zeilstring5 & vbCrLf Then GoTo date12
            Else
                ' Reached when more than 16 bytes are buffered.
                MessageBox.Show(SPunitxtZeit4, SPunitxtZeit1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If
            ' Reached when 16 bytes arrived but differ from the expected echo.
            MessageBox.Show(SPunitxtZeit3, SPunitxtZeit1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GoTo Exit_Sub
' Date step: writes s, d, then the day, the month and the two-digit year as three writes taken
' from Zeilstring3.
date12:
            Progress.Label1.Text = "2/20"
            Progress.ProgressBar1.Value = 10
            Progress.Refresh()
            ' The date sent is the one captured together with the time above, not a fresh reading.
            SerialPort1.Write("s")
            Threading.Thread.Sleep(100)
            SerialPort1.Write("d")
            Threading.Thread.Sleep(100)
            ' Mid at positions 1, 4 and 7 takes two characters each and leaves out both dots.
            SerialPort1.Write(Mid(Zeilstring3, 1, 2))
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Mid(Zeilstring3, 4, 2))
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Mid(Zeilstring3, 7, 2))
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            ' The expected reply is SD, the eight-character date, CR LF, the date again, CR LF,
            ' which is 2 + 8 + 2 + 8 + 2 = 22 bytes.
            While SerialPort1.BytesToRead < 22 And Timer1.Enabled = True
                Application.DoEvents()
            End While
            ' A timeout here uses the date warning texts.
            If Timer1.Enabled = False Then
                MessageBox.Show(SPunitxtDatum2, SPunitxtDatum1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If
            ' Only an exact 22-byte reply is compared. Any other length goes to the length
            ' warning.
            If SerialPort1.BytesToRead = 22 Then
                Zeilstring1 = SerialPort1.ReadExisting()
                ' Mid(Zeilstring3, 1, 8) is the whole eight-character date, dots included, so the
                ' reply must repeat the date exactly as it was formatted.
                If Zeilstring1 = "SD" & Mid(Zeilstring3, 1, 8) & vbCrLf & Mid(Zeilstring3, 1, 8) & vbCrLf Then GoTo Weekday
                MessageBox.Show(SPunitxtDatum3, SPunitxtDatum1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' Reached when more than 22 bytes arrived. Both failure branches of this step end
                ' at the single GoTo below.
                MessageBox.Show(SPunitxtDatum4, SPunitxtDatum1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            GoTo Exit_Sub

' From here on, several steps exist only in the newer protocol, chosen by the test below.
Weekday:
            Progress.Label1.Text = "3/20"
            Progress.ProgressBar1.Value = 15
            Progress.Refresh()

            ' The newer protocol applies when Devicename equals the one listed name or Version is
            ' at least 6.198. Otherwise the weekday and daylight-saving steps are skipped and the
            ' upload continues at SU with no progress update in between.
            If (Devicename = "GR33") Or (Version >= 6.198) Then
                ' Weekday
                Zeilstring4 = Weekday(Now, FirstDayOfWeek.Monday)
                ' The weekday command is s, then wt, then the digit.
                SerialPort1.Write("s")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("wt")
                Threading.Thread.Sleep(100)
                ' The weekday always goes out as a single character from 1 to 7.
                SerialPort1.Write(Zeilstring4.ToString)
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                ' The expected reply is SWT, the digit, CR LF, OK, CR LF, which is 3 + 1 + 2 + 2 +
                ' 2 = 10 bytes.
                While SerialPort1.BytesToRead < 10 And Timer1.Enabled = True
                    Application.DoEvents()
                End While
                ' The weekday step reuses the date step's warning texts for timeout, mismatch and
                ' wrong length.
                If Timer1.Enabled = False Then
                    MessageBox.Show(SPunitxtDatum2, SPunitxtDatum1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    GoTo Exit_Sub
                End If
                ' This reply ends in OK rather than repeating the value, so both the digit and the
                ' OK must match.
                If SerialPort1.BytesToRead = 10 Then
                    Zeilstring1 = SerialPort1.ReadExisting()
                    ' On a match control jumps to the daylight-saving step. Otherwise the mismatch
                    ' warning is shown and the GoTo after the If ends the upload.
                    If Zeilstring1 = "SWT" & Zeilstring4.ToString & vbCrLf & "OK" & vbCrLf Then GoTo Sommerzeit
                    MessageBox.Show(SPunitxtDatum3, SPunitxtDatum1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show(SPunitxtDatum4, SPunitxtDatum1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                GoTo Exit_Sub

' Daylight-saving flag, newer protocol only.
Sommerzeit:
                Progress.Label1.Text = "4/20"
                Progress.ProgressBar1.Value = 20
                Progress.Refresh()
                ' Sommerzeit
                If Sommerzeit_CheckBox.Checked = True Then
                    ' The flag is 1 when Sommerzeit_CheckBox is ticked and 0 otherwise, and it is
                    ' sent after s and wz.
                    Zeilstring2 = "1"
                Else
                    Zeilstring2 = "0"
                End If
                ' Like the weekday, the command is three fragments: s, two letters, and one
                ' character.
                SerialPort1.Write("s")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("wz")
                Threading.Thread.Sleep(100)
                SerialPort1.Write(Zeilstring2)
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                ' The expected reply is SWZ, the flag, CR LF, OK, CR LF: 10 bytes, the same length
                ' as the weekday reply.
                While SerialPort1.BytesToRead < 10 And Timer1.Enabled = True
                    Application.DoEvents()
                End While
                If Timer1.Enabled = False Then
                    MessageBox.Show(SPunitxtZeit2, SPunitxtZeit1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    GoTo Exit_Sub
                End If
                ' A timeout and a wrong length here report with the clock step's warning texts.
                If SerialPort1.BytesToRead = 10 Then
                    Zeilstring1 = SerialPort1.ReadExisting()
                    ' The echo must carry the same flag that was sent, so SWZ1 passes only when
                    ' the box was ticked.
                    If Zeilstring1 = "SWZ" & Zeilstring2 & vbCrLf & "OK" & vbCrLf Then GoTo Summer_ZeitSet
                    MessageBox.Show(SPunitxtZeit3, SPunitxtZeit1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show(SPunitxtZeit4, SPunitxtZeit1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                GoTo Exit_Sub

' Both newer-only steps are done. The legacy path never shows 4/20 or 5/20 because it goes from
' the weekday label straight to SU.
Summer_ZeitSet:
                Progress.Label1.Text = "5/20"
                Progress.ProgressBar1.Value = 25
                Progress.Refresh()
            End If


' SU is sent as three decimal digits: hundreds, tens and units.
SU:
            ' SU
            Zeilstring2 = Int(CDec(SU.Text) / 100)
            ' The tens digit comes from what is left after the hundreds: (137 - 100) / 10 = 3.7,
            ' which Int truncates to 3. For 5 the result is Int(0.5) = 0.
            Zeilstring3 = Int((CDec(SU.Text) - (Zeilstring2 * 100)) / 10)
            ' The units digit is the last character of the text, 7 for 137 and 5 for 5. It equals
            ' the arithmetic units digit when the text is a plain integer.
            Zeilstring4 = Microsoft.VisualBasic.Right(SU.Text, 1)
            ' Unlike the later three-digit values, SU needs only three writes, because its first
            ' digit shares a write with the command letter.
            SerialPort1.Write("s")
            Threading.Thread.Sleep(100)
            ' The hundreds digit travels in the same write as u, and tens and units follow
            ' together, so 137 goes out as s, u1, 37 and 5 as s, u0, 05.
            SerialPort1.Write("u" & Zeilstring2)
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Zeilstring3 & Zeilstring4)
            ' This is a fresh three-second limit for the SU reply.
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            ' The expected reply is SU, three digits, CR LF, OK, CR LF: 2 + 3 + 2 + 2 + 2 = 11
            ' bytes, for example SU137 followed by CR LF OK CR LF.
            While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                Application.DoEvents()
            End While
            ' A timeout on SU shows the SU warning texts and ends the upload.
            If Timer1.Enabled = False Then
                MessageBox.Show(SPunitxtSU2, SPunitxtSU1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If
            ' The length must be exactly 11. More bytes go to the length warning.
            If SerialPort1.BytesToRead = 11 Then
                Zeilstring1 = SerialPort1.ReadExisting()
                ' The expected echo is rebuilt from the same three digit strings, so a value of 5
                ' must come back as SU005, not SU5.
                If Zeilstring1 = "SU" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf Then GoTo SL
                MessageBox.Show(SPunitxtSU3, SPunitxtSU1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show(SPunitxtSU4, SPunitxtSU1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            GoTo Exit_Sub


' SLP step, newer protocol only. The legacy path skips this If and continues at SB76.
SL:
            ' SLP
            If (Devicename = "GR33") Or (Version >= 6.198) Then
                ' The value sent depends on SU: below 20 the command ends in 000, otherwise in
                ' 007. So SU 19 sends s, lp, 0, 00 and SU 20 sends s, lp, 0, 07.
                If (CDec(SU.Text) < 20) Then
                    ' Four fragments: s, lp, the digit 0, then two more digits.
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("lp")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("0")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("00")
                Else
                    ' Same command as above except for the last two digits, 07.
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("lp")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("0")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("07")
                End If
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                ' The expected reply is SLP, the three digits, CR LF, OK, CR LF: 6 + 2 + 2 + 2 =
                ' 12 bytes.
                While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                    Application.DoEvents()
                End While
                If Timer1.Enabled = False Then
                    MessageBox.Show(SPunitxtSU2 & " (SLP)", SPunitxtSU1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    GoTo Exit_Sub
                End If
                ' Exactly 12 bytes is required before the text is compared.
                If SerialPort1.BytesToRead = 12 Then
                    Zeilstring1 = SerialPort1.ReadExisting()
                    ' Either of the two possible echoes passes this check.
                    If Zeilstring1 = "SLP000" & vbCrLf & "OK" & vbCrLf Or Zeilstring1 = "SLP007" & vbCrLf & "OK" & vbCrLf Then GoTo SB76
                    MessageBox.Show(SPunitxtSU3 & " (SLP)", SPunitxtSU1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show(SPunitxtSU4 & " (SLP)", SPunitxtSU1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                GoTo Exit_Sub
            End If

' Both protocols arrive here after the SU-related steps and continue with SO.
SB76:
            Progress.Label1.Text = "6/20"
            Progress.ProgressBar1.Value = 30
            Progress.Refresh()

' SO uses the same three-digit split and the same write layout as SU, with the command letter o.
SO:
            ' Example: 255 gives Int(2.55) = 2 hundreds, then Int(55 / 10) = 5 tens.
            Zeilstring2 = Int(CDec(SO.Text) / 100)
            Zeilstring3 = Int((CDec(SO.Text) - (Zeilstring2 * 100)) / 10)
            ' The units digit is again the last character of the text, 5 for 255.
            Zeilstring4 = Microsoft.VisualBasic.Right(SO.Text, 1)
            SerialPort1.Write("s")
            Threading.Thread.Sleep(100)
            ' For 255 the writes are s, o2, 55.
            SerialPort1.Write("o" & Zeilstring2)
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Zeilstring3 & Zeilstring4)
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            ' The expected reply is SO, three digits, CR LF, OK, CR LF, which is 11 bytes, for
            ' example SO255.
            While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                Application.DoEvents()
            End While
            If Timer1.Enabled = False Then
                MessageBox.Show(SPunitxtSO2, SPunitxtSO1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If

            ' Only an 11-byte reply gets its content compared.
            If SerialPort1.BytesToRead = 11 Then
                Zeilstring1 = SerialPort1.ReadExisting()
                ' The echo is rebuilt from the same digit strings that were written.
                If Zeilstring1 = "SO" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf Then GoTo SB0
                MessageBox.Show(SPunitxtSO3, SPunitxtSO1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show(SPunitxtSO4, SPunitxtSO1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            GoTo Exit_Sub


' Blink setting. The newer protocol chooses among 76, 12 and 00, the legacy one only between 12
' and 00.
SB0:
            Progress.Label1.Text = "7/20"
            Progress.ProgressBar1.Value = 35
            Progress.Refresh()


            ' The same protocol test as before. On a match, this block jumps to SN itself, so the
            ' legacy block below it is not run.
            If (Devicename = "GR33") Or (Version >= 6.198) Then
                ' With blinkend ticked, Blinken_SL2_CheckBox chooses 76 over 12. With blinkend
                ' clear, the second box is not read and 00 is sent.
                If blinkend.Checked = True Then
                    ' This inner choice decides only the two digits written after s and b.
                    If Blinken_SL2_CheckBox.Checked = True Then
                        SerialPort1.Write("s")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("b")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("76")
                    Else
                        SerialPort1.Write("s")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("b")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("12")
                    End If
                Else
                    ' When blinkend is clear, 00 is sent whatever Blinken_SL2_CheckBox shows.
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("b")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("00")
                End If
                ' The limit for the blink reply is the usual three seconds.
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                ' The expected reply is SB, the two digits, CR LF, OK, CR LF, which is 4 + 2 + 2 +
                ' 2 = 10 bytes.
                While SerialPort1.BytesToRead < 10 And Timer1.Enabled = True
                    Application.DoEvents()
                End While
                ' The blink steps share the SB warning texts in both protocols.
                If Timer1.Enabled = False Then
                    MessageBox.Show(SPunitxtSB2, SPunitxtSB1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    GoTo Exit_Sub
                End If
                If SerialPort1.BytesToRead = 10 Then
                    Zeilstring1 = SerialPort1.ReadExisting()
                    ' Any of the three echoes passes, whichever value was actually sent. On a
                    ' match control moves to SN.
                    If Zeilstring1 = "SB76" & vbCrLf & "OK" & vbCrLf Or Zeilstring1 = "SB12" & vbCrLf & "OK" & vbCrLf Or Zeilstring1 = "SB00" & vbCrLf & "OK" & vbCrLf Then GoTo SN
                    MessageBox.Show(SPunitxtSB3, SPunitxtSB1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show(SPunitxtSB4, SPunitxtSB1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                ' Ending here on failure also keeps the newer path from falling into the legacy
                ' blink block.
                GoTo Exit_Sub
            End If

            ' SB0
            If blinkend.Checked = True Then
                ' Legacy blink command: 12 when blinkend is ticked, otherwise 00.
                ' Blinken_SL2_CheckBox is not read on this path.
                SerialPort1.Write("s")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("b")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("12")
            Else
                ' In the legacy variant the blink-off command is the same s, b, 00 as in the newer
                ' one.
                SerialPort1.Write("s")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("b")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("00")
            End If
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            While SerialPort1.BytesToRead < 10 And Timer1.Enabled = True
                Application.DoEvents()
            End While
            If Timer1.Enabled = False Then
                MessageBox.Show(SPunitxtSB2, SPunitxtSB1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If
            If SerialPort1.BytesToRead = 10 Then
                Zeilstring1 = SerialPort1.ReadExisting()
                ' Only 12 and 00 are accepted here, the two values this path can send.
                If Zeilstring1 = "SB12" & vbCrLf & "OK" & vbCrLf Or Zeilstring1 = "SB00" & vbCrLf & "OK" & vbCrLf Then GoTo SN
                MessageBox.Show(SPunitxtSB3, SPunitxtSB1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show(SPunitxtSB4, SPunitxtSB1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            GoTo Exit_Sub

' Bidirectional flag, sent in both protocols as s and then n1 or n0.
SN:
            Progress.Label1.Text = "8/20"
            Progress.ProgressBar1.Value = 40
            Progress.Refresh()

            'SN
            If Bidirekt_CheckBox.Checked = True Then
                ' n1 is sent when Bidirekt_CheckBox is ticked. The flag shares its write with the
                ' letter n.
                SerialPort1.Write("s")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("n1")
            Else
                SerialPort1.Write("s")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("n0")
            End If
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            ' The expected reply is SN, the flag, CR LF, OK, CR LF, which is 3 + 2 + 2 + 2 = 9
            ' bytes, the shortest reply after the handshake.
            While SerialPort1.BytesToRead < 9 And Timer1.Enabled = True
                Application.DoEvents()
            End While
            If Timer1.Enabled = False Then
                MessageBox.Show(SPunitxtSN2, SPunitxtSN1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If
            ' Exactly nine bytes is required.
            If SerialPort1.BytesToRead = 9 Then
                Zeilstring1 = SerialPort1.ReadExisting()
                ' Either flag value in the echo passes.
                If Zeilstring1 = "SN1" & vbCrLf & "OK" & vbCrLf Or Zeilstring1 = "SN0" & vbCrLf & "OK" & vbCrLf Then GoTo SL1
                MessageBox.Show(SPunitxtSN3, SPunitxtSN1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show(SPunitxtSN4, SPunitxtSN1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            GoTo Exit_Sub

' SL1 is sent in four writes: s, l1, the hundreds digit alone, then tens and units together.
SL1:
            Progress.Label1.Text = "9/20"
            Progress.ProgressBar1.Value = 45
            Progress.Refresh()
            ' SL1
            Zeilstring2 = Int(CDec(SL1.Text) / 100)
            ' Tens digit: for SL1 = 40, the hundreds digit is 0 and this line gives Int(40 / 10) =
            ' 4.
            Zeilstring3 = Int((CDec(SL1.Text) - (Zeilstring2 * 100)) / 10)
            ' The last character of 40 is 0, so the three digits are 0, 4 and 0.
            Zeilstring4 = Microsoft.VisualBasic.Right(SL1.Text, 1)
            SerialPort1.Write("s")
            Threading.Thread.Sleep(100)
            ' Here the command is two characters, so the hundreds digit needs its own write,
            ' unlike SU and SO.
            SerialPort1.Write("l1")
            Threading.Thread.Sleep(100)
            ' For 40 the writes are s, l1, 0, 40.
            SerialPort1.Write(Zeilstring2)
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Zeilstring3 & Zeilstring4)
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            ' The expected reply is SL1, three digits, CR LF, OK, CR LF: 3 + 3 + 6 = 12 bytes, for
            ' example SL1040.
            While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                Application.DoEvents()
            End While
            If Timer1.Enabled = False Then
                MessageBox.Show(SPunitxtSL2, SPunitxtSL1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If
            If SerialPort1.BytesToRead = 12 Then
                Zeilstring1 = SerialPort1.ReadExisting()
                ' The three digits in the echo must match the ones written, in the same order.
                If Zeilstring1 = "SL1" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf Then GoTo SL2
                MessageBox.Show(SPunitxtSL3, SPunitxtSL1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show(SPunitxtSL4, SPunitxtSL1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            GoTo Exit_Sub

' SL2 has the same layout as SL1 with command l2, and its reply is also 12 bytes.
SL2:
            Progress.Label1.Text = "10/20"
            Progress.ProgressBar1.Value = 50
            Progress.Refresh()

            ' SL2
            Zeilstring2 = Int(CDec(SL2.Text) / 100)
            ' Same tens-digit rule: 128 gives Int(28 / 10) = 2.
            Zeilstring3 = Int((CDec(SL2.Text) - (Zeilstring2 * 100)) / 10)
            Zeilstring4 = Microsoft.VisualBasic.Right(SL2.Text, 1)
            SerialPort1.Write("s")
            Threading.Thread.Sleep(100)
            ' l2 is followed by three digit characters, sent as one then two.
            SerialPort1.Write("l2")
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Zeilstring2)
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Zeilstring3 & Zeilstring4)
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            While SerialPort1.BytesToRead < 12 And Timer1.Enabled = True
                Application.DoEvents()
            End While
            If Timer1.Enabled = False Then
                ' Timeout and mismatch messages are the SL texts shared with SL1, so the message
                ' does not say which of the two failed.
                MessageBox.Show(SPunitxtSL2, SPunitxtSL1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If
            If SerialPort1.BytesToRead = 12 Then
                Zeilstring1 = SerialPort1.ReadExisting()
                ' On a match control moves to the picture selection.
                If Zeilstring1 = "SL2" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf Then GoTo Bildwahl
                MessageBox.Show(SPunitxtSL3, SPunitxtSL1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show(SPunitxtSL4, SPunitxtSL1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            GoTo Exit_Sub

' Decides which zone's picture settings are current and copies them into SW0, SW1, SW2, their
' picture boxes and the SPMode boxes. The SW00 to SW03 steps then send these.
Bildwahl:
            Progress.Label1.Text = "11/20"
            Progress.ProgressBar1.Value = 55
            Progress.Refresh()

            ' The newer protocol compares five zones and the legacy branch four. If no zone box is
            ' ticked, nothing is copied and the SW values stay as they were.
            If (Devicename = "GR33") Or (Version >= 6.198) Then
                ' At least one of the five zone boxes must be ticked for any selection to happen.
                If Zeit1CheckBox.Checked = True Or Zeit2CheckBox.Checked = True Or Zeit3CheckBox.Checked = True Or Zeit4CheckBox.Checked = True Or Zeit5CheckBox.Checked = True Then
                    ' A zone takes part only when it is ticked and its DisplayAUS box is clear.
                    ' Every other zone gets TimeSpan.MaxValue, so any taking zone beats it.
                    If Zeit1CheckBox.Checked = True And Zeit1DisplayAUS.CheckState = CheckState.Unchecked Then
                        ' Both operands are times of day on the same base date, so the difference
                        ' is how far the zone start lies before the minute captured in the clock
                        ' step.
                        Zeilz1 = CDate(Zeilstring5) - CDate(Zeit1.Text)
                        ' A start later in the day gives a negative span, and adding one day
                        ' (TimeSpan.Parse of 1 means one day) wraps it. At 14:10 a start of 08:00
                        ' gives 6:10, while 18:00 gives -3:50 + 24:00 = 20:10, so the 08:00 zone
                        ' counts as the more recent one.
                        If Zeilz1 < TimeSpan.Parse("00:00") Then Zeilz1 = Zeilz1 + TimeSpan.Parse("1")
                    Else
                        ' MaxValue is also what a ticked zone gets when its DisplayAUS box is
                        ' ticked, so it is never chosen here but is still uploaded later.
                        Zeilz1 = TimeSpan.MaxValue
                    End If

                    If Zeit2CheckBox.Checked = True And Zeit2DisplayAUS.CheckState = CheckState.Unchecked Then
                        Zeilz2 = CDate(Zeilstring5) - CDate(Zeit2.Text)
                        If Zeilz2 < TimeSpan.Parse("00:00") Then Zeilz2 = Zeilz2 + TimeSpan.Parse("1")
                    Else
                        Zeilz2 = TimeSpan.MaxValue
                    End If

                    If Zeit3CheckBox.Checked = True And Zeit3DisplayAUS.CheckState = CheckState.Unchecked Then
                        Zeilz3 = CDate(Zeilstring5) - CDate(Zeit3.Text)
                        If Zeilz3 < TimeSpan.Parse("00:00") Then Zeilz3 = Zeilz3 + TimeSpan.Parse("1")
                    Else
                        Zeilz3 = TimeSpan.MaxValue
                    End If

                    If Zeit4CheckBox.Checked = True And Zeit4DisplayAUS.CheckState = CheckState.Unchecked Then
                        Zeilz4 = CDate(Zeilstring5) - CDate(Zeit4.Text)
                        If Zeilz4 < TimeSpan.Parse("00:00") Then Zeilz4 = Zeilz4 + TimeSpan.Parse("1")
                    Else
                        Zeilz4 = TimeSpan.MaxValue
                    End If

                    If Zeit5CheckBox.Checked = True And Zeit5DisplayAUS.CheckState = CheckState.Unchecked Then
                        Zeilz5 = CDate(Zeilstring5) - CDate(Zeit5.Text)
                        If Zeilz5 < TimeSpan.Parse("00:00") Then Zeilz5 = Zeilz5 + TimeSpan.Parse("1")
                    Else
                        Zeilz5 = TimeSpan.MaxValue
                    End If

                    ' The zone with the smallest span, the one whose start passed most recently,
                    ' wins. The five tests run one after another, so on a tie the later zone
                    ' overwrites the earlier one. If every span is MaxValue, all five tests pass
                    ' and zone 5's values end up in place.
                    If Zeilz1 <= Zeilz2 And Zeilz1 <= Zeilz3 And Zeilz1 <= Zeilz4 And Zeilz1 <= Zeilz5 Then
                        SW0PicBox.Image = Z1SW0PicBox.Image
                        SW1PicBox.Image = Z1SW1PicBox.Image
                        SW2PicBox.Image = Z1SW2PicBox.Image
                        SW0.Text = Z1SW0.Text
                        SW1.Text = Z1SW1.Text
                        SW2.Text = Z1SW2.Text
                        SPMode0.CheckState = Z1SPMode0.CheckState
                        SPMode1.CheckState = Z1SPMode1.CheckState
                        SPMode2.CheckState = Z1SPMode2.CheckState
                    End If

                    ' Zone 2 wins under the same rule. Because this block runs after zone 1's,
                    ' equal spans leave zone 2's values in place.
                    If Zeilz2 <= Zeilz1 And Zeilz2 <= Zeilz3 And Zeilz2 <= Zeilz4 And Zeilz2 <= Zeilz5 Then
                        SW0PicBox.Image = Z2SW0PicBox.Image
                        SW1PicBox.Image = Z2SW1PicBox.Image
                        SW2PicBox.Image = Z2SW2PicBox.Image
                        SW0.Text = Z2SW0.Text
                        SW1.Text = Z2SW1.Text
                        SW2.Text = Z2SW2.Text
                        SPMode0.CheckState = Z2SPMode0.CheckState
                        SPMode1.CheckState = Z2SPMode1.CheckState
                        SPMode2.CheckState = Z2SPMode2.CheckState

                    End If

                    ' Zone 3 is tested against all four other spans and overwrites any earlier
                    ' tie.
                    If Zeilz3 <= Zeilz1 And Zeilz3 <= Zeilz2 And Zeilz3 <= Zeilz4 And Zeilz3 <= Zeilz5 Then
                        SW0PicBox.Image = Z3SW0PicBox.Image
                        SW1PicBox.Image = Z3SW1PicBox.Image
                        SW2PicBox.Image = Z3SW2PicBox.Image
                        SW0.Text = Z3SW0.Text
                        SW1.Text = Z3SW1.Text
                        SW2.Text = Z3SW2.Text
                        SPMode0.CheckState = Z3SPMode0.CheckState
                        SPMode1.CheckState = Z3SPMode1.CheckState
                        SPMode2.CheckState = Z3SPMode2.CheckState
                    End If

                    ' On a tie, zone 4's block runs after zones 1 to 3 and overwrites them.
                    If Zeilz4 <= Zeilz1 And Zeilz4 <= Zeilz2 And Zeilz4 <= Zeilz3 And Zeilz4 <= Zeilz5 Then
                        SW0PicBox.Image = Z4SW0PicBox.Image
                        SW1PicBox.Image = Z4SW1PicBox.Image
                        SW2PicBox.Image = Z4SW2PicBox.Image
                        SW0.Text = Z4SW0.Text
                        SW1.Text = Z4SW1.Text
                        SW2.Text = Z4SW2.Text
                        SPMode0.CheckState = Z4SPMode0.CheckState
                        SPMode1.CheckState = Z4SPMode1.CheckState
                        SPMode2.CheckState = Z4SPMode2.CheckState
                    End If

                    ' Zone 5 is tested last, so it wins every tie in the newer protocol.
                    If Zeilz5 <= Zeilz1 And Zeilz5 <= Zeilz2 And Zeilz5 <= Zeilz3 And Zeilz5 <= Zeilz4 Then
                        SW0PicBox.Image = Z5SW0PicBox.Image
                        SW1PicBox.Image = Z5SW1PicBox.Image
                        SW2PicBox.Image = Z5SW2PicBox.Image
                        SW0.Text = Z5SW0.Text
                        SW1.Text = Z5SW1.Text
                        SW2.Text = Z5SW2.Text
                        SPMode0.CheckState = Z5SPMode0.CheckState
                        SPMode1.CheckState = Z5SPMode1.CheckState
                        SPMode2.CheckState = Z5SPMode2.CheckState
                    End If
                End If
            ElseIf Zeit1CheckBox.Checked = True Or Zeit2CheckBox.Checked = True Or Zeit3CheckBox.Checked = True Or Zeit4CheckBox.Checked = True Then
                ' Legacy selection uses the same span rule over zones 1 to 4 only. Zeit5 is not
                ' read and Zeilz5 plays no part.
                If Zeit1CheckBox.Checked = True And Zeit1DisplayAUS.CheckState = CheckState.Unchecked Then
                    Zeilz1 = CDate(Zeilstring5) - CDate(Zeit1.Text)
                    If Zeilz1 < TimeSpan.Parse("00:00") Then Zeilz1 = Zeilz1 + TimeSpan.Parse("1")
                Else
                    Zeilz1 = TimeSpan.MaxValue
                End If

                If Zeit2CheckBox.Checked = True And Zeit2DisplayAUS.CheckState = CheckState.Unchecked Then
                    Zeilz2 = CDate(Zeilstring5) - CDate(Zeit2.Text)
                    If Zeilz2 < TimeSpan.Parse("00:00") Then Zeilz2 = Zeilz2 + TimeSpan.Parse("1")
                Else
                    Zeilz2 = TimeSpan.MaxValue
                End If

                If Zeit3CheckBox.Checked = True And Zeit3DisplayAUS.CheckState = CheckState.Unchecked Then
                    Zeilz3 = CDate(Zeilstring5) - CDate(Zeit3.Text)
                    If Zeilz3 < TimeSpan.Parse("00:00") Then Zeilz3 = Zeilz3 + TimeSpan.Parse("1")
                Else
                    Zeilz3 = TimeSpan.MaxValue
                End If

                If Zeit4CheckBox.Checked = True And Zeit4DisplayAUS.CheckState = CheckState.Unchecked Then
                    Zeilz4 = CDate(Zeilstring5) - CDate(Zeit4.Text)
                    If Zeilz4 < TimeSpan.Parse("00:00") Then Zeilz4 = Zeilz4 + TimeSpan.Parse("1")
                Else
                    Zeilz4 = TimeSpan.MaxValue
                End If

                ' Among the four legacy candidates, an all-MaxValue case makes every test pass,
                ' and zone 4, copied last, is kept.
                If Zeilz1 <= Zeilz2 And Zeilz1 <= Zeilz3 And Zeilz1 <= Zeilz4 Then
                    SW0PicBox.Image = Z1SW0PicBox.Image
                    SW1PicBox.Image = Z1SW1PicBox.Image
                    SW2PicBox.Image = Z1SW2PicBox.Image
                    SW0.Text = Z1SW0.Text
                    SW1.Text = Z1SW1.Text
                    SW2.Text = Z1SW2.Text
                    SPMode0.CheckState = Z1SPMode0.CheckState
                    SPMode1.CheckState = Z1SPMode1.CheckState
                    SPMode2.CheckState = Z1SPMode2.CheckState
                End If

                ' Zone 2 has the same copy set as in the newer branch and is compared only against
                ' zones 1, 3 and 4.
                If Zeilz2 <= Zeilz1 And Zeilz2 <= Zeilz3 And Zeilz2 <= Zeilz4 Then
                    SW0PicBox.Image = Z2SW0PicBox.Image
                    SW1PicBox.Image = Z2SW1PicBox.Image
                    SW2PicBox.Image = Z2SW2PicBox.Image
                    SW0.Text = Z2SW0.Text
                    SW1.Text = Z2SW1.Text
                    SW2.Text = Z2SW2.Text
                    SPMode0.CheckState = Z2SPMode0.CheckState
                    SPMode1.CheckState = Z2SPMode1.CheckState
                    SPMode2.CheckState = Z2SPMode2.CheckState

                End If

                ' Zone 3 in the legacy comparison.
                If Zeilz3 <= Zeilz1 And Zeilz3 <= Zeilz2 And Zeilz3 <= Zeilz4 Then
                    SW0PicBox.Image = Z3SW0PicBox.Image
                    SW1PicBox.Image = Z3SW1PicBox.Image
                    SW2PicBox.Image = Z3SW2PicBox.Image
                    SW0.Text = Z3SW0.Text
                    SW1.Text = Z3SW1.Text
                    SW2.Text = Z3SW2.Text
                    SPMode0.CheckState = Z3SPMode0.CheckState
                    SPMode1.CheckState = Z3SPMode1.CheckState
                    SPMode2.CheckState = Z3SPMode2.CheckState
                End If

                ' Zone 4 is the last legacy candidate and wins ties.
                If Zeilz4 <= Zeilz1 And Zeilz4 <= Zeilz2 And Zeilz4 <= Zeilz3 Then
                    SW0PicBox.Image = Z4SW0PicBox.Image
                    SW1PicBox.Image = Z4SW1PicBox.Image
                    SW2PicBox.Image = Z4SW2PicBox.Image
                    SW0.Text = Z4SW0.Text
                    SW1.Text = Z4SW1.Text
                    SW2.Text = Z4SW2.Text
                    SPMode0.CheckState = Z4SPMode0.CheckState
                    SPMode1.CheckState = Z4SPMode1.CheckState
                    SPMode2.CheckState = Z4SPMode2.CheckState
                End If
            End If



' From here the current picture numbers are sent: SW0, SW1 and SW2 as three digits each, then the
' three mode bits as SW3. Bildwahl may just have changed all of these.
SW00:
            ' SW0
            Zeilstring2 = Int(CDec(SW0.Text) / 100)
            ' Three-digit split again: picture number 12 gives 0, Int(12 / 10) = 1, and 2. These
            ' texts were not range-checked at the top, so a non-numeric entry makes CDec throw
            ' into the outer Catch.
            Zeilstring3 = Int((CDec(SW0.Text) - (Zeilstring2 * 100)) / 10)
            Zeilstring4 = Microsoft.VisualBasic.Right(SW0.Text, 1)
            ' The writes for 12 are s, w0, 0, 12.
            SerialPort1.Write("s")
            Threading.Thread.Sleep(100)
            SerialPort1.Write("w0")
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Zeilstring2)
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Zeilstring3 & Zeilstring4)
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            ' The expected reply is SW0 Pic:, three digits, CR LF, OK, CR LF: 8 + 3 + 6 = 17
            ' bytes.
            While SerialPort1.BytesToRead < 17 And Timer1.Enabled = True
                Application.DoEvents()
            End While
            If Timer1.Enabled = False Then
                ' The picture steps add the step name, here SW0, to the shared SW warning texts so
                ' the user sees which one failed.
                MessageBox.Show(SPunitxtSW2 & " SW0", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If
            If SerialPort1.BytesToRead = 17 Then
                Zeilstring1 = SerialPort1.ReadExisting()
                ' Example: picture 12 must come back as SW0 Pic:012 followed by CR LF OK CR LF.
                If Zeilstring1 = "SW0 Pic:" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf Then GoTo SW01
                MessageBox.Show(SPunitxtSW3 & " SW0", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show(SPunitxtSW4 & " SW0", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            GoTo Exit_Sub

' SW1 uses command w1 and the same 17-byte reply, with SW1 Pic: as its prefix.
SW01:
            Progress.Label1.Text = "12/20"
            Progress.ProgressBar1.Value = 60
            Progress.Refresh()
            ' SW1
            Zeilstring2 = Int(CDec(SW1.Text) / 100)
            ' Tens digit of the second picture number, worked out the same way as for SW0.
            Zeilstring3 = Int((CDec(SW1.Text) - (Zeilstring2 * 100)) / 10)
            Zeilstring4 = Microsoft.VisualBasic.Right(SW1.Text, 1)
            SerialPort1.Write("s")
            Threading.Thread.Sleep(100)
            SerialPort1.Write("w1")
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Zeilstring2)
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Zeilstring3 & Zeilstring4)
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            While SerialPort1.BytesToRead < 17 And Timer1.Enabled = True
                Application.DoEvents()
            End While
            If Timer1.Enabled = False Then
                MessageBox.Show(SPunitxtSW2 & " SW1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If
            If SerialPort1.BytesToRead = 17 Then
                Zeilstring1 = SerialPort1.ReadExisting()
                ' The echo prefix names SW1, so a reply meant for another slot fails here.
                If Zeilstring1 = "SW1 Pic:" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf Then GoTo SW02
                MessageBox.Show(SPunitxtSW3 & " SW1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show(SPunitxtSW4 & " SW1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            GoTo Exit_Sub

' SW2 follows the same pattern with command w2.
SW02:
            Progress.Label1.Text = "13/20"
            Progress.ProgressBar1.Value = 65
            Progress.Refresh()
            ' SW2
            Zeilstring2 = Int(CDec(SW2.Text) / 100)
            ' For SW2 = 255 this gives Int(55 / 10) = 5.
            Zeilstring3 = Int((CDec(SW2.Text) - (Zeilstring2 * 100)) / 10)
            Zeilstring4 = Microsoft.VisualBasic.Right(SW2.Text, 1)
            SerialPort1.Write("s")
            Threading.Thread.Sleep(100)
            SerialPort1.Write("w2")
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Zeilstring2)
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Zeilstring3 & Zeilstring4)
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            While SerialPort1.BytesToRead < 17 And Timer1.Enabled = True
                Application.DoEvents()
            End While
            If Timer1.Enabled = False Then
                MessageBox.Show(SPunitxtSW2 & " SW2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If
            If SerialPort1.BytesToRead = 17 Then
                Zeilstring1 = SerialPort1.ReadExisting()
                ' On a match control moves to the mode bits.
                If Zeilstring1 = "SW2 Pic:" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf Then GoTo SW03
                MessageBox.Show(SPunitxtSW3 & " SW2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show(SPunitxtSW4 & " SW2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            GoTo Exit_Sub

' Mode bits: each SPMode box contributes 1 when checked and 0 otherwise, in the order 0, 1, 2.
SW03:
            Progress.Label1.Text = "14/20"
            Progress.ProgressBar1.Value = 70
            Progress.Refresh()
            ' SW3
            If SPMode0.Checked = True Then
                ' Bit 0 comes from SPMode0. It goes out in its own write after w3.
                Zeilstring2 = "1"
            Else
                Zeilstring2 = "0"
            End If

            ' Bits 1 and 2 are sent together as the second write.
            If SPMode1.Checked = True Then
                Zeilstring3 = "1"
            Else
                Zeilstring3 = "0"
            End If
            If SPMode2.Checked = True Then
                Zeilstring4 = "1"
            Else
                Zeilstring4 = "0"
            End If
            ' The same four-fragment layout as the picture steps, with bits in place of digits.
            SerialPort1.Write("s")
            Threading.Thread.Sleep(100)
            SerialPort1.Write("w3")
            Threading.Thread.Sleep(100)
            SerialPort1.Write(Zeilstring2)
            Threading.Thread.Sleep(100)
            ' With only SPMode0 ticked, the writes are s, w3, 1, 00.
            SerialPort1.Write(Zeilstring3 & Zeilstring4)
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            ' The expected reply is SW3: with a trailing space, three bits, CR LF, OK, CR LF: 5 +
            ' 3 + 6 = 14 bytes, for example SW3: 100.
            While SerialPort1.BytesToRead < 14 And Timer1.Enabled = True
                Application.DoEvents()
            End While
            If Timer1.Enabled = False Then
                MessageBox.Show(SPunitxtSW2 & " SW3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Exit_Sub
            End If
            If SerialPort1.BytesToRead = 14 Then
                Zeilstring1 = SerialPort1.ReadExisting()
                ' On a match the upload moves on to the time zones.
                If Zeilstring1 = "SW3: " & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf Then GoTo Zeitzone1
                MessageBox.Show(SPunitxtSW3 & " SW3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show(SPunitxtSW4 & " SW3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            GoTo Exit_Sub


' Zone upload. The newer protocol sends five zones, each with a weekday mask, and ends at SZ51.
' The legacy protocol sends four zones without a mask, in the code after that block.
Zeitzone1:
            Progress.Label1.Text = "15/20"
            Progress.ProgressBar1.Value = 75
            Progress.Refresh()

            ' Zeitzonen

            ' SZ1
            If (Devicename = "GR33") Or (Version >= 6.198) Then
                ' Each zone goes out in one of three forms. Flag 2 means the zone is off. Flag 0
                ' carries the time and mask when its DisplayAUS box is ticked. Flag 1 carries
                ' time, mask, mode bits and three picture numbers otherwise.
                If Zeit1CheckBox.Checked = True Then
                    ' The weekday mask is built here: bit i is set when item i of Zeit1ListBox is
                    ' checked, for i from 0 to 6. ZeitBit3 starts at 0 for every zone.
                    ZeitBit3 = 0
                    ZeitBit1 = 2
                    ZeitBit2 = 0
' This loops over the seven list items through GoTo. The list must have at least seven items, or
' GetItemChecked throws into the outer Catch.
Zeilsz10:
                    ' ZeitBit1 ^ ZeitBit2 is 2 raised to the index, a Double that Or converts back
                    ' to an integer. Items 0 and 6 checked give 1 + 64 = 65, and all seven give
                    ' 127.
                    If Zeit1ListBox.GetItemChecked(ZeitBit2) = True Then ZeitBit3 = ZeitBit3 Or ZeitBit1 ^ ZeitBit2
                    ZeitBit2 = ZeitBit2 + 1
                    ' The loop stops after index 6, so exactly seven items are read.
                    If ZeitBit2 < 7 Then GoTo Zeilsz10
                    ' The mask is formatted to three digits, so 65 becomes 065 and a zone with no
                    ' day checked sends 000.
                    Zeilstring6 = ZeitBit3.ToString("000")
                    ' A ticked DisplayAUS box selects flag 0, which carries time and mask but no
                    ' pictures.
                    If Zeit1DisplayAUS.Checked = True Then
                        ' Six fragments follow: s, z1, the flag, hour, minute and mask.
                        SerialPort1.Write("s")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("z1")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("0")
                        Threading.Thread.Sleep(100)
                        ' Hour and minute are cut from fixed positions, so Zeit1.Text is expected
                        ' as a two-digit hour, a colon and a two-digit minute, such as 07:30. The
                        ' reply check also compares the whole text, so its length feeds into the
                        ' expected byte count.
                        SerialPort1.Write(Mid(Zeit1.Text, 1, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit1.Text, 4, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring6)
                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                        ' The expected reply is SZ1 0, a space, the time text, WT: and the mask,
                        ' then CR LF OK CR LF: 6 + 5 + 4 + 3 + 6 = 24 bytes, for example SZ1 0
                        ' 07:30 WT:065.
                        While SerialPort1.BytesToRead < 24 And Timer1.Enabled = True
                            Application.DoEvents()
                        End While
                        If Timer1.Enabled = False Then
                            MessageBox.Show(SPunitxtSW2 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            GoTo Exit_Sub
                        End If
                        If SerialPort1.BytesToRead = 24 Then
                            Zeilstring1 = SerialPort1.ReadExisting()
                            ' The echo embeds Zeit1.Text as typed, so it must match the device's
                            ' rendering of hour and minute exactly.
                            If Zeilstring1 = "SZ1 0 " & Zeit1.Text & " WT:" & Zeilstring6 & vbCrLf & "OK" & vbCrLf Then GoTo SZ11
                            MessageBox.Show(SPunitxtSW3 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            MessageBox.Show(SPunitxtSW4 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                        GoTo Exit_Sub

                    Else
                        ' Flag 1 means the zone shows pictures. After time and mask the same
                        ' command continues with the zone's mode bits and three picture numbers.
                        SerialPort1.Write("s")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("z1")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("1")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit1.Text, 1, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit1.Text, 4, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring6)

                        ' Pictures Zone 1
                        Threading.Thread.Sleep(100)
                        ' Zeilstring1 collects the expected echo while the values are being
                        ' written, so it grows in step with the writes.
                        Zeilstring1 = "SZ1 1 " & Zeit1.Text & " WT:" & Zeilstring6 & " W3:"
                        ' The Z1 mode bits are worked out the same way as in SW3, but from the
                        ' zone's own boxes.
                        If Z1SPMode0.Checked = True Then
                            Zeilstring2 = "1"
                        Else
                            Zeilstring2 = "0"
                        End If

                        If Z1SPMode1.Checked = True Then
                            Zeilstring3 = "1"
                        Else
                            Zeilstring3 = "0"
                        End If
                        If Z1SPMode2.Checked = True Then
                            Zeilstring4 = "1"
                        Else
                            Zeilstring4 = "0"
                        End If
                        ' Mode bits are written as in SW3: the first bit alone, then the other
                        ' two.
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)

                        ' PW0 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        ' The mode bits must be appended before Zeilstring2 to Zeilstring4 are
                        ' reused for picture digits. Moving this line below the next split would
                        ' put picture digits into the W3 part.
                        Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4 & " P0:"
                        Zeilstring2 = Int(CDec(Z1SW0.Text) / 100)
                        Zeilstring3 = Int((CDec(Z1SW0.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z1SW0.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)

                        ' PW1 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        ' The P0 digits are appended right after the P0: label added earlier,
                        ' before the P1 split overwrites these variables. The label for P1 is
                        ' added together with the P1 digits in the next block.
                        Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4
                        Zeilstring2 = Int(CDec(Z1SW1.Text) / 100)
                        Zeilstring3 = Int((CDec(Z1SW1.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z1SW1.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)

                        ' PW2 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        ' The P1 label and digits are appended before the P2 split reuses the
                        ' variables.
                        Zeilstring1 = Zeilstring1 & " P1:" & Zeilstring2 & Zeilstring3 & Zeilstring4
                        Zeilstring2 = Int(CDec(Z1SW2.Text) / 100)
                        Zeilstring3 = Int((CDec(Z1SW2.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z1SW2.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)
                        ' This completes the expected echo. With time 07:30, mask 065, bits 100
                        ' and pictures 1, 22 and 255 it reads SZ1 1 07:30 WT:065 W3:100 P0:001
                        ' P1:022 P2:255 followed by CR LF OK CR LF.
                        Zeilstring1 = Zeilstring1 & " P2:" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf

                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                        ' That echo is 6 + 5 + 4 + 3 + 4 + 3 + 4 + 3 + 4 + 3 + 4 + 3 + 6 = 52
                        ' bytes, the count this loop waits for.
                        While SerialPort1.BytesToRead < 52 And Timer1.Enabled = True
                            Application.DoEvents()
                        End While
                        If Timer1.Enabled = False Then
                            MessageBox.Show(SPunitxtSW2 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            GoTo Exit_Sub
                        End If
                        If SerialPort1.BytesToRead = 52 Then
                            ' The reply goes into Zeilstring2 because Zeilstring1 still holds the
                            ' expected text.
                            Zeilstring2 = SerialPort1.ReadExisting()
                            If Zeilstring2 = Zeilstring1 Then GoTo SZ12
                            MessageBox.Show(SPunitxtSW3 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            MessageBox.Show(SPunitxtSW4 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                        GoTo Exit_Sub
' A successful flag-1 upload lands here and falls out of the If blocks to SZ11, the point the
' other two forms jump to.
SZ12:
                    End If
                Else
                    ' Flag 2 switches zone 1 off. Only s, z1 and 2 are sent, and the weekday list
                    ' is not read.
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("z1")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("2")
                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    ' The expected reply is SZ1 2, CR LF, OK, CR LF: 5 + 6 = 11 bytes.
                    While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                        Application.DoEvents()
                    End While
                    If Timer1.Enabled = False Then
                        MessageBox.Show(SPunitxtSW2 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Exit_Sub
                    End If
                    If SerialPort1.BytesToRead = 11 Then
                        Zeilstring1 = SerialPort1.ReadExisting()
                        ' On a match control moves to zone 2.
                        If Zeilstring1 = "SZ1 2" & vbCrLf & "OK" & vbCrLf Then GoTo SZ11
                        MessageBox.Show(SPunitxtSW3 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(SPunitxtSW4 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    GoTo Exit_Sub

                End If

' Zone 2 uses the same three forms, with command z2 and its own Z2 controls.
SZ11:
                Progress.Label1.Text = "16/20"
                Progress.ProgressBar1.Value = 80
                Progress.Refresh()

                ' SZ2
                If Zeit2CheckBox.Checked = True Then
                    ' The mask for zone 2 is rebuilt from zero from Zeit2ListBox. Without clearing
                    ' ZeitBit3 here, zone 1's bits would carry over.
                    ZeitBit3 = 0
                    ZeitBit1 = 2
                    ZeitBit2 = 0
' Seven passes over indices 0 to 6, as for zone 1.
Zeilsz20:
                    If Zeit2ListBox.GetItemChecked(ZeitBit2) = True Then ZeitBit3 = ZeitBit3 Or ZeitBit1 ^ ZeitBit2
                    ZeitBit2 = ZeitBit2 + 1
                    If ZeitBit2 < 7 Then GoTo Zeilsz20
                    ' Example: only items 1 and 2 checked give 2 + 4 = 6, sent as 006.
                    Zeilstring6 = ZeitBit3.ToString("000")
                    ' A ticked DisplayAUS box for zone 2 selects flag 0.
                    If Zeit2DisplayAUS.Checked = True Then
                        SerialPort1.Write("s")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("z2")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("0")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit2.Text, 1, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit2.Text, 4, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring6)
                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                        ' A 24-byte reply with the same layout as zone 1's, beginning SZ2 0.
                        While SerialPort1.BytesToRead < 24 And Timer1.Enabled = True
                            Application.DoEvents()
                        End While
                        If Timer1.Enabled = False Then
                            MessageBox.Show(SPunitxtSW2 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            GoTo Exit_Sub
                        End If
                        If SerialPort1.BytesToRead = 24 Then
                            Zeilstring1 = SerialPort1.ReadExisting()
                            If Zeilstring1 = "SZ2 0 " & Zeit2.Text & " WT:" & Zeilstring6 & vbCrLf & "OK" & vbCrLf Then GoTo SZ21
                            MessageBox.Show(SPunitxtSW3 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            MessageBox.Show(SPunitxtSW4 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                        GoTo Exit_Sub

                    Else
                        ' Flag 1 for zone 2 is followed by the mode bits and the Z2 picture
                        ' numbers.
                        SerialPort1.Write("s")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("z2")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("1")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit2.Text, 1, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit2.Text, 4, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring6)
                        ' Pictures Zone 2
                        Threading.Thread.Sleep(100)
                        ' The expected echo for zone 2 starts with SZ2 1 and is built during the
                        ' writes, as for zone 1.
                        Zeilstring1 = "SZ2 1 " & Zeit2.Text & " WT:" & Zeilstring6 & " W3:"
                        If Z2SPMode0.Checked = True Then
                            Zeilstring2 = "1"
                        Else
                            Zeilstring2 = "0"
                        End If

                        If Z2SPMode1.Checked = True Then
                            Zeilstring3 = "1"
                        Else
                            Zeilstring3 = "0"
                        End If
                        If Z2SPMode2.Checked = True Then
                            Zeilstring4 = "1"
                        Else
                            Zeilstring4 = "0"
                        End If
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)

                        SerialPort1.Write(Zeilstring3 & Zeilstring4)
                        ' PW0 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        ' This append must stay ahead of the Z2SW0 split, which reuses the
                        ' variables.
                        Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4 & " P0:"
                        Zeilstring2 = Int(CDec(Z2SW0.Text) / 100)
                        Zeilstring3 = Int((CDec(Z2SW0.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z2SW0.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)
                        ' PW1 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        ' The P0 digits are added before the Z2SW1 split overwrites them.
                        Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4
                        Zeilstring2 = Int(CDec(Z2SW1.Text) / 100)
                        Zeilstring3 = Int((CDec(Z2SW1.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z2SW1.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)
                        ' PW2 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        Zeilstring1 = Zeilstring1 & " P1:" & Zeilstring2 & Zeilstring3 & Zeilstring4
                        Zeilstring2 = Int(CDec(Z2SW2.Text) / 100)
                        Zeilstring3 = Int((CDec(Z2SW2.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z2SW2.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)
                        ' The finished echo is 52 bytes, the length waited for below.
                        Zeilstring1 = Zeilstring1 & " P2:" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf

                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                        ' Same 52-byte wait as for zone 1.
                        While SerialPort1.BytesToRead < 52 And Timer1.Enabled = True
                            Application.DoEvents()
                        End While
                        If Timer1.Enabled = False Then
                            MessageBox.Show(SPunitxtSW2 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            GoTo Exit_Sub
                        End If
                        If SerialPort1.BytesToRead = 52 Then
                            ' The reply goes into Zeilstring2 so the expected text survives for
                            ' the comparison.
                            Zeilstring2 = SerialPort1.ReadExisting()
                            If Zeilstring2 = Zeilstring1 Then GoTo SZ22
                            MessageBox.Show(SPunitxtSW3 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            MessageBox.Show(SPunitxtSW4 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                        GoTo Exit_Sub
' Falls through to SZ21 on success.
SZ22:
                    End If
                Else
                    ' Zone 2 off: flag 2, with the 11-byte reply SZ2 2 then CR LF OK CR LF.
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("z2")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("2")
                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    ' Waits for the 11-byte reply to the zone-off command.
                    While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                        Application.DoEvents()
                    End While
                    If Timer1.Enabled = False Then
                        MessageBox.Show(SPunitxtSW2 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Exit_Sub
                    End If
                    If SerialPort1.BytesToRead = 11 Then
                        Zeilstring1 = SerialPort1.ReadExisting()
                        If Zeilstring1 = "SZ2 2" & vbCrLf & "OK" & vbCrLf Then GoTo SZ21
                        MessageBox.Show(SPunitxtSW3 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(SPunitxtSW4 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    GoTo Exit_Sub
                End If
' Zone 3, with command z3 and the Z3 controls.
SZ21:
                Progress.Label1.Text = "17/20"
                Progress.ProgressBar1.Value = 85
                Progress.Refresh()

                ' SZ3
                If Zeit3CheckBox.Checked = True Then
                    ' A fresh mask from Zeit3ListBox, with all three loop variables reset.
                    ZeitBit3 = 0
                    ZeitBit1 = 2
                    ZeitBit2 = 0
Zeilsz30:
                    If Zeit3ListBox.GetItemChecked(ZeitBit2) = True Then ZeitBit3 = ZeitBit3 Or ZeitBit1 ^ ZeitBit2
                    ZeitBit2 = ZeitBit2 + 1
                    If ZeitBit2 < 7 Then GoTo Zeilsz30
                    ' Example: items 0 to 4 checked give 1 + 2 + 4 + 8 + 16 = 31, sent as 031.
                    Zeilstring6 = ZeitBit3.ToString("000")

                    ' Display off for zone 3 sends flag 0, time and mask, and waits for a 24-byte
                    ' reply.
                    If Zeit3DisplayAUS.Checked = True Then
                        SerialPort1.Write("s")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("z3")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("0")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit3.Text, 1, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit3.Text, 4, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring6)
                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                        ' 24 bytes: SZ3 0, a space, the time, WT:, the mask, and the trailer.
                        While SerialPort1.BytesToRead < 24 And Timer1.Enabled = True
                            Application.DoEvents()
                        End While
                        If Timer1.Enabled = False Then
                            MessageBox.Show(SPunitxtSW2 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            GoTo Exit_Sub
                        End If
                        If SerialPort1.BytesToRead = 24 Then
                            Zeilstring1 = SerialPort1.ReadExisting()
                            If Zeilstring1 = "SZ3 0 " & Zeit3.Text & " WT:" & Zeilstring6 & vbCrLf & "OK" & vbCrLf Then GoTo SZ31
                            MessageBox.Show(SPunitxtSW3 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            MessageBox.Show(SPunitxtSW4 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                        GoTo Exit_Sub

                    Else
                        ' Flag 1 for zone 3 continues with mode bits and pictures after the mask.
                        SerialPort1.Write("s")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("z3")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("1")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit3.Text, 1, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit3.Text, 4, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring6)

                        ' Pictures Zone 3
                        Threading.Thread.Sleep(100)
                        ' The expected echo begins with SZ3 1 and takes the same 52-byte shape.
                        Zeilstring1 = "SZ3 1 " & Zeit3.Text & " WT:" & Zeilstring6 & " W3:"
                        If Z3SPMode0.Checked = True Then
                            Zeilstring2 = "1"
                        Else
                            Zeilstring2 = "0"
                        End If

                        If Z3SPMode1.Checked = True Then
                            Zeilstring3 = "1"
                        Else
                            Zeilstring3 = "0"
                        End If
                        If Z3SPMode2.Checked = True Then
                            Zeilstring4 = "1"
                        Else
                            Zeilstring4 = "0"
                        End If
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)

                        SerialPort1.Write(Zeilstring3 & Zeilstring4)

                        ' PW0 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        ' The W3 bits are appended before the Z3SW0 split overwrites them.
                        Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4 & " P0:"
                        Zeilstring2 = Int(CDec(Z3SW0.Text) / 100)
                        Zeilstring3 = Int((CDec(Z3SW0.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z3SW0.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)

                        ' PW1 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4
                        Zeilstring2 = Int(CDec(Z3SW1.Text) / 100)
                        Zeilstring3 = Int((CDec(Z3SW1.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z3SW1.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)

                        ' PW2 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        Zeilstring1 = Zeilstring1 & " P1:" & Zeilstring2 & Zeilstring3 & Zeilstring4
                        Zeilstring2 = Int(CDec(Z3SW2.Text) / 100)
                        Zeilstring3 = Int((CDec(Z3SW2.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z3SW2.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)
                        ' The complete zone-3 echo closes with the P2 digits and the OK trailer.
                        Zeilstring1 = Zeilstring1 & " P2:" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf
                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                        ' 52 bytes, as for zones 1 and 2.
                        While SerialPort1.BytesToRead < 52 And Timer1.Enabled = True
                            Application.DoEvents()
                        End While
                        If Timer1.Enabled = False Then
                            MessageBox.Show(SPunitxtSW2 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            GoTo Exit_Sub
                        End If
                        If SerialPort1.BytesToRead = 52 Then
                            ' Compared against Zeilstring1, which holds the expected echo.
                            Zeilstring2 = SerialPort1.ReadExisting()
                            If Zeilstring2 = Zeilstring1 Then GoTo SZ32
                            MessageBox.Show(SPunitxtSW3 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            MessageBox.Show(SPunitxtSW4 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                        GoTo Exit_Sub
' A successful zone-3 picture upload continues at SZ31.
SZ32:
                    End If
                Else
                    ' Zone 3 off: flag 2, 11-byte reply.
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("z3")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("2")
                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                        Application.DoEvents()
                    End While
                    If Timer1.Enabled = False Then
                        MessageBox.Show(SPunitxtSW2 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Exit_Sub
                    End If
                    If SerialPort1.BytesToRead = 11 Then
                        Zeilstring1 = SerialPort1.ReadExisting()
                        If Zeilstring1 = "SZ3 2" & vbCrLf & "OK" & vbCrLf Then GoTo SZ31
                        MessageBox.Show(SPunitxtSW3 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(SPunitxtSW4 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    GoTo Exit_Sub

                End If

' Zone 4, with command z4 and the Z4 controls.
SZ31:
                Progress.Label1.Text = "18/20"
                Progress.ProgressBar1.Value = 90
                Progress.Refresh()

                ' SZ4
                If Zeit4CheckBox.Checked = True Then
                    ' The mask restarts at 0 for Zeit4ListBox.
                    ZeitBit3 = 0
                    ZeitBit1 = 2
                    ZeitBit2 = 0
Zeilsz40:
                    If Zeit4ListBox.GetItemChecked(ZeitBit2) = True Then ZeitBit3 = ZeitBit3 Or ZeitBit1 ^ ZeitBit2
                    ZeitBit2 = ZeitBit2 + 1
                    If ZeitBit2 < 7 Then GoTo Zeilsz40
                    ' Three-digit mask text, for example 127 when every day is checked.
                    Zeilstring6 = ZeitBit3.ToString("000")
                    ' Flag 0 when Zeit4DisplayAUS is ticked.
                    If Zeit4DisplayAUS.Checked = True Then
                        SerialPort1.Write("s")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("z4")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("0")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit4.Text, 1, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit4.Text, 4, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring6)
                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                        While SerialPort1.BytesToRead < 24 And Timer1.Enabled = True
                            Application.DoEvents()
                        End While
                        If Timer1.Enabled = False Then
                            MessageBox.Show(SPunitxtSW2 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            GoTo Exit_Sub
                        End If
                        If SerialPort1.BytesToRead = 24 Then
                            Zeilstring1 = SerialPort1.ReadExisting()
                            If Zeilstring1 = "SZ4 0 " & Zeit4.Text & " WT:" & Zeilstring6 & vbCrLf & "OK" & vbCrLf Then GoTo SZ41
                            MessageBox.Show(SPunitxtSW3 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            MessageBox.Show(SPunitxtSW4 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                        GoTo Exit_Sub

                    Else
                        ' Flag 1 for zone 4, followed by bits and pictures.
                        SerialPort1.Write("s")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("z4")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("1")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit4.Text, 1, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit4.Text, 4, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring6)

                        ' Pictures Zone 4
                        Threading.Thread.Sleep(100)
                        ' The expected echo for zone 4 starts with SZ4 1.
                        Zeilstring1 = "SZ4 1 " & Zeit4.Text & " WT:" & Zeilstring6 & " W3:"
                        If Z4SPMode0.Checked = True Then
                            Zeilstring2 = "1"
                        Else
                            Zeilstring2 = "0"
                        End If

                        If Z4SPMode1.Checked = True Then
                            Zeilstring3 = "1"
                        Else
                            Zeilstring3 = "0"
                        End If
                        If Z4SPMode2.Checked = True Then
                            Zeilstring4 = "1"
                        Else
                            Zeilstring4 = "0"
                        End If
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)

                        SerialPort1.Write(Zeilstring3 & Zeilstring4)

                        ' PW0 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        ' The mode bits are appended before the Z4SW0 digits replace them.
                        Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4 & " P0:"
                        Zeilstring2 = Int(CDec(Z4SW0.Text) / 100)
                        Zeilstring3 = Int((CDec(Z4SW0.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z4SW0.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)

                        ' PW1 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4
                        Zeilstring2 = Int(CDec(Z4SW1.Text) / 100)
                        Zeilstring3 = Int((CDec(Z4SW1.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z4SW1.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)

                        ' PW2 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        Zeilstring1 = Zeilstring1 & " P1:" & Zeilstring2 & Zeilstring3 & Zeilstring4
                        Zeilstring2 = Int(CDec(Z4SW2.Text) / 100)
                        Zeilstring3 = Int((CDec(Z4SW2.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z4SW2.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)
                        ' The zone-4 echo is complete: 52 bytes.
                        Zeilstring1 = Zeilstring1 & " P2:" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf
                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                        ' Waits for the full 52-byte zone-4 reply.
                        While SerialPort1.BytesToRead < 52 And Timer1.Enabled = True
                            Application.DoEvents()
                        End While
                        If Timer1.Enabled = False Then
                            MessageBox.Show(SPunitxtSW2 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            GoTo Exit_Sub
                        End If
                        If SerialPort1.BytesToRead = 52 Then
                            ' The reply is read into Zeilstring2 and compared with the prepared
                            ' echo.
                            Zeilstring2 = SerialPort1.ReadExisting()
                            If Zeilstring2 = Zeilstring1 Then GoTo SZ42
                            MessageBox.Show(SPunitxtSW3 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            MessageBox.Show(SPunitxtSW4 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                        GoTo Exit_Sub
SZ42:
                    End If
                Else
                    ' Zone 4 off: flag 2, 11-byte reply SZ4 2.
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("z4")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("2")
                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                        Application.DoEvents()
                    End While
                    If Timer1.Enabled = False Then
                        MessageBox.Show(SPunitxtSW2 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Exit_Sub
                    End If
                    If SerialPort1.BytesToRead = 11 Then
                        Zeilstring1 = SerialPort1.ReadExisting()
                        If Zeilstring1 = "SZ4 2" & vbCrLf & "OK" & vbCrLf Then GoTo SZ41
                        MessageBox.Show(SPunitxtSW3 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(SPunitxtSW4 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    GoTo Exit_Sub


                End If

' Zone 5, which only the newer protocol sends, with command z5.
SZ41:
                Progress.Label1.Text = "19/20"
                Progress.ProgressBar1.Value = 95
                Progress.Refresh()

                ' SZ5
                If Zeit5CheckBox.Checked = True Then
                    ' A fresh mask from Zeit5ListBox.
                    ZeitBit3 = 0
                    ZeitBit1 = 2
                    ZeitBit2 = 0
Zeilsz50:
                    If Zeit5ListBox.GetItemChecked(ZeitBit2) = True Then ZeitBit3 = ZeitBit3 Or ZeitBit1 ^ ZeitBit2
                    ZeitBit2 = ZeitBit2 + 1
                    If ZeitBit2 < 7 Then GoTo Zeilsz50
                    ' The mask is padded to three digits, for example 064 when only item 6 is
                    ' checked.
                    Zeilstring6 = ZeitBit3.ToString("000")
                    ' Flag 0 for zone 5 when its DisplayAUS box is ticked.
                    If Zeit5DisplayAUS.Checked = True Then
                        SerialPort1.Write("s")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("z5")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("0")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit5.Text, 1, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit5.Text, 4, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring6)
                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                        While SerialPort1.BytesToRead < 24 And Timer1.Enabled = True
                            Application.DoEvents()
                        End While
                        If Timer1.Enabled = False Then
                            MessageBox.Show(SPunitxtSW2 & " SZ5", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            GoTo Exit_Sub
                        End If
                        If SerialPort1.BytesToRead = 24 Then
                            Zeilstring1 = SerialPort1.ReadExisting()
                            If Zeilstring1 = "SZ5 0 " & Zeit5.Text & " WT:" & Zeilstring6 & vbCrLf & "OK" & vbCrLf Then GoTo SZ51
                            MessageBox.Show(SPunitxtSW3 & " SZ5", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            MessageBox.Show(SPunitxtSW4 & " SZ5", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                        GoTo Exit_Sub

                    Else
                        ' Flag 1 for zone 5, with the Z5 mode bits and pictures.
                        SerialPort1.Write("s")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("z5")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write("1")
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit5.Text, 1, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Mid(Zeit5.Text, 4, 2))
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring6)

                        ' Pictures Zone 5
                        Threading.Thread.Sleep(100)
                        ' The expected echo for zone 5 starts with SZ5 1.
                        Zeilstring1 = "SZ5 1 " & Zeit5.Text & " WT:" & Zeilstring6 & " W3:"
                        If Z5SPMode0.Checked = True Then
                            Zeilstring2 = "1"
                        Else
                            Zeilstring2 = "0"
                        End If

                        If Z5SPMode1.Checked = True Then
                            Zeilstring3 = "1"
                        Else
                            Zeilstring3 = "0"
                        End If
                        If Z5SPMode2.Checked = True Then
                            Zeilstring4 = "1"
                        Else
                            Zeilstring4 = "0"
                        End If
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)

                        SerialPort1.Write(Zeilstring3 & Zeilstring4)

                        ' PW0 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        ' The W3 part is appended before the Z5SW0 split.
                        Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4 & " P0:"
                        Zeilstring2 = Int(CDec(Z5SW0.Text) / 100)
                        Zeilstring3 = Int((CDec(Z5SW0.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z5SW0.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)

                        ' PW1 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4
                        Zeilstring2 = Int(CDec(Z5SW1.Text) / 100)
                        Zeilstring3 = Int((CDec(Z5SW1.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z5SW1.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)

                        ' PW2 Pictures 3 Digit
                        Threading.Thread.Sleep(100)
                        Zeilstring1 = Zeilstring1 & " P1:" & Zeilstring2 & Zeilstring3 & Zeilstring4
                        Zeilstring2 = Int(CDec(Z5SW2.Text) / 100)
                        Zeilstring3 = Int((CDec(Z5SW2.Text) - (Zeilstring2 * 100)) / 10)
                        Zeilstring4 = Microsoft.VisualBasic.Right(Z5SW2.Text, 1)
                        SerialPort1.Write(Zeilstring2)
                        Threading.Thread.Sleep(100)
                        SerialPort1.Write(Zeilstring3 & Zeilstring4)
                        ' The zone-5 echo is complete, 52 bytes long.
                        Zeilstring1 = Zeilstring1 & " P2:" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf
                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                        ' Same 52-byte limit as the other picture zones.
                        While SerialPort1.BytesToRead < 52 And Timer1.Enabled = True
                            Application.DoEvents()
                        End While
                        If Timer1.Enabled = False Then
                            MessageBox.Show(SPunitxtSW2 & " SZ5", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            GoTo Exit_Sub
                        End If
                        If SerialPort1.BytesToRead = 52 Then
                            ' The reply is kept apart from the expected text in Zeilstring1.
                            Zeilstring2 = SerialPort1.ReadExisting()
                            If Zeilstring2 = Zeilstring1 Then GoTo SZ52
                            MessageBox.Show(SPunitxtSW3 & " SZ5", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            MessageBox.Show(SPunitxtSW4 & " SZ5", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                        GoTo Exit_Sub
SZ52:
                    End If
                Else
                    ' Zone 5 off: flag 2, 11-byte reply SZ5 2.
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("z5")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("2")
                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                        Application.DoEvents()
                    End While
                    If Timer1.Enabled = False Then
                        MessageBox.Show(SPunitxtSW2 & " SZ5", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Exit_Sub
                    End If
                    If SerialPort1.BytesToRead = 11 Then
                        Zeilstring1 = SerialPort1.ReadExisting()
                        If Zeilstring1 = "SZ5 2" & vbCrLf & "OK" & vbCrLf Then GoTo SZ51
                        MessageBox.Show(SPunitxtSW3 & " SZ5", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(SPunitxtSW4 & " SZ5", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    GoTo Exit_Sub

                End If
' All five zones are done in the newer protocol.
SZ51:
                Progress.Label1.Text = "20/20"
                Progress.ProgressBar1.Value = 100
                Progress.Refresh()
                ' This jump skips the legacy zone code that follows, so the newer path never sends
                ' zones twice.
                GoTo Exit_Sub
            End If

            ' SZ1
            If Zeit1CheckBox.Checked = True Then

                ' Legacy zone form without a weekday mask: flag 0 is s, z1, 0, hour, minute.
                If Zeit1DisplayAUS.Checked = True Then
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("z1")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("0")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit1.Text, 1, 2))
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit1.Text, 4, 2))
                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    ' The expected reply is SZ1 0, a space, the time, CR LF, OK, CR LF: 6 + 5 + 6
                    ' = 17 bytes.
                    While SerialPort1.BytesToRead < 17 And Timer1.Enabled = True
                        Application.DoEvents()
                    End While
                    If Timer1.Enabled = False Then
                        MessageBox.Show(SPunitxtSW2 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Exit_Sub
                    End If
                    If SerialPort1.BytesToRead = 17 Then
                        Zeilstring1 = SerialPort1.ReadExisting()
                        ' With no WT part, the echo is just the flag and Zeit1.Text.
                        If Zeilstring1 = "SZ1 0 " & Zeit1.Text & vbCrLf & "OK" & vbCrLf Then GoTo SZ11alt
                        MessageBox.Show(SPunitxtSW3 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(SPunitxtSW4 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    GoTo Exit_Sub

                Else
                    ' Legacy flag 1: the time is followed directly by mode bits and pictures,
                    ' without a mask.
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("z1")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("1")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit1.Text, 1, 2))
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit1.Text, 4, 2))
                    Threading.Thread.Sleep(100)

                    ' Pictures Zone 1
                    Zeilstring1 = "SZ1 1 " & Zeit1.Text & " W3:"
                    ' The legacy echo starts without the WT part, so W3: follows the time
                    ' directly.
                    If Z1SPMode0.Checked = True Then
                        Zeilstring2 = "1"
                    Else
                        Zeilstring2 = "0"
                    End If

                    If Z1SPMode1.Checked = True Then
                        Zeilstring3 = "1"
                    Else
                        Zeilstring3 = "0"
                    End If
                    If Z1SPMode2.Checked = True Then
                        Zeilstring4 = "1"
                    Else
                        Zeilstring4 = "0"
                    End If
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)

                    SerialPort1.Write(Zeilstring3 & Zeilstring4)

                    ' PW0 Pictures 3 Digit
                    Threading.Thread.Sleep(100)
                    ' As in the newer form, the bits must be appended before the variables are
                    ' reused for P0.
                    Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4 & " P0:"

                    Zeilstring2 = Int(CDec(Z1SW0.Text) / 100)
                    Zeilstring3 = Int((CDec(Z1SW0.Text) - (Zeilstring2 * 100)) / 10)
                    Zeilstring4 = Microsoft.VisualBasic.Right(Z1SW0.Text, 1)
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Zeilstring3 & Zeilstring4)

                    ' PW1 Pictures 3 Digit
                    Threading.Thread.Sleep(100)
                    ' The P0 digits are appended before the P1 split.
                    Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4
                    Zeilstring2 = Int(CDec(Z1SW1.Text) / 100)
                    Zeilstring3 = Int((CDec(Z1SW1.Text) - (Zeilstring2 * 100)) / 10)
                    Zeilstring4 = Microsoft.VisualBasic.Right(Z1SW1.Text, 1)
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Zeilstring3 & Zeilstring4)

                    ' PW2 Pictures 3 Digit
                    Threading.Thread.Sleep(100)
                    Zeilstring1 = Zeilstring1 & " P1:" & Zeilstring2 & Zeilstring3 & Zeilstring4
                    Zeilstring2 = Int(CDec(Z1SW2.Text) / 100)
                    Zeilstring3 = Int((CDec(Z1SW2.Text) - (Zeilstring2 * 100)) / 10)
                    Zeilstring4 = Microsoft.VisualBasic.Right(Z1SW2.Text, 1)
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Zeilstring3 & Zeilstring4)
                    ' Without the seven characters of the WT part, this echo is 52 - 7 = 45 bytes.
                    Zeilstring1 = Zeilstring1 & " P2:" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf
                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    ' Waits for 45 bytes, the legacy picture-zone length.
                    While SerialPort1.BytesToRead < 45 And Timer1.Enabled = True
                        Application.DoEvents()
                    End While
                    If Timer1.Enabled = False Then
                        MessageBox.Show(SPunitxtSW2 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Exit_Sub
                    End If
                    If SerialPort1.BytesToRead = 45 Then
                        ' The reply is compared with the 45-byte expected echo.
                        Zeilstring2 = SerialPort1.ReadExisting()
                        If Zeilstring2 = Zeilstring1 Then GoTo SZ12alt
                        MessageBox.Show(SPunitxtSW3 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(SPunitxtSW4 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    GoTo Exit_Sub
' Success continues at SZ11alt.
SZ12alt:
                End If
            Else
                ' Legacy zone 1 off: flag 2, with the same 11-byte reply as in the newer protocol.
                SerialPort1.Write("s")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("z1")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("2")
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                    Application.DoEvents()
                End While
                If Timer1.Enabled = False Then
                    MessageBox.Show(SPunitxtSW2 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    GoTo Exit_Sub
                End If
                If SerialPort1.BytesToRead = 11 Then
                    Zeilstring1 = SerialPort1.ReadExisting()
                    ' On a match control moves to legacy zone 2.
                    If Zeilstring1 = "SZ1 2" & vbCrLf & "OK" & vbCrLf Then GoTo SZ11alt
                    MessageBox.Show(SPunitxtSW3 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show(SPunitxtSW4 & " SZ1", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                GoTo Exit_Sub
            End If
' Legacy zone 2, with command z2.
SZ11alt:
            Progress.Label1.Text = "16/20"
            Progress.ProgressBar1.Value = 80
            Progress.Refresh()

            ' SZ2
            If Zeit2CheckBox.Checked = True Then

                ' Legacy zone 2 display off: flag 0 with time only.
                If Zeit2DisplayAUS.Checked = True Then
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("z2")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("0")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit2.Text, 1, 2))
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit2.Text, 4, 2))
                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    ' The 17-byte reply is SZ2 0, a space, the time, and the trailer.
                    While SerialPort1.BytesToRead < 17 And Timer1.Enabled = True
                        Application.DoEvents()
                    End While
                    If Timer1.Enabled = False Then
                        MessageBox.Show(SPunitxtSW2 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Exit_Sub
                    End If
                    If SerialPort1.BytesToRead = 17 Then
                        ' ReadExisting empties the buffer inside the comparison, so on a mismatch
                        ' the received text is discarded and only the warning remains.
                        If SerialPort1.ReadExisting() = "SZ2 0 " & Zeit2.Text & vbCrLf & "OK" & vbCrLf Then GoTo SZ21alt
                        MessageBox.Show(SPunitxtSW3 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(SPunitxtSW4 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    GoTo Exit_Sub
                Else
                    ' Legacy flag 1 for zone 2: time, bits and pictures.
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("z2")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("1")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit2.Text, 1, 2))
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit2.Text, 4, 2))
                    Threading.Thread.Sleep(100)
                    ' The expected echo for legacy zone 2 has no WT part.
                    Zeilstring1 = "SZ2 1 " & Zeit2.Text & " W3:"
                    If Z2SPMode0.Checked = True Then
                        Zeilstring2 = "1"
                    Else
                        Zeilstring2 = "0"
                    End If

                    If Z2SPMode1.Checked = True Then
                        Zeilstring3 = "1"
                    Else
                        Zeilstring3 = "0"
                    End If
                    If Z2SPMode2.Checked = True Then
                        Zeilstring4 = "1"
                    Else
                        Zeilstring4 = "0"
                    End If
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)

                    SerialPort1.Write(Zeilstring3 & Zeilstring4)

                    ' PW0 Pictures 3 Digit
                    Threading.Thread.Sleep(100)
                    ' Bits and the P0: label are appended before the Z2SW0 split.
                    Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4 & " P0:"

                    Zeilstring2 = Int(CDec(Z2SW0.Text) / 100)
                    Zeilstring3 = Int((CDec(Z2SW0.Text) - (Zeilstring2 * 100)) / 10)
                    Zeilstring4 = Microsoft.VisualBasic.Right(Z2SW0.Text, 1)
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Zeilstring3 & Zeilstring4)

                    ' PW1 Pictures 3 Digit
                    Threading.Thread.Sleep(100)
                    Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4
                    Zeilstring2 = Int(CDec(Z2SW1.Text) / 100)
                    Zeilstring3 = Int((CDec(Z2SW1.Text) - (Zeilstring2 * 100)) / 10)
                    Zeilstring4 = Microsoft.VisualBasic.Right(Z2SW1.Text, 1)
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Zeilstring3 & Zeilstring4)

                    ' PW2 Pictures 3 Digit
                    Threading.Thread.Sleep(100)
                    Zeilstring1 = Zeilstring1 & " P1:" & Zeilstring2 & Zeilstring3 & Zeilstring4
                    Zeilstring2 = Int(CDec(Z2SW2.Text) / 100)
                    Zeilstring3 = Int((CDec(Z2SW2.Text) - (Zeilstring2 * 100)) / 10)
                    Zeilstring4 = Microsoft.VisualBasic.Right(Z2SW2.Text, 1)
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Zeilstring3 & Zeilstring4)
                    ' The legacy zone-2 echo is 45 bytes.
                    Zeilstring1 = Zeilstring1 & " P2:" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf
                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    ' Waits for the 45-byte reply.
                    While SerialPort1.BytesToRead < 45 And Timer1.Enabled = True
                        Application.DoEvents()
                    End While
                    If Timer1.Enabled = False Then
                        MessageBox.Show(SPunitxtSW2 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Exit_Sub
                    End If
                    If SerialPort1.BytesToRead = 45 Then
                        ' The read-and-compare happens in one expression, as for the display-off
                        ' branch.
                        If SerialPort1.ReadExisting() = Zeilstring1 Then GoTo SZ22alt
                        MessageBox.Show(SPunitxtSW3 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(SPunitxtSW4 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    GoTo Exit_Sub
' Success continues at SZ21alt.
SZ22alt:
                End If
            Else
                ' Legacy zone 2 off: flag 2.
                SerialPort1.Write("s")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("z2")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("2")
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                    Application.DoEvents()
                End While
                If Timer1.Enabled = False Then
                    MessageBox.Show(SPunitxtSW2 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    GoTo Exit_Sub
                End If
                If SerialPort1.BytesToRead = 11 Then
                    Zeilstring1 = SerialPort1.ReadExisting()
                    ' The 11-byte echo SZ2 2 is accepted.
                    If Zeilstring1 = "SZ2 2" & vbCrLf & "OK" & vbCrLf Then GoTo SZ21alt
                    MessageBox.Show(SPunitxtSW3 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show(SPunitxtSW4 & " SZ2", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                GoTo Exit_Sub
            End If
' Legacy zone 3, with command z3.
SZ21alt:
            Progress.Label1.Text = "17/20"
            Progress.ProgressBar1.Value = 85
            Progress.Refresh()

            ' SZ3
            If Zeit3CheckBox.Checked = True Then

                ' Flag 0 for legacy zone 3, with time only.
                If Zeit3DisplayAUS.Checked = True Then
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("z3")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("0")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit3.Text, 1, 2))
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit3.Text, 4, 2))
                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    ' 17 bytes, as for the other legacy display-off zones.
                    While SerialPort1.BytesToRead < 17 And Timer1.Enabled = True
                        Application.DoEvents()
                    End While
                    If Timer1.Enabled = False Then
                        MessageBox.Show(SPunitxtSW2 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Exit_Sub
                    End If
                    If SerialPort1.BytesToRead = 17 Then
                        ' The reply is consumed and compared in one step.
                        If SerialPort1.ReadExisting() = "SZ3 0 " & Zeit3.Text & vbCrLf & "OK" & vbCrLf Then GoTo SZ31alt
                        MessageBox.Show(SPunitxtSW3 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(SPunitxtSW4 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    GoTo Exit_Sub
                Else
                    ' Legacy flag 1 for zone 3.
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("z3")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("1")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit3.Text, 1, 2))
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit3.Text, 4, 2))
                    Threading.Thread.Sleep(100)
                    ' The legacy echo for zone 3 starts with SZ3 1 and the time, followed by W3:.
                    Zeilstring1 = "SZ3 1 " & Zeit3.Text & " W3:"
                    If Z3SPMode0.Checked = True Then
                        Zeilstring2 = "1"
                    Else
                        Zeilstring2 = "0"
                    End If

                    If Z3SPMode1.Checked = True Then
                        Zeilstring3 = "1"
                    Else
                        Zeilstring3 = "0"
                    End If
                    If Z3SPMode2.Checked = True Then
                        Zeilstring4 = "1"
                    Else
                        Zeilstring4 = "0"
                    End If
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)

                    SerialPort1.Write(Zeilstring3 & Zeilstring4)

                    ' PW0 Pictures 3 Digit
                    Threading.Thread.Sleep(100)
                    ' The bits are appended before the Z3SW0 split reuses the variables.
                    Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4 & " P0:"

                    Zeilstring2 = Int(CDec(Z3SW0.Text) / 100)
                    Zeilstring3 = Int((CDec(Z3SW0.Text) - (Zeilstring2 * 100)) / 10)
                    Zeilstring4 = Microsoft.VisualBasic.Right(Z3SW0.Text, 1)
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Zeilstring3 & Zeilstring4)

                    ' PW1 Pictures 3 Digit
                    Threading.Thread.Sleep(100)
                    Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4
                    Zeilstring2 = Int(CDec(Z3SW1.Text) / 100)
                    Zeilstring3 = Int((CDec(Z3SW1.Text) - (Zeilstring2 * 100)) / 10)
                    Zeilstring4 = Microsoft.VisualBasic.Right(Z3SW1.Text, 1)
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Zeilstring3 & Zeilstring4)

                    ' PW2 Pictures 3 Digit
                    Threading.Thread.Sleep(100)
                    Zeilstring1 = Zeilstring1 & " P1:" & Zeilstring2 & Zeilstring3 & Zeilstring4
                    Zeilstring2 = Int(CDec(Z3SW2.Text) / 100)
                    Zeilstring3 = Int((CDec(Z3SW2.Text) - (Zeilstring2 * 100)) / 10)
                    Zeilstring4 = Microsoft.VisualBasic.Right(Z3SW2.Text, 1)
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Zeilstring3 & Zeilstring4)
                    ' The legacy zone-3 echo is complete at 45 bytes.
                    Zeilstring1 = Zeilstring1 & " P2:" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf
                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    ' Waits for 45 bytes.
                    While SerialPort1.BytesToRead < 45 And Timer1.Enabled = True
                        Application.DoEvents()
                    End While
                    If Timer1.Enabled = False Then
                        MessageBox.Show(SPunitxtSW2 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Exit_Sub
                    End If
                    If SerialPort1.BytesToRead = 45 Then
                        ' A match moves on through SZ32alt.
                        If SerialPort1.ReadExisting() = Zeilstring1 Then GoTo SZ32alt
                        MessageBox.Show(SPunitxtSW3 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(SPunitxtSW4 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    GoTo Exit_Sub
' Falls through to SZ31alt.
SZ32alt:
                End If
            Else
                ' Legacy zone 3 off: flag 2, 11-byte reply.
                SerialPort1.Write("s")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("z3")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("2")
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                    Application.DoEvents()
                End While
                If Timer1.Enabled = False Then
                    MessageBox.Show(SPunitxtSW2 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    GoTo Exit_Sub
                End If
                If SerialPort1.BytesToRead = 11 Then
                    Zeilstring1 = SerialPort1.ReadExisting()
                    If Zeilstring1 = "SZ3 2" & vbCrLf & "OK" & vbCrLf Then GoTo SZ31alt
                    MessageBox.Show(SPunitxtSW3 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show(SPunitxtSW4 & " SZ3", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                GoTo Exit_Sub

            End If
' Legacy zone 4, the last zone on this path.
SZ31alt:
            Progress.Label1.Text = "18/20"
            Progress.ProgressBar1.Value = 90
            Progress.Refresh()

            ' SZ4
            If Zeit4CheckBox.Checked = True Then

                ' Flag 0 for legacy zone 4.
                If Zeit4DisplayAUS.Checked = True Then
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("z4")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("0")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit4.Text, 1, 2))
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit4.Text, 4, 2))
                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    ' 17-byte reply SZ4 0, a space, the time, and the trailer.
                    While SerialPort1.BytesToRead < 17 And Timer1.Enabled = True
                        Application.DoEvents()
                    End While
                    If Timer1.Enabled = False Then
                        MessageBox.Show(SPunitxtSW2 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Exit_Sub
                    End If
                    If SerialPort1.BytesToRead = 17 Then
                        ' A match jumps to the final progress update.
                        If SerialPort1.ReadExisting() = "SZ4 0 " & Zeit4.Text & vbCrLf & "OK" & vbCrLf Then GoTo SZ41alt
                        MessageBox.Show(SPunitxtSW3 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(SPunitxtSW4 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    GoTo Exit_Sub
                Else
                    ' Legacy flag 1 for zone 4.
                    SerialPort1.Write("s")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("z4")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write("1")
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit4.Text, 1, 2))
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Mid(Zeit4.Text, 4, 2))
                    Threading.Thread.Sleep(100)

                    ' The expected echo begins SZ4 1, the time and W3:.
                    Zeilstring1 = "SZ4 1 " & Zeit4.Text & " W3:"
                    If Z4SPMode0.Checked = True Then
                        Zeilstring2 = "1"
                    Else
                        Zeilstring2 = "0"
                    End If

                    If Z4SPMode1.Checked = True Then
                        Zeilstring3 = "1"
                    Else
                        Zeilstring3 = "0"
                    End If
                    If Z4SPMode2.Checked = True Then
                        Zeilstring4 = "1"
                    Else
                        Zeilstring4 = "0"
                    End If
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)

                    SerialPort1.Write(Zeilstring3 & Zeilstring4)

                    ' PW0 Pictures 3 Digit
                    Threading.Thread.Sleep(100)
                    ' The bits are appended before the Z4SW0 split.
                    Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4 & " P0:"

                    Zeilstring2 = Int(CDec(Z4SW0.Text) / 100)
                    Zeilstring3 = Int((CDec(Z4SW0.Text) - (Zeilstring2 * 100)) / 10)
                    Zeilstring4 = Microsoft.VisualBasic.Right(Z4SW0.Text, 1)
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Zeilstring3 & Zeilstring4)

                    ' PW1 Pictures 3 Digit
                    Threading.Thread.Sleep(100)
                    Zeilstring1 = Zeilstring1 & Zeilstring2 & Zeilstring3 & Zeilstring4
                    Zeilstring2 = Int(CDec(Z4SW1.Text) / 100)
                    Zeilstring3 = Int((CDec(Z4SW1.Text) - (Zeilstring2 * 100)) / 10)
                    Zeilstring4 = Microsoft.VisualBasic.Right(Z4SW1.Text, 1)
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Zeilstring3 & Zeilstring4)

                    ' PW2 Pictures 3 Digit
                    Threading.Thread.Sleep(100)
                    Zeilstring1 = Zeilstring1 & " P1:" & Zeilstring2 & Zeilstring3 & Zeilstring4
                    Zeilstring2 = Int(CDec(Z4SW2.Text) / 100)
                    Zeilstring3 = Int((CDec(Z4SW2.Text) - (Zeilstring2 * 100)) / 10)
                    Zeilstring4 = Microsoft.VisualBasic.Right(Z4SW2.Text, 1)
                    SerialPort1.Write(Zeilstring2)
                    Threading.Thread.Sleep(100)
                    SerialPort1.Write(Zeilstring3 & Zeilstring4)
                    ' The legacy zone-4 echo is complete at 45 bytes.
                    Zeilstring1 = Zeilstring1 & " P2:" & Zeilstring2 & Zeilstring3 & Zeilstring4 & vbCrLf & "OK" & vbCrLf
                    Timer1.Enabled = False
                    Timer1.Interval = 3000
                    Timer1.Enabled = True
                    ' Waits for 45 bytes.
                    While SerialPort1.BytesToRead < 45 And Timer1.Enabled = True
                        Application.DoEvents()
                    End While
                    If Timer1.Enabled = False Then
                        MessageBox.Show(SPunitxtSW2 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        GoTo Exit_Sub
                    End If
                    If SerialPort1.BytesToRead = 45 Then
                        ' On a match control continues at SZ42alt and then SZ41alt.
                        If SerialPort1.ReadExisting() = Zeilstring1 Then GoTo SZ42alt
                        MessageBox.Show(SPunitxtSW3 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        MessageBox.Show(SPunitxtSW4 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    GoTo Exit_Sub
' Falls through to SZ41alt.
SZ42alt:
                End If
            Else
                ' Legacy zone 4 off: flag 2, 11-byte reply.
                SerialPort1.Write("s")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("z4")
                Threading.Thread.Sleep(100)
                SerialPort1.Write("2")
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True
                While SerialPort1.BytesToRead < 11 And Timer1.Enabled = True
                    Application.DoEvents()
                End While
                If Timer1.Enabled = False Then
                    MessageBox.Show(SPunitxtSW2 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    GoTo Exit_Sub
                End If
                If SerialPort1.BytesToRead = 11 Then
                    Zeilstring1 = SerialPort1.ReadExisting()
                    If Zeilstring1 = "SZ4 2" & vbCrLf & "OK" & vbCrLf Then GoTo SZ41alt
                    MessageBox.Show(SPunitxtSW3 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show(SPunitxtSW4 & " SZ4", SPunitxtSW1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                GoTo Exit_Sub
            End If
' The legacy path reports completion after its fourth zone.
SZ41alt:
            Progress.Label1.Text = "20/20"
            Progress.ProgressBar1.Value = 100
            Progress.Refresh()

        Catch ex As Exception
            ' Any exception inside the upload ends here, for example a non-numeric picture number
            ' in CDec, an index error from a zone list, or a port failure during Write.
            Beep()
            ' The full exception text is shown, and control then falls through to Exit_Sub like
            ' every other ending.
            MessageBox.Show("Error: " & ex.ToString)
        End Try
' Common exit for success and failure. SerialPort1 is not closed here, so the next call skips Open
' and keeps the port name already in use.
Exit_Sub:
        ' Restores the cursor that was set to waiting before the port was opened.
        Me.Cursor = Cursors.Default
        ' Closing Progress ends the progress display on every path, including a completed upload.
        Progress.Close()

    End Sub

End Class
