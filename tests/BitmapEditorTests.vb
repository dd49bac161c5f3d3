Imports System.Reflection

Public Class BitmapEditorTests
    ''' <summary>Opens SPuni for a Speedpacer 2390 (64 x 16) as the program does and its editor.</summary>
    Private Function Editor(Of T As Form)(language As String) As T
        ' Detection has to run first so that Forms.SPuni exists for the connected model before its
        ' BitmapEditor button is clicked. The language is set before the click, and Single throws
        ' unless exactly one form of type T is open afterwards.
        Ui.Detect()
        GlobalVariables.Sprache = language
        Forms.SPuni.BitmapEditor.PerformClick()
        Return Application.OpenForms.OfType(Of T).Single
    End Function

    Private Sub Scroll(bar As TrackBar, value As Integer)
        bar.Value = value
        ' Setting Value does not raise Scroll by itself, so the protected OnScroll is invoked
        ' through reflection to raise it as a drag would.
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {EventArgs.Empty})
    End Sub

    ''' <summary>Lights each glyph pixel of text as a factor-square block from (x, y) on, as the glyph files give it.</summary>
    Private Sub Draw(picture As Color(,), text As String, x As Integer, y As Integer, factor As Integer, pitch As Integer, colour As Color)
        For i = 0 To text.Length - 1
            Dim n = AscW(text(i))
            ' Codes up to 47, and '?' (63), name the file by their decimal code. Codes above 96
            ' are read from the kleinbuchstaben subfolder, and anything else uses the character
            ' itself. So "A1" reads A.bmp and 1.bmp, while "b?" reads kleinbuchstaben\b.bmp and
            ' 63.bmp.
            Dim name = If(n <= 47 Or n = 63, CStr(n), If(n > 96, Path.Combine("kleinbuchstaben", text(i)), CStr(text(i))))
            Using glyph As New Bitmap(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Zeichen", name & ".bmp"))
                ' Glyphs are 5 by 7, and a pixel counts as lit when its red channel is above 128.
                For gy = 0 To 6
                    For gx = 0 To 4
                        If glyph.GetPixel(gx, gy).R > 128 Then
                            For p = 0 To factor * factor - 1
                                ' Each glyph advances 5 * factor + pitch columns, and p walks the
                                ' factor-by-factor block: p Mod factor gives the column and p \
                                ' factor the row. With factor 2 and pitch 2, the second glyph
                                ' starts 12 columns after the first.
                                picture(x + i * (5 * factor + pitch) + gx * factor + p Mod factor, y + gy * factor + p \ factor) = colour
                            Next
                        End If
                    Next
                Next
            End Using
        Next
    End Sub

    <Fact>
    Public Sub ComposedLinesLightTheGlyphPixels()
        Ui.Connect("COM8", "GRM", "5.3", 198)
        Ui.Run(Sub()
                   Dim ed = Editor(Of BitmapEditorE)("EN")
                   ed.t_eingabe.Text = "A1"
                   ed.n_groesse.Value = 2
                   ed.n_abstand.Value = 2
                   ed.n_rand.Value = 1
                   Ui.Colour = Color.Red
                   ' The colour is set before each b_farbe click: red goes with the first line and
                   ' lime with the second, as the expected picture below shows.
                   ed.b_farbe.PerformClick()
                   ed.b_neueZeile.PerformClick()
                   ed.t_eingabe.Text = "b?"
                   Ui.Colour = Color.Lime
                   ed.b_farbe.PerformClick()
                   Scroll(ed.T_x, 30)
                   Scroll(ed.t_y, -8)
                   ' Selecting index 0 brings the first composed line back into the inputs, so its
                   ' text, size and spacing must read "A1", 2 and 2 again.
                   ed.c_selected.SelectedIndex = 0
                   Assert.Equal({"A1", "2", "2"}, {ed.t_eingabe.Text, CStr(ed.n_groesse.Value), CStr(ed.n_abstand.Value)})

                   ' Entries left unset stay Color.Empty and are compared as black. The first line
                   ' is drawn from x 1, which goes with n_rand 1, and the second from (31, 8)
                   ' after the two scrolls.
                   Dim want(63, 15) As Color
                   Draw(want, "A1", 1, 0, 2, 2, Color.Red)
                   Draw(want, "b?", 31, 8, 1, 1, Color.Lime)
                   Dim preview = CType(ed.pb_anzeige.Image, Bitmap)
                   ' Each sign pixel becomes an 8 by 8 cell in the preview (64 x 16 becomes 512 x
                   ' 128), and sampling at 8x+1, 8y+1 reads just inside each cell.
                   Assert.Equal(New Size(512, 128), preview.Size)
                   For y = 0 To 15
                       For x = 0 To 63
                           Dim lit = If(want(x, y).IsEmpty, Color.Black, want(x, y))
                           Assert.Equal(lit.ToArgb, preview.GetPixel(8 * x + 1, 8 * y + 1).ToArgb)
                       Next
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedPictureShowsInTheListAfterClose()
        Dim file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Bitmaps Speedpacer 2390", "200.bmp")
        ' Deleted first so that a leftover 200.bmp cannot make the first save ask about replacing
        ' it, which would break the empty-messages check.
        IO.File.Delete(file)
        Ui.Connect("COM8", "GRM", "5.3", 198)
        Ui.Run(Sub()
                   Dim ed = Editor(Of BitmapEditorD)("DE")
                   ed.t_eingabe.Text = "Hi"
                   ed.Show()
                   ed.t_filename.Focus()
                   ' For 0, 256 and x, moving focus to b_save turns the box back to 1.
                   For Each number In {"0", "256", "x"}
                       ed.t_filename.Text = number
                       ed.b_save.Focus()
                       Assert.Equal("1", ed.t_filename.Text)
                       ed.t_filename.Focus()
                   Next
                   ed.t_filename.Text = "200"
                   ed.b_save.PerformClick()
                   Assert.Empty(Ui.Messages)
                   ed.t_eingabe.Text = "Ho"
                   ' Answering No to the question naming 200.bmp keeps the earlier file, so the
                   ' pixel checks below still see "Hi".
                   Ui.Reply = DialogResult.No
                   ed.b_save.PerformClick()
                   Ui.Reply = DialogResult.Yes
                   Assert.Equal("Garlavo BT-Comm: " & SPunitxtersetzen1 & "200.bmp" & SPunitxtersetzen2, Ui.Messages.Single)
                   ed.Close()

                   ' After the editor closes, SPuni's list must hold a row for 200 whose image
                   ' matches the saved file at one white and one black pixel.
                   Dim row = Forms.SPuni.ListView1.Items.Cast(Of ListViewItem).Single(Function(r) r.Text = "200")
                   Dim shown = CType(Forms.SPuni.ImageList1.Images(row.ImageIndex), Bitmap)
                   Using saved As New Bitmap(file)
                       Assert.Equal(New Size(64, 16), saved.Size)
                       Assert.Equal(Color.White.ToArgb, saved.GetPixel(8, 0).ToArgb) ' the dot of "Hi", not "Ho" refused
                       Assert.Equal(Color.Black.ToArgb, saved.GetPixel(1, 1).ToArgb)
                       Assert.Equal({saved.GetPixel(8, 0).ToArgb, saved.GetPixel(0, 1).ToArgb}, {shown.GetPixel(8, 0).ToArgb, shown.GetPixel(0, 1).ToArgb})
                   End Using
               End Sub)
        ' Removed again because a 200.bmp left in this folder would also show up in other tests
        ' that list the Speedpacer 2390 pictures.
        IO.File.Delete(file)
    End Sub
End Class
