Imports System.Reflection

Public Class Sr4Tests
    ''' <summary>Opens the SR4 window as a user does: autodetect in SelectDevice.</summary>
    Private Function Open() As SR4
        Ui.Detect()
        Return Forms.SR4
    End Function

    <Fact>
    Public Sub OpenConnectsAndShowsRecords()
        ' Two measurements give the record count of 2 that is checked once the window opens.
        Dim sign = Ui.Connect("COM8", "SR4")
        sign.Measure(40) : sign.Measure(55)
        Ui.Run(Sub()
                   Dim w = Open()
                   Assert.True(w.Visible)
                   Assert.True(w.SerialPort1.IsOpen)
                   Assert.Equal("2", w.AnzdDatensätze.Text)
                   ' ConnectButton toggles the port closed and then open again.
                   w.ConnectButton.PerformClick()
                   Assert.False(w.SerialPort1.IsOpen)
                   w.ConnectButton.PerformClick()
                   Assert.True(w.SerialPort1.IsOpen)
                   ' Changing the port name closes the open port.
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
                   ' Checking Bidirekt is uploaded as SN "001", and SU 35 is padded to "035".
                   Assert.Equal({"035", "120", "001"}, {sign.Settings("SU"), sign.Settings("SO"), sign.Settings("SN")})
                   w.SU.Text = "" : w.SO.Text = "" : w.Bidirekt_CheckBox.Checked = False
                   w.ReadSettingsButton.PerformClick()
                   Assert.Equal({"035", "120"}, {w.SU.Text, w.SO.Text})
                   Assert.True(w.Bidirekt_CheckBox.Checked)
                   Dim shown = Ui.Messages.Single
                   ' After the read, the message must contain ": 0", then the date label and
                   ' today's date on the next line.
                   Assert.Contains(": 0" & vbCrLf & SR4_Sprachmodul.SR4txtDatum5 & Now.ToString("dd.MM.yy"), shown)
                   Assert.Contains(SR4_Sprachmodul.SR4txtSpannung & "12.6V", shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub UploadStopsOnThresholdOutOfRangeOrPortNotOpening()
        Dim sign = Ui.Connect("COM8", "SR4")
        Ui.Run(Sub()
                   Dim w = Open()
                   w.SU.Text = "256"
                   ' 256 is out of range, so the upload stops with a single values message before
                   ' the port is used.
                   w.UploadSettingsButton.PerformClick()
                   Assert.Equal(SR4_Sprachmodul.SR4txtWerte1 & ": " & SR4_Sprachmodul.SR4txtWerte2, Ui.Messages.Single)
                   w.SU.Text = "35"
                   ' No link exists for COM99, so the port fails to open and a second message
                   ' follows.
                   w.ComNrBox.Text = "COM99"
                   w.UploadSettingsButton.PerformClick()
                   Assert.Equal(SR4_Sprachmodul.SR4txtSchnittstelle2 & ": " & SR4_Sprachmodul.SR4txtSchnittstelle1, Ui.Messages.Last)
                   Assert.Equal(2, Ui.Messages.Count)
               End Sub)
        ' SU remains 020, so neither attempt reached the sign.
        Assert.Equal("020", sign.Settings("SU"))
    End Sub

    <Fact>
    Public Sub DownloadWritesTheDumpAndClears()
        Dim sign = Ui.Connect("COM8", "SR4")
        sign.Measure(40) : sign.Measure(55)
        ' The saved file must hold the sign's records followed by ten bytes of &H1A.
        Dim dump = sign.Records.Concat(Enumerable.Repeat(CByte(&H1A), 10)).ToArray
        ' SaveAs answers the save dialog; any earlier file is deleted first so that it cannot
        ' satisfy the check.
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
        ' Resetting SaveAs to Nothing makes later file dialogs cancel.
        File.Delete(Ui.SaveAs) : Ui.SaveAs = Nothing
    End Sub

    ''' <summary>Types key into the terminal box, as a user does.</summary>
    Private Sub Type(w As SR4, key As Char)
        Dim e As New KeyPressEventArgs(key)
        ' The key handler is not public, so it is invoked through reflection, and it must mark the
        ' key as handled.
        GetType(SR4).GetMethod("RTextBox1_KeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(w, {w.RTextBox1, e})
        Assert.True(e.Handled)
    End Sub

    ''' <summary>Lets the program's UI run until the terminal box shows text ending in last.</summary>
    Private Sub Shows(t As RichTextBox, last As String)
        Dim until = Now.AddSeconds(10)
        ' DoEvents lets the serial events run while waiting up to ten seconds; And checks the time
        ' even after the text matches.
        While Not t.Text.EndsWith(last) And Now < until : Application.DoEvents() : End While
        Assert.EndsWith(last, t.Text)
    End Sub

    <Fact>
    Public Sub TerminalSendsKeysAndShowsMeasurementLines()
        Dim sign = Ui.Connect("COM8", "SR4")
        Ui.Run(Sub()
                   Dim w = Open()
                   Dim t = w.RTextBox1
                   Type(w, "n"c)
                   Shows(t, "N OK" & vbCrLf)
                   sign.Measure(50)
                   Type(w, "m"c)
                   Shows(t, "M OK" & vbCrLf)
                   sign.Measure(45, 1, 2.5) : sign.Measure(31, 2, 1)
                   Shows(t, "-031km/h 1.0m 0.12sec" & vbCrLf)
                   Assert.Equal({"N OK", "M OK", "045km/h 2.5m 0.20sec"}, t.Lines.Take(3))
                   t.Select(t.Find("045"), 1)
                   ' Measurement lines show green, command replies blue, and the -031 line red and
                   ' right-aligned.
                   Assert.Equal(Color.Green, t.SelectionColor)
                   t.Select(t.Find("M OK"), 1)
                   Assert.Equal(Color.Blue, t.SelectionColor)
                   t.Select(t.Find("-031"), 1)
                   Assert.Equal(Color.Red, t.SelectionColor)
                   Assert.Equal(HorizontalAlignment.Right, t.SelectionAlignment)
                   ' In MPH mode, lengths show in inches: 2.5 m becomes 98in (2.5 / 0.0254 = 98.4)
                   ' and 1.0 m becomes 39in; the units are reset to km/h before asserting so later
                   ' tests are unaffected.
                   GlobalVariables.Einheiten = "MPH"
                   sign.Send("045mph  2.5m 0.30sec" & vbCrLf & "-031mph  1.0m 0.20sec" & vbCrLf)
                   Shows(t, "0.20sec" & vbCrLf)
                   GlobalVariables.Einheiten = "km/h"
                   Assert.Equal({"045mph 98in 0.30sec", "-031mph 39in 0.20sec", ""}, t.Lines.Skip(4))
                   Assert.Equal("4", w.AnzdDatensätze.Text)
                   sign.Send(String.Concat(Enumerable.Range(1, 120).Select(Function(n) "Zeile " & n & vbCrLf)))
                   Shows(t, "Zeile 120" & vbCrLf)
                   ' After 120 more lines the box holds 100 lines, so older lines are trimmed.
                   Assert.Equal(100, t.Lines.Length)
               End Sub)
    End Sub
End Class
