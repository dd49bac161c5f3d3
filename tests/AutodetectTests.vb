Public Class AutodetectTests
    Private Function Detect(port As String) As Form
        Dim f = Forms.SelectDevice
        f.Show()
        f.Autodetect.Checked = True
        f.ComNrBox.Text = port
        f.OK_Button.PerformClick()
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(w) w.Visible And w IsNot f)
    End Function

    <Fact>
    Public Sub OpensTheWindowForTheSign()
        Ui.Connect("COM8", "SR4")
        Ui.Run(Sub() Assert.IsType(Of SR4)(Detect("COM8")))
        Ui.Connect("COM8", "GRM", "3.5", 6)
        Ui.Run(Sub() Assert.IsType(Of GR_S)(Detect("COM8")))
        Ui.Connect("COM8", "GRM", "5.2", 7)
        Ui.Run(Sub() Assert.IsType(Of GR_FC)(Detect("COM8")))
        Ui.Connect("COM8", "GRM", "5.3", 198)
        Ui.Run(Sub()
                   Assert.IsType(Of SPuni)(Detect("COM8"))
                   Assert.Equal("Speedpacer 2390", GlobalVariables.Devicename)
                   Assert.Equal({"S", 64, 16}, {GlobalVariables.Optionen, GlobalVariables.Spalten, GlobalVariables.Zeilen})
               End Sub)
    End Sub

    <Fact>
    Public Sub SilentLineKeepsTheForm()
        Ui.Connect("COM8", Nothing)
        Ui.Run(Sub()
                   Assert.Null(Detect("COM8"))
                   Assert.True(Forms.SelectDevice.Visible)
                   Assert.Equal("VE: " & SelDev_Sprachmodul.SelDevtxtAnzDS2, Ui.Messages.Single)
               End Sub)
    End Sub
End Class
