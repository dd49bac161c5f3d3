''' <summary>
''' Checks that the SPuni settings window uploads its settings to a sign on COM8 and reads them
''' back, driving buttons and controls as a user would on the UI thread that Ui.Run provides. Each
''' test puts a sign on the line with Ui.Connect, opens the window through autodetect in Open, and
''' inspects the message boxes that Ui records in Messages. In UploadAndReadBack, Fill sets known
''' values, the upload sends them, Clear overwrites the form, and then both a read and a fresh open
''' must restore what Check expects. The v62 flag marks a sign reporting version 6.2, the only case
''' where the summer-time, second-threshold blinking and weekday controls are visible and checked.
''' Other tests cover a read that is answered only on a retry, range checks that stop an upload, and
''' the zone chart drawn in PictureBox4.
''' </summary>
Public Class SpuniSettingsTests
    ''' <summary>Zone 1's start, a minute before the upload, so zone 1 is the one in effect.</summary>
    Private ReadOnly Zone1Start As String = Now.AddMinutes(-1).ToString("HH:mm")

    ''' <summary>Opens SPuni by autodetect through SelectDevice, as a user would.</summary>
    Private Function Open() As SPuni
        ' Autodetect picks the window from what the sign answers, so the assertion confirms the
        ' sign was taken for SPuni.
        Ui.Detect()
        Assert.True(Forms.SPuni.Visible)
        Return Forms.SPuni
    End Function

    ''' <summary>Values on the form: thresholds, switches, base pictures and zones 1, 2 (display off) and 4.</summary>
    Private Sub Fill(f As SPuni, v62 As Boolean)
        ' Thresholds are zero-padded to three digits because Check compares the exact text after
        ' the read.
        f.SU.Text = "030" : f.SO.Text = "200" : f.SL1.Text = "060" : f.SL2.Text = "070"
        ' These switches are set only for a 6.2 sign, since Check asserts them only when v62 is
        ' true.
        f.blinkend.Checked = True : f.Blinken_SL2_CheckBox.Checked = v62
        f.Bidirekt_CheckBox.Checked = True : f.Sommerzeit_CheckBox.Checked = v62
        ' Zone1Start lies a minute in the past, so zone 1 is the zone in effect, and Check expects
        ' zone 1's 12, 7 and 130 in the live SW0 to SW2 fields.
        f.Zeit1CheckBox.Checked = True : f.Zeit1.Text = Zone1Start
        f.Z1SW0.Text = "12" : f.Z1SW1.Text = "7" : f.Z1SW2.Text = "130"
        f.Z1SPMode0.Checked = True : f.Z1SPMode1.Checked = False : f.Z1SPMode2.Checked = True
        f.Zeit2CheckBox.Checked = True : f.Zeit2DisplayAUS.Checked = True : f.Zeit2.Text = "22:00"
        ' Zone 4 starts half an hour from now, so it has not yet taken over from zone 1.
        f.Zeit4CheckBox.Checked = True : f.Zeit4.Text = Now.AddMinutes(30).ToString("HH:mm")
        f.Z4SW0.Text = "3" : f.Z4SW1.Text = "4" : f.Z4SW2.Text = "5" : f.Z4SPMode1.Checked = True
        ' Days 0 to 4 for zone 1 and item 6 for zone 2; Check expects exactly these indices back.
        For i = 0 To 4
            f.Zeit1ListBox.SetItemChecked(i, True)
        Next
        f.Zeit2ListBox.SetItemChecked(6, True)
    End Sub

    ''' <summary>Overwrites what Fill set, so a read must bring it back.</summary>
    Private Sub Clear(f As SPuni)
        ' Every value differs from Fill's, so any control the read leaves untouched fails Check.
        f.SU.Text = "000" : f.SO.Text = "000" : f.SL1.Text = "000" : f.SL2.Text = "000"
        f.blinkend.Checked = False : f.Blinken_SL2_CheckBox.Checked = False : f.Bidirekt_CheckBox.Checked = False : f.Sommerzeit_CheckBox.Checked = False
        ' The live base-picture fields are cleared too, so the read has to work out the zone in
        ' effect again instead of keeping earlier values.
        f.SW0.Text = "" : f.SPMode0.Checked = False
        For Each c In {f.Zeit1CheckBox, f.Zeit2CheckBox, f.Zeit4CheckBox, f.Zeit2DisplayAUS, f.Z1SPMode0, f.Z4SPMode1}
            c.Checked = False
        Next
        f.Zeit1.Text = "" : f.Z1SW2.Text = "" : f.Z4SW0.Text = "" : f.Zeit1ListBox.SetItemChecked(0, False)
    End Sub

    <Fact>
    Public Sub ReadAnsweredOnSecondTry()
        ' The first sign lets Detect find SPuni; ConnectLate then swaps in a line that stays
        ' silent to the first "n" and answers the second.
        Ui.Connect("COM8", "GRM", "5.3", 198)
        Ui.Run(Sub()
                   Dim f = Open()
                   Dim late = Ui.ConnectLate("COM8", New Sign("GRM", "5.3", 198))
                   f.ReadSettingsButton.PerformClick()
                   ' A single message box carrying the voltage text shows that the read completed
                   ' after the retry.
                   Assert.Contains(SPuni_Sprachmodul.SPunitxtSpannung, Ui.Messages.Single)
                   ' Waits up to five seconds for the late thread, which ends only after it has
                   ' read two bytes and sent "N OK".
                   Assert.True(late.Join(5000))
               End Sub)
    End Sub

    Private Sub Check(f As SPuni, v62 As Boolean)
        Assert.Equal({"030", "200", "060", "070"}, {f.SU.Text, f.SO.Text, f.SL1.Text, f.SL2.Text})
        Assert.Equal({True, True}, {f.blinkend.Checked, f.Bidirekt_CheckBox.Checked})
        ' Zone 1 started a minute ago, so the base pictures and modes are zone 1's.
        Assert.Equal({"12", "7", "130"}, {f.SW0.Text, f.SW1.Text, f.SW2.Text})
        Assert.Equal({True, False, True}, {f.SPMode0.Checked, f.SPMode1.Checked, f.SPMode2.Checked})
        ' Fill never switched zone 3 on, and only zone 2 had display off, so those must come back
        ' unchanged.
        Assert.Equal({True, False, True, True, False}, {f.Zeit1CheckBox.Checked, f.Zeit1DisplayAUS.Checked, f.Zeit2CheckBox.Checked, f.Zeit2DisplayAUS.Checked, f.Zeit3CheckBox.Checked})
        Assert.Equal(Zone1Start, f.Zeit1.Text)
        Assert.Equal("22:00", f.Zeit2.Text)
        Assert.Equal({"12", "7", "130", "3", "4", "5"}, {f.Z1SW0.Text, f.Z1SW1.Text, f.Z1SW2.Text, f.Z4SW0.Text, f.Z4SW1.Text, f.Z4SW2.Text})
        Assert.Equal({True, False, True, False, True, False}, {f.Z1SPMode0.Checked, f.Z1SPMode1.Checked, f.Z1SPMode2.Checked, f.Z4SPMode0.Checked, f.Z4SPMode1.Checked, f.Z4SPMode2.Checked})
        Assert.True(f.Zeit4CheckBox.Checked)
        If v62 Then
            Assert.Equal({True, True}, {f.Blinken_SL2_CheckBox.Checked, f.Sommerzeit_CheckBox.Checked})
            Assert.Equal({0, 1, 2, 3, 4}, f.Zeit1ListBox.CheckedIndices.Cast(Of Integer))
            Assert.Equal({6}, f.Zeit2ListBox.CheckedIndices.Cast(Of Integer))
        End If
    End Sub

    Private Sub UploadAndReadBack(sign As Sign, v62 As Boolean)
        Ui.Run(Sub()
                   Dim f = Open()
                   ' Uses And rather than AndAlso, so all three controls are read; they are
                   ' visible together exactly when the sign is version 6.2.
                   Assert.Equal(v62, f.Zeit5CheckBox.Visible And f.Zeit1ListBox.Visible And f.Sommerzeit_CheckBox.Visible)
                   Fill(f, v62)
                   Dim steps As New List(Of String)
                   ' Records every progress step so the final one can be checked.
                   AddHandler Forms.Progress.Label1.TextChanged, Sub() steps.Add(Forms.Progress.Label1.Text)
                   f.UploadSettingsButton.PerformClick()
                   Assert.Empty(Ui.Messages)
                   ' The upload must end on step "20/20", meaning it ran through every step
                   ' without stopping.
                   Assert.Equal("20/20", steps.Last)
                   Clear(f)
                   f.ReadSettingsButton.PerformClick()
                   Check(f, v62)
                   Dim shown = Ui.Messages.Single
                   Assert.Contains(sign.Clock.ToString("dd.MM.yy"), shown)
                   ' The minute may roll over between the message being shown and sign.Clock being
                   ' read, so the previous minute is also accepted.
                   Assert.True(shown.Contains(sign.Clock.ToString("HH:mm")) Or shown.Contains(sign.Clock.AddMinutes(-1).ToString("HH:mm")))
                   Assert.Contains("=12.6V", shown)
                   ' Both Weekday and WeekdayName count from Monday, so the day name matches the
                   ' sign clock's date.
                   If v62 Then Assert.Contains(WeekdayName(Weekday(sign.Clock, FirstDayOfWeek.Monday), , FirstDayOfWeek.Monday), shown)
               End Sub)
        ' A new start fills the window from what autodetect read.
        Ui.Run(Sub() Check(Open(), v62))
    End Sub

    <Fact>
    Public Sub GR33UploadsAndReadsBackV62Settings()
        UploadAndReadBack(Ui.Connect("COM8", "GRM", "6.2", 132), True)
    End Sub

    <Fact>
    Public Sub Speedpacer2390UploadsAndReadsBackOldSettings()
        UploadAndReadBack(Ui.Connect("COM8", "GRM", "5.3", 198), False)
    End Sub

    <Fact>
    Public Sub OutOfRangeValueStopsUploadBeforeSending()
        Dim sign = Ui.Connect("COM8", "GRM", "6.2", 132)
        Ui.Run(Sub()
                   Dim f = Open()
                   ' SU 256 is out of range, so the first upload must stop with SPunitxtWerte2;
                   ' the second stops on the invalid time 24:00 with SPunitxtWerte3.
                   f.SO.Text = "100" : f.SU.Text = "256"
                   f.UploadSettingsButton.PerformClick()
                   f.SU.Text = "030" : f.Zeit3.Text = "24:00"
                   f.UploadSettingsButton.PerformClick()
                   Assert.Equal({SPuni_Sprachmodul.SPunitxtWerte1 & ": " & SPuni_Sprachmodul.SPunitxtWerte2, SPuni_Sprachmodul.SPunitxtWerte1 & ": " & SPuni_Sprachmodul.SPunitxtWerte3}, Ui.Messages)
               End Sub)
        ' SU and SO must still read 020 and 250, not 030 or 100, which shows neither click sent
        ' anything.
        Assert.Equal({"020", "250"}, {sign.Settings("SU"), sign.Settings("SO")})
    End Sub

    <Fact>
    Public Sub ZoneSwitchesShowColumnsAndChart()
        Ui.Connect("COM8", "GRM", "6.2", 132)
        Ui.Run(Sub()
                   Dim f = Open()
                   ' chart draws PictureBox4 into a bitmap and returns the colour at column x on
                   ' row 366.
                   Dim chart = Function(x As Integer)
                                   Dim b As New Bitmap(f.PictureBox4.Width, f.PictureBox4.Height)
                                   f.PictureBox4.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
                                   Return b.GetPixel(x, 366).ToArgb
                               End Function
                   ' Switching zone 2 on replaces the base-picture column with zone 2's and
                   ' enables its time field.
                   f.Zeit2CheckBox.Checked = True
                   Assert.Equal({False, True, True}, {f.SW0PicBox.Visible, f.Z2SW0PicBox.Visible, f.Zeit2.Enabled})
                   Assert.Equal(Color.Red.ToArgb, chart(341))
                   f.Zeit2DisplayAUS.Checked = True
                   Assert.False(f.Z2SW0.Visible)
                   ' Display off runs on to the next switched-on zone, round the day.
                   Assert.Equal({Color.LightGray.ToArgb, Color.LightGray.ToArgb, Color.LightGray.ToArgb}, {chart(286), chart(396), chart(170)})
                   f.Zeit4CheckBox.Checked = True
                   ' With zone 4 on, zone 2's grey ends at zone 4's start: 506 stays grey, while
                   ' 616 and, round midnight, 170 and 286 turn coral.
                   Assert.Equal({Color.LightGray.ToArgb, Color.Coral.ToArgb, Color.Coral.ToArgb, Color.Coral.ToArgb}, {chart(506), chart(616), chart(170), chart(286)})
                   f.Zeit2CheckBox.Checked = False : f.Zeit4CheckBox.Checked = False
                   ' With both zones off, the base-picture column is back and zone 4's controls
                   ' are hidden and disabled.
                   Assert.Equal({True, False, False}, {f.SW0PicBox.Visible, f.Z4SW0PicBox.Visible, f.Zeit4.Enabled})
               End Sub)
    End Sub
End Class
