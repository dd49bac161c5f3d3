' Reads status data from a device on a serial port and shows it in one summary message box.
' ReadSettingsV62 opens the port named in ComNrBox if it is closed, then sends single-letter
' commands in a fixed order (n, a, v and e, d, t) and waits for each reply before sending the
' next. Each wait polls BytesToRead while pumping UI events, and treats Timer1 becoming disabled
' as the timeout. A failed check shows a localized message and jumps to ende, which restores the
' cursor, while each successful stage adds a line to Datum.
Imports System.Threading
Imports System.IO.Ports

Partial Public Class SPuni
    Inherits System.Windows.Forms.Form

#Region "Read settings"
    Public Sub ReadSettingsV62()
        Dim Zaehler As Integer
        Dim Response As String
        Dim Datum As String

        Try

            Me.Cursor = Cursors.WaitCursor


            ' The port name is taken from ComNrBox only when the port is closed, so an already
            ' open port keeps its current name.
            If (Not SerialPort1.IsOpen = True) Then
                SerialPort1.PortName = ComNrBox.Text
                SerialPort1.Open()
            End If

        Catch ex As Exception
            MessageBox.Show(SPuni_Sprachmodul.SPunitxtSchnittstelle1, SPuni_Sprachmodul.SPunitxtSchnittstelle2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The jump skips all device traffic, but the cursor is still restored at ende.
            GoTo ende
        End Try

        Try


            'Set Timeout
            SerialPort1.DiscardInBuffer()

            ' The input buffer was emptied just before this pause, so the byte counts below refer
            ' only to replies to the commands that follow.
            Thread.Sleep(200)
            Zaehler = 0

            'Verbindung prüfen (evtl verschieben)
            Timer1.Enabled = False
            ' Disabling and then re-enabling Timer1 restarts its countdown, so each stage gets its
            ' own full timeout.
            Timer1.Interval = 2500
            Timer1.Enabled = True

            Do
                SerialPort1.Write("n")
                ' Each "n" is sent at most twice. Re-enabling Timer1 after a wait that timed out
                ' gives the second attempt a running timeout again.
                Do Until SerialPort1.BytesToRead >= 6 Or Timer1.Enabled = False
                    Application.DoEvents()
                Loop
                Timer1.Enabled = True   '30.06.2011 Bug korrigiert
                Zaehler = Zaehler + 1

            Loop Until SerialPort1.BytesToRead >= 6 Or Zaehler >= 2

            If SerialPort1.BytesToRead < 6 Then
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtVerbindungsaufbau2, SPuni_Sprachmodul.SPunitxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo ende
            End If

            ' More than 6 bytes waiting counts as a malformed reply and gets its own message. The
            ' expected reply "N OK" plus CR LF is exactly 6 characters.
            If SerialPort1.BytesToRead = 6 Then
                Response = SerialPort1.ReadExisting
                If Response <> "N OK" & Chr(13) & Chr(10) Then
                    MessageBox.Show(SPuni_Sprachmodul.SPunitxtVerbindungsaufbau3, SPuni_Sprachmodul.SPunitxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo ende
                End If
            Else
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtVerbindungsaufbau4, SPuni_Sprachmodul.SPunitxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo ende
            End If

            SerialPort1.Write("a")

            'Set Timeout
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True

            Do Until SerialPort1.BytesToRead >= 11 Or Timer1.Enabled = False
                Application.DoEvents()
            Loop

            If Timer1.Enabled = False Then
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS2, SPuni_Sprachmodul.SPunitxtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo ende
            End If

            ' The reply must be exactly 11 bytes and start with "HEX".
            If SerialPort1.BytesToRead = 11 Then
                Response = SerialPort1.ReadExisting
                If Mid(Response, 1, 3) <> "HEX" Then
                    MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS3, SPuni_Sprachmodul.SPunitxtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo ende
                End If
            Else
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS4, SPuni_Sprachmodul.SPunitxtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo ende
            End If
            ' Characters 4 to 9 hold six hex digits. The "&H" prefix makes CInt read them as
            ' hexadecimal, so "HEX00012A" gives "&H00012A", which is 298.
            Response = "&H" & Mid(Response, 4, 6)

            GlobalVariables.AnzdDatensätze = CInt(Response)
            Datum = SPuni_Sprachmodul.SPunitxtAnzDS1 & ": " & GlobalVariables.AnzdDatensätze & vbCrLf
            Response = ""

            ' "v" and "e" are sent back to back with a short gap, and their combined reply is
            ' collected as one string.
            SerialPort1.Write("v")
            Thread.Sleep(100)
            SerialPort1.Write("e")

            'Set Timeout
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True

            ' This reply has no fixed length, so it is read in pieces as it arrives until it
            ' contains "H=".
            Do Until Response.Contains("H=") Or Timer1.Enabled = False
                Application.DoEvents()
                If SerialPort1.BytesToRead > 0 Then Response = Response & SerialPort1.ReadExisting
            Loop

            If Timer1.Enabled = False Then
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS2, "VE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo ende
            End If

            If Response.Contains("H=") Then
                ' Characters 5 to 7 of the collected reply must read "GRM".
                If Mid(Response, 5, 3) <> "GRM" Then
                    MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS3, "VE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo ende
                End If
            Else
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS4, "VE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo ende
            End If
            GlobalVariables.VE = Response
            ' The raw reply is stored in GlobalVariables.VE before VE_auswerten62 runs, and a
            ' False result from it stops the sequence without showing the summary.
            If Not VE_auswerten62() Then GoTo ende

            SerialPort1.Write("d")
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do Until SerialPort1.BytesToRead >= 10 Or Timer1.Enabled = False
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS2, "Date", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo ende
            End If
            ' The reply must be exactly 10 bytes, with "." as its third character. Only the first
            ' 8 characters are shown.
            If SerialPort1.BytesToRead = 10 Then
                Response = SerialPort1.ReadExisting
                If Mid(Response, 3, 1) <> "." Then
                    MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS3, "Date", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo ende
                End If
            Else
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS4, "Date", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo ende
            End If
            Response = Mid(Response, 1, 8)
            ' WeekdayName with vbMonday as the first day maps GlobalVariables.Wochentag 1 to
            ' Monday.
            Datum = Datum & SPuni_Sprachmodul.SPunitxtDatum5 & WeekdayName(GlobalVariables.Wochentag, , vbMonday) & ", " & Response & vbCrLf ' 01.2016

            SerialPort1.Write("t")
            'Set Timeout
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            Do Until SerialPort1.BytesToRead >= 7 Or Timer1.Enabled = False
                Application.DoEvents()
            Loop
            If Timer1.Enabled = False Then
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS2, "Time", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo ende
            End If
            ' The time reply must be exactly 7 bytes, with ":" as its third character. Only the
            ' first 5 characters are kept.
            If SerialPort1.BytesToRead = 7 Then
                Response = SerialPort1.ReadExisting
                If Mid(Response, 3, 1) <> ":" Then
                    MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS3, "Time", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo ende
                End If
            Else
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS4, "Time", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo ende
            End If
            Response = Mid(Response, 1, 5)
            Datum = Datum & SPuni_Sprachmodul.SPunitxtZeit5 & Response & vbCrLf
            ' GlobalVariables.Spannung is shown as it stands at this point, since this method
            ' never assigns it.
            Datum = Datum & SPuni_Sprachmodul.SPunitxtSpannung & GlobalVariables.Spannung & vbCrLf

            MessageBox.Show(Datum, "Garlavo BT Comm", MessageBoxButtons.OK, MessageBoxIcon.Information)


        Catch ex As Exception
            Beep()
            ' Any exception in the exchange is shown in full, and control then continues to ende.
            MessageBox.Show("Error: " & ex.ToString())
        End Try
ende:
        Me.Cursor = Cursors.Default
    End Sub
#End Region


End Class
