' Sets up the main form when it loads and shuts the program down when it closes. Loading runs
' language and device setup, fills the weekday lists, the COM-port box and the image list, then
' branches by device name and version.
Partial Public Class SPuni
    Inherits System.Windows.Forms.Form

    ' Beenden des Programs:
    Private Sub SPuni_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The port is closed first so it is not left held; Application.Exit then ends the whole
        ' program.
        If SerialPort1.IsOpen Then
            SerialPort1.Close()
        End If
        Application.Exit()
    End Sub

    Private Sub SPuni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failing step is skipped and loading continues with the next one.
        On Error Resume Next

        'Sprache und Form anpassen
        SPuni_Sprache_laden()
        SPuni_an_Device_anpassen()

        'get eigenes Dir:
        get_mydir()

        'Füllen der Wochentagslistboxen:
        For i = 1 To 7
            ' Index 1 is Monday, abbreviated, in all five lists.
            Zeit1ListBox.Items.Add(WeekdayName(i, True, FirstDayOfWeek.Monday))
            Zeit2ListBox.Items.Add(WeekdayName(i, True, FirstDayOfWeek.Monday))
            Zeit3ListBox.Items.Add(WeekdayName(i, True, FirstDayOfWeek.Monday))
            Zeit4ListBox.Items.Add(WeekdayName(i, True, FirstDayOfWeek.Monday))
            Zeit5ListBox.Items.Add(WeekdayName(i, True, FirstDayOfWeek.Monday))
        Next i

        'Fuellen der ComboBox mit den COM-Ports
        For Each Str As String In My.Computer.Ports.SerialPortNames

            ' Keeps only the digits after the first three characters, so a name like COM3x becomes
            ' COM3.
            Dim CharArr() As Char = Str.Substring(3).ToCharArray
            Str = "COM"

            For Each Ch As Char In CharArr
                If Char.IsDigit(Ch) Then Str &= Ch.ToString
            Next

            ComNrBox.Items.Add(Str)

        Next

        If COMPort <> "" Then
            SerialPort1.PortName = COMPort
            ComNrBox.Text = COMPort
        Else
            ' With no ports listed this fails and the error handling skips it.
            ComNrBox.SelectedIndex = 0
        End If


        'PictureBox für Drag and drop aktivieren:
        SW0PicBox.AllowDrop = True
        SW1PicBox.AllowDrop = True
        SW2PicBox.AllowDrop = True
        Z1SW0PicBox.AllowDrop = True
        Z1SW1PicBox.AllowDrop = True
        Z1SW2PicBox.AllowDrop = True
        Z2SW0PicBox.AllowDrop = True
        Z2SW1PicBox.AllowDrop = True
        Z2SW2PicBox.AllowDrop = True
        Z3SW0PicBox.AllowDrop = True
        Z3SW1PicBox.AllowDrop = True
        Z3SW2PicBox.AllowDrop = True
        Z4SW0PicBox.AllowDrop = True
        Z4SW1PicBox.AllowDrop = True
        Z4SW2PicBox.AllowDrop = True
        Z5SW0PicBox.AllowDrop = True
        Z5SW1PicBox.AllowDrop = True
        Z5SW2PicBox.AllowDrop = True


        Dim ii As Integer = 0

        'Bitmaps fuer Listview1 laden, wenn sie im Pfad vorhanden sind
        For i = 0 To 255

            If IO.File.Exists(mydir & i & ".bmp") Then
                Err.Clear()
                ' Copying into a new Bitmap lets the file be released when the Using block ends.
                Using fileBitmap As New Bitmap(mydir & i & ".bmp")
                    ImageList1.Images.Add(New Bitmap(fileBitmap))
                End Using
                ' Err was cleared above, so only this file's load counts here.
                If Err.Number = 0 Then

                    ' ii counts only the images actually added, keeping each item's image index in
                    ' step: with only 0.bmp and 5.bmp present, item 5 gets index 1.
                    ListView1.Items.Add(CStr(i), ii)

                    ii += 1
                End If
            End If

        Next i


        ' GR33 always takes the second branch, whatever its version.
        If Devicename <> "GR33" And Version < 6.198 Then
            'Version < 6.198 Versionen:
            VE_auswerten()
        Else
            'Version 6.198 und hoeher
            VE_auswerten62()
        End If


        Me.BringToFront()

    End Sub
End Class
