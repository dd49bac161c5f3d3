' Sends images listed in ListView1 over SerialPort1 through SendPic: the selected entry, the run
' of entries below 90 from index 1, or the run from the first entry above 102 up to the first of
' 256 or more. Each handler opens the port from ComNrBox.Text if it is closed, shows the Progress
' form, and zero-pads the entry text to three characters. Each shows its success message only when
' the last SendPic call returns True. A_ausgeben copies bytes from MatrixB into AusgabeB through
' the shared ZePos, SpPos, APos and Spalten fields.
Partial Public Class SPuni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies 16 bytes from six cells of MatrixB, laid out row by row with three bytes per cell and
    ''' Spalten cells per row, ZePos and SpPos being 1-based row and column. It visits (row, col),
    ''' (row, col+1), (row+1, col+1), (row+1, col), (row+1, col-1) and (row, col-1), then leaves
    ''' ZePos and SpPos as they started, with APos 16 further on. Example: Spalten 4, ZePos 2, SpPos
    ''' 3 gives a first index of 12 + 6 + 2 = 20.
    ''' </summary>
    Private Sub A_ausgeben()

        ' An index outside either array skips only that assignment; the next APos increment still
        ' runs, so that slot keeps its old value and later bytes keep their positions.
        On Error Resume Next
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 2)
        APos = APos + 1
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 1)
        APos = APos + 1
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 0)
        APos = APos + 1
        SpPos = SpPos + 1
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 2)
        APos = APos + 1
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 1)
        APos = APos + 1
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 0)
        APos = APos + 1
        ZePos = ZePos + 1
        ' This cell is copied in byte order 0, 2, 1, unlike the 2, 1, 0 used for the first, second
        ' and fourth cells.
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 0)
        APos = APos + 1
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 2)
        APos = APos + 1
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 1)
        APos = APos + 1
        SpPos = SpPos - 1
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 2)
        APos = APos + 1
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 1)
        APos = APos + 1
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 0)
        APos = APos + 1
        SpPos = SpPos - 1
        ' The last two cells copy only bytes 0 and 2.
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 0)
        APos = APos + 1
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 2)
        APos = APos + 1
        ZePos = ZePos - 1
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 0)
        APos = APos + 1
        AusgabeB(APos) = MatrixB(((ZePos - 1) * Spalten * 3) + ((SpPos - 1) * 3) + 2)
        APos = APos + 1
        SpPos = SpPos + 1

    End Sub
    Private Sub UploadSelPicButton_Click(sender As System.Object, e As System.EventArgs) Handles UploadSelPicButton.Click
        Dim FileParam As String
        Dim ende As Boolean
        Dim ListViewIndex As Integer

        If ListView1.SelectedItems.Count = 0 Then
            MessageBox.Show(SPunitxtKeinBild1, "Garlavo BT Comm", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The text is compared as a number, so entries 90 to 102 are ignored without a message
        ' unless InterneVersion is set.
        If ListView1.SelectedItems.Item(0).Text > 89 And ListView1.SelectedItems.Item(0).Text < 103 And Not InterneVersion Then
            Exit Sub
        End If
        Try
            If Not SerialPort1.IsOpen Then
                SerialPort1.PortName = ComNrBox.Text
                SerialPort1.Open()
            End If
        Catch ex As Exception
            MessageBox.Show(SPunitxtSchnittstelle1, SPunitxtSchnittstelle2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        Cursor = Cursors.WaitCursor

        FileParam = ListView1.SelectedItems.Item(0).Text

        ' Two passes add up to two zeros, e.g. "7" becomes "007" and "45" becomes "045"; longer
        ' texts pass unchanged.
        If FileParam.Length < 3 Then
            FileParam = "0" + FileParam
        End If
        If FileParam.Length < 3 Then
            FileParam = "0" + FileParam
        End If

        ListViewIndex = ListView1.SelectedItems.Item(0).Index

        Progress.Label1.Text = "Upload 1/1"
        Progress.ProgressBar1.Value = 0
        Progress.Show()
        Progress.Refresh()

        ' The cursor and progress form are reset whatever SendPic returns; only True leads to the
        ' success message.
        ende = SendPic(FileParam, ListViewIndex)

        Cursor = Cursors.Default
        Progress.Close()

        If ende Then
            MessageBox.Show(SPunitxtErfolgreich, "Garlavo BT Comm", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub UploadPicsButton_Click(sender As System.Object, e As System.EventArgs) Handles UploadPicsButton.Click
        Dim NumBts As Integer
        Dim Filename As String
        Dim Index As Integer
        Dim ende As Boolean

        ' Counts consecutive items from index 1 whose text is below 90, stopping at the first
        ' entry of 90 or more or at the caught out-of-range exception. Example: texts "0", "1",
        ' "2", "90" give NumBts 2, so items 1 and 2 are sent.
        NumBts = 0
        Try
            Do While Not ListView1.Items(NumBts + 1).Text >= 90
                NumBts = NumBts + 1
            Loop
        Catch ex As Exception
            'Keine Bilder
        End Try

        If NumBts = 0 Then
            MessageBox.Show(SPunitxtKeinBild2, "Garlavo BT Comm", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try
            If Not SerialPort1.IsOpen Then
                SerialPort1.PortName = ComNrBox.Text
                SerialPort1.Open()
            End If
        Catch ex As Exception
            MessageBox.Show(SPunitxtSchnittstelle1, SPunitxtSchnittstelle2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        Cursor = Cursors.WaitCursor

        Progress.Label1.Text = "Upload 1/" & NumBts
        Progress.ProgressBar1.Value = 0
        Progress.ProgressBar2.Visible = True
        Progress.ProgressBar2.Value = 0
        Progress.Show()
        Progress.Refresh()

        For Index = 1 To NumBts
            Filename = ListView1.Items(Index).Text

            If Filename.Length < 3 Then
                Filename = "0" + Filename
            End If
            If Filename.Length < 3 Then
                Filename = "0" + Filename
            End If

            Progress.Label1.Text = "Upload " & Index & "/" & NumBts
            Progress.ProgressBar1.Value = 0
            ' The Double percentage is converted to Integer on assignment, e.g. item 1 of 3 gives
            ' 33.
            Progress.ProgressBar2.Value = Index / NumBts * 100
            Progress.Refresh()

            ende = SendPic(Filename, Index)

            ' The batch ends at the first failed send or once Progress.ready is True, and this
            ' exit shows no message.
            If Not ende Or Progress.ready Then
                Cursor = Cursors.Default
                Progress.Close()
                Exit Sub
            End If
        Next

        Cursor = Cursors.Default
        Progress.Close()

        If ende Then
            MessageBox.Show(SPunitxtErfolgreich2, "Garlavo BT Comm", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub UploadSpeedPicsButton_Click(sender As System.Object, e As System.EventArgs) Handles UploadSpeedPicsButton.Click
        Dim erster As Integer
        Dim try1 As Integer
        Dim Filename As String
        Dim Index As Integer
        Dim ende As Boolean
        Dim NumRpm As Integer

        NumRpm = 0
        Try
            ' Running up to Items.Count reads one index past the end; the caught exception leaves
            ' erster at 0 when no entry above 102 was found, which the check below treats as no
            ' images.
            For try1 = 1 To ListView1.Items.Count
                If ListView1.Items(try1).Text > 102 Then
                    erster = try1
                    Exit For
                End If
            Next try1
        Catch ex As Exception
            'Keine Bilder
        End Try

        If erster = 0 Then
            MessageBox.Show(SPunitxtKeinBild2, "Garlavo BT Comm", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try
            If Not SerialPort1.IsOpen Then
                SerialPort1.PortName = ComNrBox.Text
                SerialPort1.Open()
            End If
        Catch ex As Exception
            MessageBox.Show(SPunitxtSchnittstelle1, SPunitxtSchnittstelle2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        Cursor = Cursors.WaitCursor

        Try
            ' If the entry at erster is already 256 or more, NumRpm stays 0, the upload loop never
            ' runs, ende stays False and no message follows.
            Do While Not ListView1.Items(NumRpm + erster).Text >= 256
                NumRpm = NumRpm + 1
            Loop
        Catch ex As Exception
            'Keine Bilder
        End Try

        Progress.Label1.Text = "Upload 1/" & NumRpm
        Progress.ProgressBar1.Value = 0
        Progress.ProgressBar2.Visible = True
        Progress.ProgressBar2.Value = 0
        Progress.Show()
        Progress.Refresh()

        ' This loop runs over the NumRpm entries counted from erster on.
        For Index = erster To erster + NumRpm - 1
            Filename = ListView1.Items(Index).Text

            If Filename.Length < 3 Then
                Filename = "0" + Filename
            End If
            If Filename.Length < 3 Then
                Filename = "0" + Filename
            End If

            ' Shows the position within the run, e.g. erster 15, Index 17 and NumRpm 6 give
            ' "Upload 3/6" and a bar value of 50.
            Progress.Label1.Text = "Upload " & (Index - erster + 1) & "/" & NumRpm
            Progress.ProgressBar1.Value = 0
            Progress.ProgressBar2.Value = (Index - erster + 1) / NumRpm * 100
            Progress.Refresh()

            ende = SendPic(Filename, Index)

            If Not ende Or Progress.ready Then
                Cursor = Cursors.Default
                Progress.Close()
                Exit Sub
            End If
        Next

        Cursor = Cursors.Default
        Progress.Close()

        If ende Then
            MessageBox.Show(SPunitxtErfolgreich2, "Garlavo BT Comm", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
