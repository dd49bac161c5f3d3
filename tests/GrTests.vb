Imports System.Reflection

''' <summary>Start sessions of GR_S and GR_FC, opened from SelectDevice, against the stand-in.</summary>
Public Class GrTests
    ''' <summary>
    ''' Tests assign this path to SaveAs before a session, and AssertSession compares its bytes.
    ''' </summary>
    Private ReadOnly Saved As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "test.GRS")

    Private Function Detect() As Form
        Return Ui.Detect()
    End Function

    ''' <summary>The sign's clock was set from the PC clock, the file holds the dump, memory is empty.</summary>
    Private Sub AssertSession(sign As Sign, records As Byte(), marks As Control())
        ' Joining the messages makes a failure show every message text rather than just a count.
        Assert.Equal("", String.Join("|", Ui.Messages))
        Assert.All(marks, Sub(c) Assert.True(c.Visible, c.Name))
        ' The sign's clock must be between 0 and 90 seconds behind Now, which leaves room for the
        ' session's run time.
        Assert.InRange((Now - sign.Clock).TotalSeconds, 0, 90)
        ' The file must hold the records exactly as they were before the session, followed by ten
        ' 0x1A bytes.
        Assert.Equal(records.Concat(Enumerable.Repeat(CByte(&H1A), 10)), File.ReadAllBytes(Saved))
        ' No records left shows that the memory was cleared after the download.
        Assert.Empty(sign.Records)
    End Sub

    <Fact>
    Public Sub GrS_SessionThenStopThenSessionWithoutDownload()
        Dim sign = Ui.Connect("COM8", "GRM", "4.8", 6)
        sign.Measure(42) : sign.Measure(87, 2)
        ' Copied before the session, because AssertSession expects the sign's own records to be
        ' gone afterwards.
        Dim records = sign.Records.ToArray
        File.Delete(Saved) : Ui.SaveAs = Saved
        Ui.Run(Sub()
                   Dim f = Assert.IsType(Of GR_S)(Detect())
                   ' SL2 1000 makes the first start fail with the threshold message while SU on
                   ' the sign stays 020. Lowering SL2 to 77 is enough for the second start to
                   ' succeed.
                   f.SU.Text = "30" : f.SO.Text = "150" : f.SL2.Text = "1000" : f.SH100.Checked = True
                   f.StartButton.PerformClick()
                   Assert.Equal(GRStxtSchwellen2 & ": " & GRStxtSchwellen1, Ui.Messages.Single)
                   Assert.Equal("020", sign.Settings("SU"))
                   Ui.Messages.Clear() : f.SL2.Text = "77"
                   f.StartButton.PerformClick()
                   Assert.Equal("2", f.AnzdDatensätze.Text)
                   Assert.Equal(100, f.DUEProgressBar.Value)
                   AssertSession(sign, records, {f.memoryok, f.Timeok, f.dateok, f.suok, f.sook, f.sbok, f.blsl2ok, f.SL2OK, f.SNok, f.SHok})
                   ' Values go out zero-padded to three digits, so 30 is sent as 030 and 77 as
                   ' 077. SB and SN were not typed in this test.
                   Assert.Equal({"030", "150", "077", "076", "001", "4"}, {"SU", "SO", "SL2", "SB", "SN", "SH"}.Select(Function(k) sign.Settings(k)))

                   ' Stop hides the marks and enables Start again, so a second session can run on
                   ' the same form.
                   f.StopButton.PerformClick()
                   Assert.False(f.SHok.Visible)
                   Assert.True(f.StartButton.Enabled)
                   ' With DUE_überspringen checked, the count reads 0 and SaveAs can be Nothing
                   ' without any message. Clearing blinkend turns SB from 076 into 000.
                   f.DUE_überspringen.Checked = True : f.blinkend.Checked = False
                   Ui.SaveAs = Nothing
                   f.StartButton.PerformClick()
                   Assert.Equal("", String.Join("|", Ui.Messages))
                   Assert.Equal("0", f.AnzdDatensätze.Text)
                   Assert.True(f.SHok.Visible)
                   Assert.Equal("000", sign.Settings("SB"))
               End Sub)
    End Sub

    <Fact>
    Public Sub GrS_ByHand_BadThresholdSendsNothing()
        Dim sign = Ui.Connect("COM8", "GRM", "3.5", 6)
        Ui.Run(Sub()
                   ' The window is opened with COM7, and the port box is then set to COM8, the
                   ' port the sign was connected on.
                   Ui.Choose(Function(s) s.GR_S_Rbutton, "COM7")
                   Dim f = Forms.GR_S
                   f.ComNrBox.Text = "COM8"
                   ' Both values are invalid, so nothing reaches the sign, which keeps SU 020 and
                   ' SO 250.
                   f.SU.Text = "5" : f.SO.Text = "x"
                   f.StartButton.PerformClick()
                   Assert.Equal(GRStxtSchwellen2 & ": " & GRStxtSchwellen1, Ui.Messages.Single)
                   Assert.True(f.StartButton.Enabled)
                   Assert.Equal({"020", "250"}, {sign.Settings("SU"), sign.Settings("SO")})
               End Sub)
    End Sub

    <Fact>
    Public Sub GrFc_SessionWithPickedColour_PortChangeResets()
        Dim sign = Ui.Connect("COM8", "GRM", "5.2", 7)
        sign.Measure(55)
        Dim records = sign.Records.ToArray
        File.Delete(Saved) : Ui.SaveAs = Saved
        Ui.Run(Sub()
                   Dim f = Assert.IsType(Of GR_FC)(Detect())
                   ' The date field shows today's short date as soon as the window opens.
                   Assert.Equal(FormatDateTime(Now, DateFormat.ShortDate), f.Datum.Text)
                   Ui.Colour = Color.FromArgb(12, 205, 99)
                   ' OnClick is protected, so it is raised through reflection. The click has to
                   ' copy the picked colour into the C2 boxes as decimal text.
                   GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.PicBoxC2, {EventArgs.Empty})
                   Assert.Equal({"12", "205", "99"}, {f.C2R.Text, f.C2G.Text, f.C2B.Text})
                   f.SU.Text = "25" : f.SO.Text = "200" : f.SL1.Text = "45" : f.SL2.Text = "105"
                   f.Blinken_SL2_CheckBox.Checked = True : f.SH75.Checked = True : f.Bidirekt_CheckBox.Checked = False
                   f.StartButton.PerformClick()
                   Assert.Equal("1", f.AnzdDatensätze.Text)
                   Dim marks As Control() = {f.memoryok, f.Timeok, f.dateok, f.suok, f.sook, f.sbok, f.blsl2ok, f.SNok, f.SHok, f.C1OK, f.SL1OK, f.C2OK, f.SL2OK, f.C3OK}
                   AssertSession(sign, records, marks)
                   ' In this run, SB reads 076 with Blinken_SL2 checked, SN reads 000 with
                   ' Bidirekt unchecked, and SH reads 3 with SH75 checked.
                   Assert.Equal({"025", "200", "045", "105", "076", "000", "3"}, {"SU", "SO", "SL1", "SL2", "SB", "SN", "SH"}.Select(Function(k) sign.Settings(k)))
                   ' Each colour slot is sent as three zero-padded channel values. Slot 1 carries
                   ' the picked 12, 205, 99, while slots 0 and 2 carry 0, 255, 0 and 255, 0, 0
                   ' without being touched here.
                   Assert.Equal({"000", "255", "000", "012", "205", "099", "255", "000", "000"},
                                {"0R", "0G", "0B", "1R", "1G", "1B", "2R", "2G", "2B"}.Select(Function(k) sign.Colours(k)))

                   ' Changing the port hides every mark and enables Start again, so marks from a
                   ' finished session never stand for a different port.
                   f.ComNrBox.Text = "COM9"
                   Assert.All(marks, Sub(c) Assert.False(c.Visible, c.Name))
                   Assert.True(f.StartButton.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub GrFc_ByHand_HandshakeAnsweredOnSecondTry()
        ' late must have finished within 5 seconds once the run is over, which the Join below
        ' checks.
        Dim late = Ui.ConnectLate("COM8", New Sign("GRM", "5.2", 7))
        Ui.Run(Sub()
                   Ui.Choose(Function(s) s.GR_FC_Rbutton, "COM8")
                   Dim f = Forms.GR_FC
                   ' With the download skipped and memory kept, only the handshake and settings
                   ' remain, and C3OK is the last of the marks in a full GR_FC run.
                   f.DUE_überspringen.Checked = True : f.Speicher_löschen.Checked = False
                   f.StartButton.PerformClick()
                   Assert.Equal("", String.Join("|", Ui.Messages))
                   Assert.True(f.C3OK.Visible)
               End Sub)
        Assert.True(late.Join(5000))
    End Sub

    <Fact>
    Public Sub GrFc_OldFirmware_BadThresholdSendsNothing_NoSecondBlinkBox()
        Dim sign = Ui.Connect("COM8", "GRM", "4.2", 7)
        Ui.Run(Sub()
                   Dim f = Assert.IsType(Of GR_FC)(Detect())
                   ' On firmware 4.2, the second blink box is hidden. Checking it anyway leaves
                   ' blsl2ok hidden and SB at 012.
                   Assert.False(f.Blinken_SL2_CheckBox.Visible)
                   ' SU 201 is refused with the GR_FC threshold text, and the sign keeps 020.
                   f.SU.Text = "201"
                   f.StartButton.PerformClick()
                   Assert.Equal(GRFCtxtSchwellen2 & ": " & GRFCtxtSchwellen1, Ui.Messages.Single)
                   Assert.True(f.StartButton.Enabled)
                   Assert.Equal("020", sign.Settings("SU"))

                   Ui.Messages.Clear()
                   f.SU.Text = "20" : f.Blinken_SL2_CheckBox.Checked = True : f.DUE_überspringen.Checked = True
                   f.StartButton.PerformClick()
                   Assert.Equal("", String.Join("|", Ui.Messages))
                   Assert.True(f.C3OK.Visible)
                   Assert.False(f.blsl2ok.Visible)
                   Assert.Equal("012", sign.Settings("SB"))
               End Sub)
    End Sub
End Class
