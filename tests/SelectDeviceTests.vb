''' <summary>
''' Checks that OK with autodetect off does nothing until a device button is chosen, then opens
''' GR_S, hides SelectDevice and writes btcomm.ini as language, units, port and autodetect state,
''' one per line. A second show with blank globals reads the file back into the globals and the
''' controls.
''' </summary>
Public Class SelectDeviceTests
    Private ReadOnly Ini As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "btcomm.ini")

    <Fact>
    Public Sub ManualChoiceOpensWindowAndSavesSettings()
        File.Delete(Ini)
        Ui.Run(Sub()
                   Dim f = Forms.SelectDevice
                   f.Show()
                   f.Autodetect.Checked = False
                   GlobalVariables.Sprache = "DE" : f.DE.Checked = True
                   GlobalVariables.Einheiten = "MPH" : f.USButton.Checked = True
                   f.ComNrBox.Text = "COM7"
                   f.OK_Button.PerformClick()
                   Assert.True(f.Visible)
                   ' The file is written only once a window actually opens.
                   Assert.False(File.Exists(Ini))
                   f.GR_S_Rbutton.Checked = True
                   f.OK_Button.PerformClick()
                   Assert.True(Forms.GR_S.Visible)
                   Assert.False(f.Visible)
               End Sub)
        Assert.Equal({"DE", "MPH", "COM7", "Unchecked"}, File.ReadAllLines(Ini))
        Ui.Run(Sub()
                   GlobalVariables.Sprache = "" : GlobalVariables.Einheiten = "" : GlobalVariables.COMPort = ""
                   Dim f = Forms.SelectDevice
                   f.Show()
                   Assert.Equal("DE", GlobalVariables.Sprache)
                   Assert.True(f.DE.Checked)
                   Assert.True(f.USButton.Checked)
                   Assert.Equal("COM7", GlobalVariables.COMPort)
                   Assert.False(f.Autodetect.Checked)
               End Sub)
    End Sub
End Class
