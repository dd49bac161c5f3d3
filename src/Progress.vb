''' <summary>
''' Gives a progress dialog a cancel flag: loading the form clears ready, and clicking the cancel
''' button sets it.
''' </summary>
Public Class Progress
    Public ready As Boolean

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ready = True
    End Sub

    Private Sub Progress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ready = False
    End Sub
End Class
