''' <summary>
''' Runs SP_Flash sessions in Italian on COM8, opened by hand from SelectDevice. A full session must
''' download the records to a file, clear the sign, set its clock and send the SU and SN values. A
''' handshake answered on the second try must still complete. Out-of-range or non-numeric thresholds
''' must be refused before the port opens, leaving the sign untouched, and changing the port resets
''' the window.
''' </summary>
Public Class SpFlashTests
    ''' <summary>Opens SP_Flash by hand from SelectDevice, in Italian, on COM8.</summary>
    Private Function Open() As SP_Flash
        Ui.Choose(Function(s) s.SP_Flash_Rbutton, "COM8", "IT")
        Assert.True(Forms.SP_Flash.Visible)
        Return Forms.SP_Flash
    End Function

    <Fact>
    Public Sub SessionDownloadsClearsAndSetsTheSign()
        Dim sign = Ui.Connect("COM8", "GRM", "5.3", 198)
        sign.Measure(42) : sign.Measure(57, 2)
        ' Built before the session as the records followed by ten bytes of 26, because the sign's
        ' records are empty afterwards.
        Dim dump = sign.Records.Concat(Enumerable.Repeat(CByte(26), 10)).ToArray
        Ui.SaveAs = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "session.GRS")
        File.Delete(Ui.SaveAs)
        Ui.Run(Sub()
                   Dim f = Open()
                   f.SU.Text = "135"
                   f.Bidirekt_CheckBox.Checked = True
                   f.StartButton.PerformClick()
                   Assert.Empty(Ui.Messages)
                   Assert.Equal("2", f.AnzdDatensätze.Text)
                   Assert.Equal("Files dati del traffico (*.GRS)|*.GRS|Tutti i Files (*.*)|*.*", f.CommonDialog1.Filter)
                   Assert.True(f.memoryok.Visible And f.Timeok.Visible And f.dateok.Visible And f.suok.Visible And f.SNok.Visible)
                   Assert.Equal("Chiudere", f.StopButton.Text)
                   f.StopButton.PerformClick()
                   Assert.False(f.Visible)
               End Sub)
        Assert.Equal(dump, File.ReadAllBytes(Ui.SaveAs))
        Assert.Empty(sign.Records)
        Assert.Equal({"135", "001"}, {sign.Settings("SU"), sign.Settings("SN")})
        ' The sign's clock must be within 70 seconds of Now in either direction.
        Assert.InRange((sign.Clock - Now).TotalSeconds, -70, 70)
    End Sub

    <Fact>
    Public Sub HandshakeAnsweredOnSecondTry()
        Dim late = Ui.ConnectLate("COM8", New Sign("GRM", "5.3", 198))
        Ui.Run(Sub()
                   Dim f = Open()
                   f.DUE_überspringen.Checked = True : f.Speicher_löschen.Checked = False
                   f.StartButton.PerformClick()
                   Assert.Empty(Ui.Messages)
                   Assert.True(f.SNok.Visible)
               End Sub)
        Assert.True(late.Join(5000))
    End Sub

    <Fact>
    Public Sub ThresholdOutOfRangeShowsItsTextAndSendsNothing()
        Dim sign = Ui.Connect("COM8", "GRM", "5.3", 198)
        sign.Measure(42)
        Ui.Run(Sub()
                   Dim f = Open()
                   For Each value In {"201", "x"}
                       f.SU.Text = value
                       f.StartButton.PerformClick()
                   Next
                   Assert.Equal(Enumerable.Repeat("Regolare velocita predisponibile: " & SPFlashtxtSchwellen1, 2), Ui.Messages)
                   ' Refused input never opens the serial port or shows the record count.
                   Assert.False(f.SerialPort1.IsOpen Or f.AnzdDatensätze.Visible)
                   ' Another port resets the window for a new run.
                   Assert.Equal("Chiudere", f.StopButton.Text)
                   f.ComNrBox.Text = "COM9"
                   ' Changing the port turns StopButton back from Chiudere to Interrompere and
                   ' enables Start.
                   Assert.Equal({"True", "Interrompere"}, {f.StartButton.Enabled.ToString, f.StopButton.Text})
               End Sub)
        ' Five record bytes remain, so nothing was downloaded or cleared.
        Assert.Equal(5, sign.Records.Count)
        Assert.Equal("020", sign.Settings("SU"))
    End Sub
End Class
