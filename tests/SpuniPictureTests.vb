Imports System.Reflection
Imports System.Threading

''' <summary>SPuni's picture list, slots, picture uploads and record download against the stand-in.</summary>
Public Class SpuniPictureTests
    Private Shared ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory

    Private Shared Function Open() As SPuni
        ' Detect is called only for its effect, and the window is then taken from Forms.SPuni.
        Ui.Detect()
        Return Forms.SPuni
    End Function

    ''' <summary>Writes numbered pictures of noise into the model's folder; returns their paths.</summary>
    Private Shared Function Pictures(folder As String, w As Integer, h As Integer, ParamArray numbers As Integer()) As List(Of String)
        Dim paths As New List(Of String)
        For Each n In numbers
            ' Seeding Random with the picture number makes every picture reproducible. Drawing
            ' channels from 1 to 255 keeps every byte nonzero, so a 0 in a payload can only be a
            ' position no strip filled.
            Dim r As New Random(n)
            Using b As New Bitmap(w, h, Imaging.PixelFormat.Format24bppRgb)
                For y = 0 To h - 1
                    For x = 0 To w - 1
                        b.SetPixel(x, y, Color.FromArgb(r.Next(1, 256), r.Next(1, 256), r.Next(1, 256)))
                    Next
                Next
                ' Each picture is named by its number in the "Bitmaps " & folder directory, the
                ' same folder the other tests in this document read from.
                paths.Add(Path.Combine(Dir, "Bitmaps " & folder, n & ".bmp"))
                b.Save(paths.Last, Imaging.ImageFormat.Bmp)
            End Using
        Next
        Return paths
    End Function

    Private Shared Sub Remove(paths As List(Of String))
        paths.ForEach(Sub(p) File.Delete(p))
    End Sub

    Private Shared Function Stored(sign As Sign, n As Integer) As Byte()
        ' The picture may arrive after the click returns, so this waits up to two seconds before
        ' reading it.
        SpinWait.SpinUntil(Function() sign.Pictures.ContainsKey(n), 2000)
        Return sign.Pictures(n)
    End Function

    <Fact>
    Public Sub ListShowsTheFolderAndADropFillsTheSlot()
        Ui.Connect("COM8", "GRM", "5.3", 198)
        Dim made = Pictures("Speedpacer 2390", 64, 16, 7)
        Try
            Ui.Run(Sub()
                       Dim f = Open()
                       ' The list holds 0 plus the file written here, so index 1 is picture 7.
                       Assert.Equal({"0", "7"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                       ' The data the drag source offers, dropped on a slot.
                       Dim data As New DataObject(DataFormats.Bitmap, f.ImageList1.Images(1))
                       ' Key state and position are zero, all effects are allowed, and Copy is the
                       ' starting effect.
                       Dim drop As New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy)
                       Dim dropOn = Sub() GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.Z2SW1PicBox, {drop})
                       ' A bitmap dropped with no symbol selected, e.g. from another program, is ignored.
                       Dim before = f.Z2SW1.Text
                       dropOn()
                       Assert.Equal(before, f.Z2SW1.Text)
                       f.ListView1.Items(1).Selected = True
                       ' DragEnter on the slot must report Copy once a list item is selected,
                       ' before the drop is made.
                       Dim raise = GetType(Control).GetMethod("OnDragEnter", BindingFlags.NonPublic Or BindingFlags.Instance)
                       raise.Invoke(f.Z2SW1PicBox, {drop})
                       Assert.Equal(DragDropEffects.Copy, drop.Effect)
                       dropOn()
                       Assert.Equal("7", f.Z2SW1.Text)
                       ' The preview shows the slot's picture.
                       f.SW0.Text = "7"
                       ' The mode timer's tick handler is called directly, so the preview is
                       ' refreshed without waiting for the timer.
                       GetType(SPuni).GetMethod("SPModeTimer_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
                       Assert.NotNull(f.SW0PicBox.Image)
                   End Sub)
        Finally
            Remove(made)
        End Try
    End Sub

    ''' <summary>
    ''' The payload holds, strip by strip, the channels of the strip's pixels (16 columns each;
    ''' S: R only, C: R and G, FC: all three), at the strip's offset; the rest stays 0.
    ''' </summary>
    <Theory>
    <InlineData("5.3", 198, "Speedpacer 2390", 64, 16, "1024:17 1280:1 2560:49 2816:33", "2")>
    <InlineData("5.3", 178, "Speedpacer 2368", 48, 16, "512:17 1024:1 1792:33", "21")>
    <InlineData("5.3", 2, "GR Matrix 4545", 32, 32, "0:1 1536:17", "210")>
    Public Sub UploadSendsTheModelsLayout(version As String, type As Integer, folder As String, w As Integer, h As Integer, strips As String, channels As String)
        Dim sign = Ui.Connect("COM8", "GRM", version, type)
        Dim made = Pictures(folder, w, h, 5)
        Try
            Ui.Run(Sub()
                       Dim f = Open()
                       f.ListView1.Items(1).Selected = True
                       f.UploadSelPicButton.PerformClick()
                       Assert.Equal("Garlavo BT Comm: " & SPuni_Sprachmodul.SPunitxtErfolgreich, Ui.Messages.Single)
                   End Sub)
            Dim payload = Stored(sign, 5)
            Dim expected(payload.Length - 1) As Byte
            ' A strip is 16 columns by h rows by one byte per channel. For the 2390 with channels
            ' "2", that is 16 * 16 * 1 = 256 bytes, so strips at 1024 and 1280 sit side by side.
            Dim size = 16 * h * channels.Length
            Using b As New Bitmap(made(0))
                For Each s In strips.Split(" "c)
                    ' Each entry is offset:first column, counted from 1, so "2560:49" places
                    ' columns 48 to 63 at byte 2560.
                    Dim at = CInt(s.Split(":"c)(0)), col = CInt(s.Split(":"c)(1))
                    Dim values = From x In Enumerable.Range(col - 1, 16), y In Enumerable.Range(0, h), c In channels
                                 Let p = b.GetPixel(x, y) Select CByte({p.B, p.G, p.R}(Val(c)))
                    ' Both sides are sorted over the strip's range, so only the set of bytes in
                    ' each strip is compared. Their order inside the strip is left open, but the
                    ' strip's position and length are not.
                    Array.Copy(values.OrderBy(Function(v) v).ToArray, 0, expected, at, size)
                    Array.Sort(payload, at, size)
                Next
            End Using
            ' Bytes outside every strip stay zero in expected, so the payload must be zero there
            ' too.
            Assert.Equal(expected, payload)
        Finally
            Remove(made)
        End Try
    End Sub

    <Fact>
    Public Sub BatchUploadsSendPictures1To89AndSpeedPicturesFrom103()
        Dim sign = Ui.Connect("COM8", "GRM", "5.3", 198)
        Dim made = Pictures("Speedpacer 2390", 64, 16, 1, 89, 90, 103, 104)
        Try
            Ui.Run(Sub()
                       Dim f = Open()
                       f.UploadPicsButton.PerformClick()
                       ' The first batch sends 1 and 89 only, leaving 90, 103 and 104 out.
                       Assert.Equal({1, 89}, sign.Pictures.Keys.OrderBy(Function(k) k))
                       f.UploadSpeedPicsButton.PerformClick()
                       ' The speed batch adds 103 and 104 and still leaves out 90.
                       Assert.Equal({1, 89, 103, 104}, sign.Pictures.Keys.OrderBy(Function(k) k))
                       ' Pictures 90 to 102 stay internal.
                       f.ListView1.Items(3).Selected = True
                       f.UploadSelPicButton.PerformClick()
                       Assert.Equal(2, Ui.Messages.Count)
                       Assert.All(Ui.Messages, Sub(m) Assert.Equal("Garlavo BT Comm: " & SPuni_Sprachmodul.SPunitxtErfolgreich2, m))
                   End Sub)
            Assert.False(sign.Pictures.ContainsKey(90))
        Finally
            Remove(made)
        End Try
    End Sub

    <Fact>
    Public Sub DownloadWritesTheDumpAndClearsTheSign()
        Dim sign = Ui.Connect("COM8", "GRM", "5.3", 198)
        sign.Measure(42)
        sign.Measure(57)
        Dim records = sign.Records.ToArray
        Dim target = Path.Combine(Dir, "dump.GRS")
        File.Delete(target)
        Ui.SaveAs = target
        Try
            Ui.Run(Sub()
                       Dim f = Open()
                       f.DownloadButton.PerformClick()
                       Assert.Empty(Ui.Messages)
                   End Sub)
            ' The download button alone must produce the same layout as the GR sessions: the
            ' records, then ten 0x1A bytes.
            Assert.Equal(records.Concat(Enumerable.Repeat(CByte(&H1A), 10)), File.ReadAllBytes(target))
            Assert.Empty(sign.Records)
        Finally
            ' Reset in Finally, so that a failure above still leaves SaveAs empty for other tests.
            Ui.SaveAs = Nothing
            File.Delete(target)
        End Try
    End Sub
End Class
