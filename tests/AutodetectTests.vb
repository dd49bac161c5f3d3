''' <summary>
''' Checks which window each answer on COM8 leads to, and that a line with no answer returns
''' Nothing, keeps SelectDevice visible and reports exactly one message. For type 198 on 5.3, it
''' also expects the device name and the Optionen, Spalten and Zeilen globals to be set.
''' </summary>
Public Class AutodetectTests
    <Fact>
    Public Sub OpensTheWindowForTheSign()
        Ui.Connect("COM8", "SR4")
        Ui.Run(Sub() Assert.IsType(Of SR4)(Ui.Detect()))
        ' With type 6, firmware 3.5 gives GR_S but 3.6 gives GR_FC, so the version alone decides
        ' between them here. Type 7 on 5.2 also gives GR_FC.
        Ui.Connect("COM8", "GRM", "3.5", 6)
        Ui.Run(Sub() Assert.IsType(Of GR_S)(Ui.Detect()))
        Ui.Connect("COM8", "GRM", "3.6", 6)
        Ui.Run(Sub() Assert.IsType(Of GR_FC)(Ui.Detect()))
        Ui.Connect("COM8", "GRM", "5.2", 7)
        Ui.Run(Sub() Assert.IsType(Of GR_FC)(Ui.Detect()))
        Ui.Connect("COM8", "GRM", "5.3", 198)
        Ui.Run(Sub()
                   Assert.IsType(Of SPuni)(Ui.Detect())
                   Assert.Equal("Speedpacer 2390", GlobalVariables.Devicename)
                   Assert.Equal({"S", 64, 16}, {GlobalVariables.Optionen, GlobalVariables.Spalten, GlobalVariables.Zeilen})
               End Sub)
    End Sub

    <Fact>
    Public Sub SilentLineKeepsTheForm()
        Ui.Connect("COM8", Nothing)
        Ui.Run(Sub()
                   Assert.Null(Ui.Detect())
                   Assert.True(Forms.SelectDevice.Visible)
                   Assert.Equal("VE: " & SelDev_Sprachmodul.SelDevtxtAnzDS2, Ui.Messages.Single)
               End Sub)
    End Sub
End Class
