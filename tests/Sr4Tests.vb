Imports System.Reflection

Public Class Sr4Tests
    ''' <summary>Opens the SR4 window as a user does: autodetect in SelectDevice.</summary>
    Private Function Open() As SR4
        Ui.Detect()
        Return Forms.SR4
    End Function

    <Fact>
    Public Sub OpenConnectsAndShowsRecords()
        Dim sign = Ui.Connect("COM8", "SR4")
        sign.Measure(40) : sign.Measure(55)
        Ui.Run(Sub()
                   Dim w = Open()
                   Assert.True(w.Visible)
                   Assert.True(w.SerialPort1.IsOpen)
                   Assert.Equal("2", w.AnzdDatensätze.Text)
                   w.ConnectButton.PerformClick()
                   Assert.False(w.SerialPort1.IsOpen)
                   w.ConnectButton.PerformClick()
                   Assert.True(w.SerialPort1.IsOpen)
                   w.ComNrBox.Text = "COM9"
                   Assert.False(w.SerialPort1.IsOpen)
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub UploadThenReadReturnsTheValues()
        Dim sign = Ui.Connect("COM8", "SR4")
        Ui.Run(Sub()
                   Dim w = Open()
                   w.SU.Text = "35" : w.SO.Text = "120" : w.Bidirekt_CheckBox.Checked = True
                   w.UploadSettingsButton.PerformClick()
                   Assert.Empty(Ui.Messages)
                   Assert.Equal({"035", "120", "001"}, {sign.Settings("SU"), sign.Settings("SO"), sign.Settings("SN")})
                   w.SU.Text = "" : w.SO.Text = "" : w.Bidirekt_CheckBox.Checked = False
                   w.ReadSettingsButton.PerformClick()
                   Assert.Equal({"035", "120"}, {w.SU.Text, w.SO.Text})
                   Assert.True(w.Bidirekt_CheckBox.Checked)
                   Dim shown = Ui.Messages.Single
                   Assert.Contains(": 0" & vbCrLf & SR4_Sprachmodul.SR4txtDatum5 & Now.ToString("dd.MM.yy"), shown)
                   Assert.Contains(SR4_Sprachmodul.SR4txtSpannung & "12.6V", shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub UploadStopsOnThresholdOutOfRange()
        Dim sign = Ui.Connect("COM8", "SR4")
        Ui.Run(Sub()
                   Dim w = Open()
                   w.SU.Text = "256"
                   w.UploadSettingsButton.PerformClick()
                   Assert.Equal(SR4_Sprachmodul.SR4txtWerte1 & ": " & SR4_Sprachmodul.SR4txtWerte2, Ui.Messages.Single)
               End Sub)
        Assert.Equal("020", sign.Settings("SU"))
    End Sub

    <Fact>
    Public Sub DownloadWritesTheDumpAndClears()
        Dim sign = Ui.Connect("COM8", "SR4")
        sign.Measure(40) : sign.Measure(55)
        Dim dump = sign.Records.Concat(Enumerable.Repeat(CByte(&H1A), 10)).ToArray
        Ui.SaveAs = Path.Combine(Path.GetTempPath, "sr4test.SR4")
        File.Delete(Ui.SaveAs)
        Ui.Run(Sub()
                   Dim w = Open()
                   w.DownloadButton.PerformClick()
                   Assert.Empty(Ui.Messages)
                   Assert.Equal("0", w.AnzdDatensätze.Text)
               End Sub)
        Assert.Equal(dump, File.ReadAllBytes(Ui.SaveAs))
        Assert.Empty(sign.Records)
        File.Delete(Ui.SaveAs) : Ui.SaveAs = Nothing
    End Sub

    ''' <summary>Waits for count bytes on the port and runs the handler that Mono never raises.</summary>
    Private Sub Receive(w As SR4, count As Integer)
        While w.SerialPort1.BytesToRead < count : Threading.Thread.Sleep(10) : End While
        GetType(SR4).GetMethod("SerialPort1_DataReceived", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(w, {Nothing, Nothing})
    End Sub

    <Fact>
    Public Sub TerminalSendsKeysAndShowsMeasurementLines()
        Dim sign = Ui.Connect("COM8", "SR4")
        Ui.Run(Sub()
                   Dim w = Open()
                   Dim t = w.RTextBox1
                   Dim key As New KeyPressEventArgs("n"c)
                   GetType(SR4).GetMethod("RTextBox1_KeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(w, {t, key})
                   Assert.True(key.Handled)
                   Receive(w, 6)
                   Assert.Equal("N OK" & vbCrLf, t.Text)
                   Dim kmh = "045km/h 2.5m 0.30sec" & vbCrLf & "-031km/h 1.0m 0.20sec" & vbCrLf & "Messung" & vbCrLf
                   sign.Send(kmh)
                   Receive(w, kmh.Length)
                   t.Select(t.Find("045"), 1)
                   Assert.Equal(Color.Green, t.SelectionColor)
                   t.Select(t.Find("Mess"), 1)
                   Assert.Equal(Color.Blue, t.SelectionColor)
                   t.Select(t.Find("-031"), 1)
                   Assert.Equal(Color.Red, t.SelectionColor)
                   Assert.Equal(HorizontalAlignment.Right, t.SelectionAlignment)
                   GlobalVariables.Einheiten = "MPH"
                   Dim metres = "045mph  2.5m 0.30sec" & vbCrLf & "-031mph  1.0m 0.20sec" & vbCrLf
                   sign.Send(metres)
                   Receive(w, metres.Length)
                   GlobalVariables.Einheiten = "km/h"
                   Assert.Equal({"045mph 98in 0.30sec", "-031mph 39in 0.20sec", ""}, t.Lines.Skip(4))
                   Assert.Equal("4", w.AnzdDatensätze.Text)
               End Sub)
    End Sub
End Class
