' Downloads recorded data sets from a serial-connected device into a user-chosen file, and uploads
' an image-list picture to the device. The download handshakes with "n", reads the data-set count
' after "a", and requests data with byte 0x15. It then streams everything into a temp file until
' ten consecutive 0x1A bytes arrive or the line stays silent, copies the file, and can clear
' device memory with "l". SendPic announces a picture name, converts the bitmap with a
' device-specific pattern routine into AusgabeB, and sends it in blocks that the device echoes.
' Every wait polls BytesToRead while Timer1.Enabled stays true, so each wait ends when Timer1
' turns disabled.
Option Strict On
Imports System.IO
Imports System.IO.Ports

Partial Public Class SPuni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each failed step shows a message and leaves through Exit Try or GoTo. Both paths continue at
    ''' Ausgang, which closes any open file, resets the cursor and closes Progress.
    ''' </summary>
    Private Sub DownloadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadButton.Click
        Dim Anz As Integer
        Dim Werte1(), Werte2() As Byte
        Dim Nummer As Int16
        Dim FileNr As Short
        Dim Eingabe(0 To 10) As Byte

        Dim j As Integer
        Dim Satz, FileName As String
        Dim AnzDS As Integer

        Try
            Me.Cursor = Cursors.WaitCursor
            Progress.ready = False

            ' The port opens lazily with the name typed in ComNrBox. Changing that box closes the
            ' port, so the next click reopens it under the new name.
            If Not SerialPort1.IsOpen Then
                SerialPort1.PortName = ComNrBox.Text
                SerialPort1.Open()
            End If
        Catch ex As Exception
            MessageBox.Show(SPunitxtSchnittstelle1, SPunitxtSchnittstelle2, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GoTo Ausgang
        End Try

        Try
            ' Drops stale input and pauses one second before the handshake, so old bytes cannot be
            ' taken for the reply.
            SerialPort1.DiscardInBuffer()
            Threading.Thread.Sleep(1000)

            ' Sends "n" and waits up to 2500 ms for six bytes. Because j must stay below 2, there
            ' are at most two attempts. Re-enabling the timer at the end of the first attempt
            ' restarts the timeout for the second.
            j = 0
            Timer1.Enabled = False
            Timer1.Interval = 2500
            Timer1.Enabled = True
            Do
                SerialPort1.Write("n")
                While ((SerialPort1.BytesToRead < 6) And Timer1.Enabled)
                    Application.DoEvents()
                End While
                Timer1.Enabled = True
                j += 1
            Loop While ((SerialPort1.BytesToRead < 6) And (j < 2))

            If SerialPort1.BytesToRead < 6 Then
                MessageBox.Show(SPunitxtVerbindungsaufbau2, SPunitxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Try
            End If

            ' Exactly six bytes are required, since "N OK" plus CR LF is 4 + 2 characters. More
            ' than six is rejected as unexpected data.
            If SerialPort1.BytesToRead = 6 Then
                Satz = SerialPort1.ReadExisting()
                If Not Satz = "N OK" & vbCrLf Then
                    MessageBox.Show(SPunitxtVerbindungsaufbau3, SPunitxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Try
                End If
            Else
                MessageBox.Show(SPunitxtVerbindungsaufbau4, SPunitxtVerbindungsaufbau1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Try
            End If


            ' The count reply must be exactly eleven bytes and start with "HEX": three letters,
            ' six hex digits and CR LF.
            SerialPort1.Write("a") 'Anzahl der Datensätze auslesen

            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            While ((SerialPort1.BytesToRead < 11) And Timer1.Enabled)
                Application.DoEvents()
            End While

            If Timer1.Enabled = False Then
                MessageBox.Show(SPunitxtAnzDS2, SPunitxtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Try
            End If

            If SerialPort1.BytesToRead = 11 Then
                Satz = SerialPort1.ReadExisting
                If Mid(Satz, 1, 3) <> "HEX" Then
                    MessageBox.Show(SPunitxtAnzDS3, SPunitxtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Try
                End If
            Else
                MessageBox.Show(SPunitxtAnzDS4, SPunitxtAnzDS1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Try
            End If

            'Übernehmen der Anzahl der Datensätze
            Satz = "&H" & Mid(Satz, 4, 6)
            ' Mid takes characters 4 to 9, and the "&H" prefix makes CInt parse them as hex. For
            ' example, "HEX00012A" plus CR LF gives "&H00012A", which is 298 data sets.
            AnzDS = CInt(Satz)

SaveDialog:
            SaveFileDialog1.FileName = SPunitxtneu
            SaveFileDialog1.Filter = SPunitxtDateien

            ' Yes overwrites the existing file, No reopens the dialog, and Cancel jumps to Ende.
            ' Cancel therefore skips both the download and the memory clear.
            If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Try

            If File.Exists(SaveFileDialog1.FileName) Then
                Select Case (MessageBox.Show(SPunitxtersetzen1 & SaveFileDialog1.FileName & SPunitxtersetzen2, _
                                   "Garlavo GRS", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning))
                    Case Windows.Forms.DialogResult.Yes
                        GoTo Start
                    Case Windows.Forms.DialogResult.No
                        GoTo SaveDialog
                    Case Windows.Forms.DialogResult.Cancel
                        GoTo Ende
                End Select
            End If

Start:

            Progress.Show()
            Progress.Label1.Text = "Anzahl der Datensätze: " & AnzDS
            ' Any old temp file is deleted first so that the binary writes start from an empty
            ' file.
            FileName = System.IO.Path.GetTempPath() & "SRABT.tmp"
            If File.Exists(FileName) Then
                My.Computer.FileSystem.DeleteFile(FileName)
            End If
            FileNr = CShort(FreeFile())
            FileOpen(FileNr, FileName, OpenMode.Binary)

            ' The array has two elements, but only its first byte, 0x15, is sent.
            ReDim Werte2(0 To 1)
            Werte2(0) = &H15
            SerialPort1.Write(Werte2, 0, 1) 'Daten anfordern

            ' Waits up to five seconds for the first reply byte. If nothing arrives, the receive
            ' block is skipped and the check after it reports the failure.
            Timer1.Enabled = False
            Timer1.Interval = 5000
            Timer1.Enabled = True
            While ((Timer1.Enabled) And (SerialPort1.BytesToRead < 1))
                Application.DoEvents()
            End While

            If SerialPort1.BytesToRead > 0 Then
                Timer1.Enabled = False
                Timer1.Interval = 3000
                Timer1.Enabled = True

                ' Runs until the end marker sets Progress.ready, or until three seconds pass
                ' without data. The timer is restarted after every chunk, so this is a silence
                ' timeout rather than a total limit.
                While ((Not Progress.ready) And Timer1.Enabled)
                    While (SerialPort1.BytesToRead <> 0)
                        ' Reads whatever is currently buffered and appends that chunk to the temp
                        ' file.
                        Anz = SerialPort1.BytesToRead
                        ReDim Werte1(0 To Anz - 1)
                        Nummer = CShort(SerialPort1.Read(Werte1, 0, Anz))
                        FilePut(FileNr, Werte1) 'Write zum File

                        ' Eingabe(1..10) holds the last ten bytes received, across chunk borders.
                        ' A chunk shorter than ten shifts the window left: with Nummer = 3,
                        ' Eingabe(4..10) move to (1..7) and the three new bytes fill (8..10). A
                        ' longer chunk fills the window from its own last ten bytes.
                        If Nummer < 10 Then 'Write Eingabe-Array
                            For j = Nummer + 1 To 10
                                Eingabe(j - Nummer) = Eingabe(j)
                            Next
                            For j = 1 To Nummer
                                Eingabe(10 - Nummer + j) = Werte1(j - 1)
                            Next
                        Else
                            For j = 1 To 10
                                Eingabe(11 - j) = Werte1(Nummer - j)
                            Next
                        End If

                        'Ende Transfer Prüfen
                        If Eingabe(1) = &H1A And Eingabe(2) = &H1A And _
                            Eingabe(3) = &H1A And Eingabe(4) = &H1A And _
                            Eingabe(5) = &H1A And Eingabe(6) = &H1A And _
                            Eingabe(7) = &H1A And Eingabe(8) = &H1A And _
                            Eingabe(9) = &H1A And Eingabe(10) = &H1A Then Progress.ready = True

                        Timer1.Enabled = False
                        Timer1.Interval = 3000
                        Timer1.Enabled = True
                    End While

                    Application.DoEvents()
                    ' The bar value is derived from the file length. With AnzDS = 298 and 1500
                    ' bytes written, 1500 / 5 / 300 * 99.5 = 99.5, which CInt rounds to 100.
                    Progress.ProgressBar1.Value = CInt(LOF(FileNr) / 5 / (AnzDS + 2) * 99.5)
                End While

                'Schließen und Kopieren des Files
                FileClose(FileNr)
                ' FileNr is reset so that Ausgang does not close the file a second time.
                FileNr = 0
                FileCopy(FileName, SaveFileDialog1.FileName)
                Kill(FileName)
            End If

            ' The timer is disabled here only when the loop ended by silence or no byte ever
            ' arrived. In the silence case the temp file has already been copied to the target.
            If Timer1.Enabled = False Then
                MessageBox.Show(SPunitxtDUE1, "Garlavo BT Comm", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Try
            End If

            ' The memory clear runs only when the checkbox is ticked.
            If Not Speicher_löschen.Checked = True Then GoTo Ende

            'Löschen des Speichers
            SerialPort1.Write("l")
            Threading.Thread.Sleep(100)
            ' Sends "l" twice, 100 ms apart. The expected reply is "L?" CR LF "OK" CR LF, which is
            ' eight bytes.
            SerialPort1.Write("l")

            Timer1.Enabled = False
            Timer1.Interval = 3000
            Timer1.Enabled = True
            While ((SerialPort1.BytesToRead < 8) And Timer1.Enabled)
                Application.DoEvents()
            End While

            If Timer1.Enabled = False Then
                MessageBox.Show(SPunitxtLL2, SPunitxtLL1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Try
            End If

            If SerialPort1.BytesToRead = 8 Then
                Satz = SerialPort1.ReadExisting()
                If Not Satz = "L?" & vbCrLf & "OK" & vbCrLf Then
                    MessageBox.Show(SPunitxtLL3, SPunitxtLL1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Try
                End If
            Else
                MessageBox.Show(SPunitxtLL4, SPunitxtLL1, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Try
            End If

Ende:

        Catch ex As Exception
            ' Reports any exception not handled above, then falls through to the shared cleanup.
            Beep()
            MessageBox.Show("Error: " & ex.ToString)
        End Try
Ausgang:
        If FileNr <> 0 Then FileClose(FileNr)
        Me.Cursor = Cursors.Default
        Progress.Close()
    End Sub

    Private Sub ComNrBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComNrBox.SelectedIndexChanged
        ' Closes the port so the next download reopens it under the newly selected name.
        If SerialPort1.IsOpen Then SerialPort1.Close()
    End Sub

    Private Sub ComNrBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComNrBox.TextChanged
        ' Same as the selection handler, for text typed directly into the box.
        If SerialPort1.IsOpen Then SerialPort1.Close()
    End Sub

    ''' <summary>
    ''' Returns True only after every block has been echoed correctly. Every early Exit Function
    ''' returns the default False. The port must already be open, and Devicename, Optionen and the
    ''' layout fields must already be set.
    ''' </summary>
    Private Function SendPic(ByVal PicName As String, ByVal PicNumber As Integer) As Boolean
        Dim Check As Boolean = False
        Dim Antwort(10) As Byte

        Dim BytesAnz As Integer
        Dim DataBerAnz As Integer = 256
        Dim n, i As Integer
        Dim oRectangle As Rectangle
        Dim oBitMap As Bitmap
        Dim oBitMapData As Imaging.BitmapData

        'Start NG-Bildübertragung
        Try
            SerialPort1.DiscardInBuffer()
            SerialPort1.Write("s") 'Starte NG-Bildübertragung

            Threading.Thread.Sleep(100)
            SerialPort1.Write("p")

            Threading.Thread.Sleep(100)
            SerialPort1.Write(PicName)

            Threading.Thread.Sleep(100)
            ' The 11-byte reply is "SP", the name, CR LF, "OK" and CR LF, which is 8 + name
            ' length, so this check fits a three-character PicName. ReceivedBytesThreshold is set
            ' back to 1 on every exit path.
            SerialPort1.ReceivedBytesThreshold = 11
            ' The timer starts with whatever Interval is current; the interval is reset to 3000
            ' only after the wait.
            Timer1.Enabled = True
            While SerialPort1.BytesToRead < 11 And Timer1.Enabled
                Application.DoEvents()
            End While
            Timer1.Enabled = False
            Timer1.Interval = 3000
            ' Any exception in this block, including a read that times out, is reported as
            ' "Timeout!".
            SerialPort1.Read(Antwort, 0, 11)
            If Not System.Text.Encoding.ASCII.GetString(Antwort) = "SP" & PicName & vbCrLf & "OK" & vbCrLf Then
                SerialPort1.ReceivedBytesThreshold = 1
                MessageBox.Show("Wrong Answer: " & System.Text.Encoding.ASCII.GetString(Antwort), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Cursors.Default
                Exit Function
            End If

        Catch Timeout As Exception
            SerialPort1.ReceivedBytesThreshold = 1
            MessageBox.Show("Timeout!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Exit Function
        End Try

        SerialPort1.ReceivedBytesThreshold = 1

        'Konvertieren der Pixelwerte in ein Byte-Array
        oBitMap = New Bitmap(ImageList1.Images.Item(PicNumber))
        oRectangle = New Rectangle(0, 0, oBitMap.Width, oBitMap.Height)
        ' Locks the bitmap as 24 bits per pixel, which GDI+ lays out in B, G, R order. Stride
        ' includes row padding to a multiple of four: a width of 45 gives 135 bytes per row and a
        ' stride of 136.
        oBitMapData = oBitMap.LockBits(oRectangle, Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format24bppRgb)
        BytesAnz = oBitMapData.Stride * oBitMapData.Height
        ReDim MatrixB(0 To BytesAnz - 1)
        System.Runtime.InteropServices.Marshal.Copy(oBitMapData.Scan0, MatrixB, 0, BytesAnz)
        oBitMap.UnlockBits(oBitMapData)

        'Konvertierung der Daten
        Select Case Devicename
            Case "GR33"
                ReDim AusgabeB(0 To 639)
                GR33_Pattern()
            Case "Speedpacer 1168"
                ReDim AusgabeB(0 To 2303)
                SP1168_Pattern()
            Case "Speedpacer 2368"
                ReDim AusgabeB(0 To 2303)
                SP2368_Pattern()
            Case "Speedpacer 2390"
                ReDim AusgabeB(0 To 3071)
                SP2390_Pattern()
            Case "Speedpacer 4568"
                ReDim AusgabeB(0 To 3839)
                SP4568_Pattern()
            Case "GR Matrix 4545"
                ReDim AusgabeB(0 To 3071)
                GR4545_Pattern()
        End Select

        'Senden der Daten in Päcken
        If Devicename = "GR33" Then DataBerAnz = 160

        ReDim Antwort(0 To DataBerAnz - 1)
        SerialPort1.ReceivedBytesThreshold = DataBerAnz
        SerialPort1.DiscardInBuffer()

        ' Sends one block, waits for the device to echo the same number of bytes, and compares
        ' them byte by byte. Any mismatch or exception aborts the upload. For example, the
        ' progress at i = 256 of 2304 is 11.
        For i = 0 To AusgabeB.Length - 1 Step DataBerAnz
            Progress.ProgressBar1.Value = CInt(i / AusgabeB.Length * 100)
            SerialPort1.Write(AusgabeB, i, DataBerAnz) 'Daten senden
            'Warten auf Datenempfang
            Try
                Timer1.Enabled = True
                While ((SerialPort1.BytesToRead < DataBerAnz) And Timer1.Enabled)
                    Application.DoEvents()
                End While

                Timer1.Enabled = False
                Timer1.Interval = 3000
                SerialPort1.Read(Antwort, 0, DataBerAnz)

                For n = 0 To DataBerAnz - 1
                    If Antwort(n) <> AusgabeB(i + n) Then
                        SerialPort1.ReceivedBytesThreshold = 1
                        MessageBox.Show("Wrong Answer: " & System.Text.Encoding.ASCII.GetString(Antwort) & ", instead of: " & System.Text.Encoding.ASCII.GetString(AusgabeB, i, 1), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
                Next

            Catch Timeout As Exception
                SerialPort1.ReceivedBytesThreshold = 1
                MessageBox.Show("Timeout 2!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Cursors.Default
                Exit Function
            End Try
        Next

        SerialPort1.ReceivedBytesThreshold = 1

        Check = True
        Return Check

    End Function

    ''' <summary>
    ''' This routine only sets APos, ZePos and SpPos before each output call. Optionen picks the
    ''' layout, and "FC" produces no output.
    ''' </summary>
    Private Sub GR33_Pattern()
        Dim i, j As Integer

        Select Case Optionen
            Case "S" 'Schleißbild
                APos = 320
                ZePos = 12
                SpPos = 1
                R3_hoch_ausgeben()

                ZePos = 4
                SpPos = 1
                R3_hoch_ausgeben()

                ' Rows step down by eight, starting from Zeilen - 4, and each row covers SpPos 19,
                ' 17, ..., 3 in nine steps. With Zeilen = 16, ZePos is 12 and then 4.
                ZePos = Zeilen + 4
                For i = 1 To CInt(Zeilen / 8)
                    ZePos = ZePos - 8
                    SpPos = 19
                    For j = 1 To 9
                        R3_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next

            Case "C" 'Cycle count
                APos = 0
                ' The four circle calls run at Zeilen - 2, then four, eight and twelve rows lower.
                ' The grid that follows steps rows by four, Zeilen / 4 times.
                ZePos = Zeilen - 2
                SpPos = 1
                Kreis1_ausgeben()
                ZePos = ZePos - 4
                Kreis2_ausgeben()
                ZePos = ZePos - 4
                Kreis3_ausgeben()
                ZePos = ZePos - 4
                Kreis4_ausgeben()

                ZePos = Zeilen + 2
                For i = 1 To CInt(Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 19
                    For j = 1 To 9
                        RG_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next

            Case "FC" 'full count

        End Select

    End Sub

    Private Sub GR4545_Pattern()
        Dim i, j As Integer

        ' Firmware below 4.8 writes column-wise. Each of the Spalten / 16 iterations advances
        ' SpPos by eight, placing C, B and A at +4, +6 and +8, and each goes down Zeilen / 2 rows
        ' from Zeilen - 1 in steps of two. With Spalten = 32, the first pass covers columns 19,
        ' 21, 23, 27, 29 and 31.
        If Version < 4.8 Then '1xx.xx
            APos = 0
            SpPos = CInt((Spalten / 2) - 1)
            For i = 1 To CInt(Spalten / 8 / 2)
                SpPos = SpPos + 4
                ZePos = Zeilen - 1
                For j = 1 To CInt(Zeilen / 2)
                    C_ausgeben()
                    ZePos = ZePos - 2
                Next
                SpPos = SpPos + 2
                ZePos = Zeilen - 1
                For j = 1 To CInt(Zeilen / 2)
                    B_ausgeben()
                    ZePos = ZePos - 2
                Next
                SpPos = SpPos + 2
                ZePos = Zeilen - 1
                For j = 1 To CInt(Zeilen / 2)
                    A_ausgeben()
                    ZePos = ZePos - 2
                Next
            Next

            ' The second pass covers the left half. With Spalten = 32 it starts at -1 and gives
            ' columns 3, 5, 7, 11, 13 and 15.
            SpPos = -1
            For i = 1 To CInt(Spalten / 8 / 2)
                SpPos = SpPos + 4
                ZePos = Zeilen - 1
                For j = 1 To CInt(Zeilen / 2)
                    C_ausgeben()
                    ZePos = ZePos - 2
                Next

                SpPos = SpPos + 2
                ZePos = Zeilen - 1
                For j = 1 To CInt(Zeilen / 2)
                    B_ausgeben()
                    ZePos = ZePos - 2
                Next
                SpPos = SpPos + 2
                ZePos = Zeilen - 1
                For j = 1 To CInt(Zeilen / 2)
                    A_ausgeben()
                    ZePos = ZePos - 2
                Next
            Next

        Else 'Version >= 4.8
            ' Newer firmware writes row-wise. Each group places C, B and A rows at ZePos - 4, -6
            ' and -8, and each row runs eight columns downward in steps of two. With Zeilen = 16,
            ' the rows are 14, 12 and 10, then 6, 4 and 2.
            APos = 0
            ZePos = Zeilen + 2
            For i = 1 To CInt(Zeilen / 8)
                ZePos = ZePos - 4
                SpPos = CInt((Spalten / 2) - 1)
                For j = 1 To 8
                    C_hoch_ausgeben()
                    SpPos = SpPos - 2
                Next
                ZePos = ZePos - 2
                SpPos = CInt((Spalten / 2) - 1)
                For j = 1 To 8
                    B_hoch_ausgeben()
                    SpPos = SpPos - 2
                Next
                ZePos = ZePos - 2
                SpPos = CInt((Spalten / 2) - 1)
                For j = 1 To 8
                    A_hoch_ausgeben()
                    SpPos = SpPos - 2
                Next
            Next

            ' The same row groups are repeated for the right half, with columns from Spalten - 1
            ' down. With Spalten = 32 that is 31 to 17.
            ZePos = Zeilen + 2
            For i = 1 To CInt(Zeilen / 8)
                ZePos = ZePos - 4
                SpPos = Spalten - 1
                For j = 1 To 8
                    C_hoch_ausgeben()
                    SpPos = SpPos - 2
                Next
                ZePos = ZePos - 2
                SpPos = Spalten - 1
                For j = 1 To 8
                    B_hoch_ausgeben()
                    SpPos = SpPos - 2
                Next
                ZePos = ZePos - 2
                SpPos = Spalten - 1
                For j = 1 To 8
                    A_hoch_ausgeben()
                    SpPos = SpPos - 2
                Next
            Next
        End If

    End Sub

End Class
