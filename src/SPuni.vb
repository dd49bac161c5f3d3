' A form for a serial-connected device whose ReadSettings method opens the port named in ComNrBox
' and runs a fixed command sequence: "n" to check the link, then "a" for the record count, "d" for
' the date, "t" for the time, and "v" followed by "e" for a longer status text. Each reply is
' checked for its exact length and a marker before the next command is sent. The count is stored
' in AnzdDatensätze, and the status text goes to VE and is passed to VE_auswerten. On success,
' everything gathered is shown in one message box. Timer1 serves as the shared timeout for every
' wait.
Imports System.Globalization.CultureInfo
Imports System.Threading
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SPuni
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Z4SW0PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Z3SW2PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Z3SW1PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Z3SW0PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Z2SW2PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Z2SW1PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Z2SW0PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Z1SW2PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Z1SW1PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Z1SW0PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents SW2PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents SW1PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents SW0PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents SPModeInfolbl As System.Windows.Forms.Label
    Friend WithEvents DragDropInfolbl As System.Windows.Forms.Label
    Friend WithEvents BlinkendTimer As System.Windows.Forms.Timer
    Friend WithEvents Zeit5CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Zeit5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Zeit5DisplayAUS As System.Windows.Forms.CheckBox
    Friend WithEvents Z5SW0PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Z5SW1PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Z5SW2PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Z5SW2 As System.Windows.Forms.Label
    Friend WithEvents Z5SW1 As System.Windows.Forms.Label
    Friend WithEvents Z5SW0 As System.Windows.Forms.Label
    Friend WithEvents Z5SPMode2 As System.Windows.Forms.CheckBox
    Friend WithEvents Z5SPMode1 As System.Windows.Forms.CheckBox
    Friend WithEvents Z5SPMode0 As System.Windows.Forms.CheckBox
    Friend WithEvents Zeit1ListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents Zeit2ListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents Zeit3ListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents Zeit4ListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents Zeit5ListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents Sommerzeit_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Blinken_SL2_CheckBox As CheckBox
    Friend WithEvents SerialPort1 As Port
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    Dim MatrixB() As Byte
    Dim AusgabeB() As Byte
    Dim APos As Integer
    Dim SpPos As Integer
    Dim ZePos As Integer
    Dim InterneVersion As Boolean = False


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    ''' <summary>
    ''' Shows the wait cursor while it runs. Every failure shows a message and jumps to Ende, so the
    ''' cursor is always restored. The port is not closed on any path, so a later call reuses it as
    ''' already open.
    ''' </summary>
    Sub ReadSettings()

        Dim datenduplikat As String
        Dim DatenRing As String

        Try

            Me.Cursor = Cursors.WaitCursor

            ' The port is only configured and opened when it is closed, so a name change in
            ' ComNrBox has no effect while it stays open.
            If SerialPort1.IsOpen = False Then
                With SerialPort1
                    .PortName = ComNrBox.Text
                    .Open()
                End With
            End If

        Catch ex As Exception
            ' If opening fails, the whole exchange is skipped.
            MessageBox.Show(SPuni_Sprachmodul.SPunitxtSchnittstelle1, SPuni_Sprachmodul.SPunitxtSchnittstelle2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo Ende
        End Try

        Try
            ' Leftover input is dropped so that the exact byte counts checked below match only the
            ' replies to the commands sent here.
            SerialPort1.DiscardInBuffer()
            Thread.Sleep(200)     ' wichtig!
            Dim zaehler As Integer = 0
            Timer1.Enabled = False
            ' Each wait loop ends when the expected bytes arrive or when Timer1.Enabled becomes
            ' False, which the loops treat as the timeout.
            Timer1.Interval = 2500
            Timer1.Enabled = True
            Do
                SerialPort1.Write("n")
                ' Application.DoEvents keeps the form responsive and lets the timer's tick run
                ' during the busy wait.
                While SerialPort1.BytesToRead < 6 And Timer1.Enabled
                    Application.DoEvents()
                End While
                ' Re-arms the timer for a possible second try, keeping the 2500 ms interval.
                Timer1.Enabled = True
                zaehler += 1
            Loop Until SerialPort1.BytesToRead >= 6 Or zaehler >= 2      ' pendeln max. zwei Mal
            If SerialPort1.BytesToRead < 6 Then
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtVerbindungsaufbau2, SPuni_Sprachmodul.SPunitxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Ende
            End If

            ' The reply must be exactly six bytes. More bytes than that count as a wrong reply and
            ' show the fourth message.
            If SerialPort1.BytesToRead = 6 Then
                datenduplikat = SerialPort1.ReadExisting
                ' "N OK" followed by CR LF is exactly the six bytes expected.
                If datenduplikat <> "N OK" & vbCrLf Then
                    MessageBox.Show(SPuni_Sprachmodul.SPunitxtVerbindungsaufbau3, SPuni_Sprachmodul.SPunitxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo Ende
                End If

            Else
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtVerbindungsaufbau4, SPuni_Sprachmodul.SPunitxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Ende
            End If


            SerialPort1.Write("a")
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            While SerialPort1.BytesToRead < 11 And Timer1.Enabled
                Application.DoEvents()
            End While

            ' A disabled timer here means the eleven bytes did not arrive in time.
            If Timer1.Enabled = False Then
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS2, SPuni_Sprachmodul.SPunitxtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Ende
            End If

            ' Eleven bytes are "HEX", six hex digits and CR LF.
            If SerialPort1.BytesToRead = 11 Then
                datenduplikat = SerialPort1.ReadExisting
                If Mid(datenduplikat, 1, 3) <> "HEX" Then
                    MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS3, SPuni_Sprachmodul.SPunitxtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo Ende
                End If
            Else
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS4, SPuni_Sprachmodul.SPunitxtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Ende
            End If

            ' Characters 4 to 9 are the hex digits. For example, "HEX0001F4" plus CR LF becomes
            ' "&H0001F4".
            datenduplikat = "&H" & Mid(datenduplikat, 4, 6)
            ' CInt accepts the "&H" prefix and reads the text as hexadecimal, so "&H0001F4" gives
            ' 500.
            AnzdDatensätze = CInt(datenduplikat)
            DatenRing = SPuni_Sprachmodul.SPunitxtAnzDS1 & ": " & AnzdDatensätze & vbCrLf

            SerialPort1.Write("d")
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            While SerialPort1.BytesToRead < 10 And Timer1.Enabled
                Application.DoEvents()
            End While

            If Timer1.Enabled = False Then
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS2, "Date", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Ende
            End If

            ' The ten bytes are eight characters plus CR LF, with a dot required as the third
            ' character.
            If SerialPort1.BytesToRead = 10 Then
                datenduplikat = SerialPort1.ReadExisting
                If Mid(datenduplikat, 3, 1) <> "." Then
                    MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS3, "Date", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo Ende
                End If
            Else
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS4, "Date", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Ende
            End If

            ' Drops the trailing CR LF and keeps the eight date characters.
            datenduplikat = Mid(datenduplikat, 1, 8)
            DatenRing += SPuni_Sprachmodul.SPunitxtDatum5 & datenduplikat & vbCrLf

            SerialPort1.Write("t")
            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            While SerialPort1.BytesToRead < 7 And Timer1.Enabled
                Application.DoEvents()
            End While

            If Timer1.Enabled = False Then
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS2, "Time", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Ende
            End If

            ' The seven bytes are five characters plus CR LF, with a colon required as the third
            ' character.
            If SerialPort1.BytesToRead = 7 Then
                datenduplikat = SerialPort1.ReadExisting
                If Mid(datenduplikat, 3, 1) <> ":" Then
                    MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS3, "Time", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo Ende
                End If
            Else
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS4, "Time", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Ende
            End If

            ' Keeps the five time characters without the line end.
            datenduplikat = Mid(datenduplikat, 1, 5)
            DatenRing += SPuni_Sprachmodul.SPunitxtZeit5 & datenduplikat & vbCrLf
            ' Cleared so that the next reply is gathered from an empty string.
            datenduplikat = ""

            ' Two commands are sent 100 ms apart. Their combined reply has no fixed length, so it
            ' is gathered in chunks until "H=" appears in it.
            SerialPort1.Write("v")
            Thread.Sleep(100)
            SerialPort1.Write("e")

            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            While datenduplikat.Contains("H=") = False And Timer1.Enabled
                Application.DoEvents()

                If SerialPort1.BytesToRead > 0 Then
                    datenduplikat += SerialPort1.ReadExisting
                End If
            End While

            If Timer1.Enabled = False Then
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS2, "VE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Ende
            End If

            If datenduplikat.Contains("H=") Then
                ' The gathered text must carry "GRM" in characters 5 to 7, counting from the start
                ' of everything received after "v" and "e".
                If Mid(datenduplikat, 5, 3) <> "GRM" Then
                    MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS3, "VE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo Ende
                End If
            Else
                MessageBox.Show(SPuni_Sprachmodul.SPunitxtAnzDS4, "VE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo Ende
            End If

            ' VE holds the raw reply for VE_auswerten. A False result ends the method without
            ' showing the summary.
            VE = datenduplikat

            Dim OK As Boolean = VE_auswerten()

            If OK = False Then
                GoTo Ende
            End If

            ' Spannung is appended as it stands after VE_auswerten has run.
            DatenRing += SPuni_Sprachmodul.SPunitxtSpannung & Spannung & vbCrLf

            ' The summary lists the record count, date, time and Spannung, one per line.
            MessageBox.Show(DatenRing, "Garlavo BT Comm", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' Any unexpected error during the exchange, such as a port failure in Write or
            ' ReadExisting, is shown with its full text. Control then continues at Ende.
            Beep()
            MessageBox.Show("Error: " & ex.ToString)
        End Try
' This is the common exit for every GoTo and for both catch paths, so the cursor reset always
' runs.
Ende:
        Me.Cursor = Cursors.Default
    End Sub


End Class
