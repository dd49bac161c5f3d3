' Drives a blinking preview in eighteen picture boxes and reloads the numbered bitmaps they show.
' BitmapsNeuLaden fills ImageList1 and ListView1 in step, so a ListView item's position is also
' its image index. SPModeTimer_Tick looks up each text box's number by that position and shows the
' matching image; on odd seconds it shows image 0 instead for any box whose mode checkbox is set.
' When blinkend is checked, each such tick arms the one-shot BlinkendTimer, which blanks some or
' all boxes 700 ms later, so the pictures flash within each second. Moving or resizing the form
' pauses or restarts SPModeTimer, and BitmapEditor_Click opens a bitmap editor sized from Zeilen
' and Spalten.
Partial Class SPuni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every SPModeTimer tick and refreshes all eighteen preview boxes from the current
    ''' text box values. It depends on BitmapsNeuLaden having filled ListView1 and ImageList1 in
    ''' matching order, because it reads a position from one list and uses it as an index into the
    ''' other.
    ''' </summary>
    Private Sub SPModeTimer_Tick(sender As Object, e As EventArgs) Handles SPModeTimer.Tick
        ' Holds the scan position for each box in turn. Every lookup resets it to 0 before
        ' scanning, so no value carries over from one box to the next.
        Dim i As Integer
        ' Any exception that an inner lookup does not catch lands in the empty handler here. One
        ' example is ImageList1.Images.Item(0) when no bitmaps are loaded. The rest of the tick is
        ' then skipped silently: later boxes keep their previous image, and BlinkendTimer is not
        ' armed.
        Try
            ' The integer remainder is converted to Boolean, so 1 (an odd second) takes this
            ' branch and 0 takes the Else branch. At second 37, boxes with a checked mode show
            ' image 0; at second 38 they show their own bitmap. Parity comes from the wall clock
            ' rather than a counter, so two ticks that land on seconds of the same parity show the
            ' same phase twice.
            If Now.Second Mod 2 Then

                ' A checked mode replaces this box's bitmap with ImageList1 image 0. That is the
                ' lowest-numbered bitmap file BitmapsNeuLaden found, which is not necessarily
                ' 0.bmp.
                If SPMode0.Checked Then
                    SW0PicBox.Image = ImageList1.Images.Item(0)
                Else
                    ' Linear search for the ListView item whose text equals SW0.Text exactly.
                    ' There is no explicit bound: when nothing matches, Items.Item(i) throws once
                    ' i reaches the item count, and the Catch ends the loop. With items "0", "3"
                    ' and "7", the text "3" stops at i = 1, while "03" runs off the end.
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> SW0.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        ' 256 marks "not found". BitmapsNeuLaden adds at most 256 items, indexed 0
                        ' to 255, so no real match can produce this value.
                        i = 256
                    End Try
                    ' The found position is used directly as the image index. This works because
                    ' each ListView item was added with an image index equal to its own position.
                    ' A number with no match leaves the box blank.
                    If i <> 256 Then
                        SW0PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        SW0PicBox.Image = Nothing
                    End If
                End If

                ' Each remaining block repeats the same choice for one more box, pairing the mode
                ' checkbox, text box and picture box that share the SW0/SW1/SW2 and Z1 to Z5
                ' prefixes.
                If SPMode1.Checked Then
                    SW1PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> SW1.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        SW1PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        SW1PicBox.Image = Nothing
                    End If
                End If

                If SPMode2.Checked Then
                    SW2PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> SW2.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        SW2PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        SW2PicBox.Image = Nothing
                    End If
                End If

                If Z1SPMode0.Checked Then
                    Z1SW0PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z1SW0.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z1SW0PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z1SW0PicBox.Image = Nothing
                    End If

                End If

                If Z1SPMode1.Checked Then
                    Z1SW1PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z1SW1.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z1SW1PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z1SW1PicBox.Image = Nothing
                    End If

                End If

                If Z1SPMode2.Checked Then
                    Z1SW2PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z1SW2.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z1SW2PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z1SW2PicBox.Image = Nothing
                    End If
                End If


                If Z2SPMode0.Checked Then
                    Z2SW0PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z2SW0.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z2SW0PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z2SW0PicBox.Image = Nothing
                    End If
                End If
                If Z2SPMode1.Checked Then
                    Z2SW1PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z2SW1.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z2SW1PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z2SW1PicBox.Image = Nothing
                    End If
                End If
                If Z2SPMode2.Checked Then
                    Z2SW2PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z2SW2.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z2SW2PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z2SW2PicBox.Image = Nothing
                    End If
                End If

                If Z3SPMode0.Checked Then
                    Z3SW0PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z3SW0.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z3SW0PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z3SW0PicBox.Image = Nothing
                    End If
                End If

                If Z3SPMode1.Checked Then
                    Z3SW1PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z3SW1.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z3SW1PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z3SW1PicBox.Image = Nothing
                    End If

                End If

                If Z3SPMode2.Checked Then
                    Z3SW2PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z3SW2.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z3SW2PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z3SW2PicBox.Image = Nothing
                    End If
                End If


                If Z4SPMode0.Checked Then
                    Z4SW0PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z4SW0.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z4SW0PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z4SW0PicBox.Image = Nothing
                    End If
                End If
                If Z4SPMode1.Checked Then
                    Z4SW1PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z4SW1.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z4SW1PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z4SW1PicBox.Image = Nothing
                    End If
                End If
                If Z4SPMode2.Checked Then
                    Z4SW2PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z4SW2.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z4SW2PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z4SW2PicBox.Image = Nothing
                    End If
                End If

                If Z5SPMode0.Checked Then
                    Z5SW0PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z5SW0.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z5SW0PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z5SW0PicBox.Image = Nothing
                    End If
                End If
                If Z5SPMode1.Checked Then
                    Z5SW1PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z5SW1.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z5SW1PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z5SW1PicBox.Image = Nothing
                    End If
                End If
                If Z5SPMode2.Checked Then
                    Z5SW2PicBox.Image = ImageList1.Images.Item(0)
                Else
                    Try
                        i = 0
                        While ListView1.Items.Item(i).Text <> Z5SW2.Text
                            i = i + 1
                        End While
                    Catch ex As Exception
                        i = 256
                    End Try
                    If i <> 256 Then
                        Z5SW2PicBox.Image = ImageList1.Images.Item(i)
                    Else
                        Z5SW2PicBox.Image = Nothing
                    End If
                End If
            Else
                ' Even seconds ignore the mode checkboxes and show every box's own bitmap, using
                ' the same search and sentinel as above. Together with the odd branch, this makes
                ' checked boxes alternate between image 0 and their own bitmap from one second to
                ' the next.
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> SW0.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try

                If i <> 256 Then
                    SW0PicBox.Image = ImageList1.Images.Item(i)
                Else
                    SW0PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> SW1.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    SW1PicBox.Image = ImageList1.Images.Item(i)
                Else
                    SW1PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> SW2.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    SW2PicBox.Image = ImageList1.Images.Item(i)
                Else
                    SW2PicBox.Image = Nothing
                End If

                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z1SW0.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z1SW0PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z1SW0PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z1SW1.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z1SW1PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z1SW1PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z1SW2.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z1SW2PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z1SW2PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z2SW0.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z2SW0PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z2SW0PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z2SW1.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z2SW1PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z2SW1PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z2SW2.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z2SW2PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z2SW2PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z3SW0.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z3SW0PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z3SW0PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z3SW1.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z3SW1PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z3SW1PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z3SW2.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z3SW2PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z3SW2PicBox.Image = Nothing
                End If

                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z4SW0.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z4SW0PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z4SW0PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z4SW1.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z4SW1PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z4SW1PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z4SW2.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z4SW2PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z4SW2PicBox.Image = Nothing
                End If

                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z5SW0.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z5SW0PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z5SW0PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z5SW1.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z5SW1PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z5SW1PicBox.Image = Nothing
                End If
                Try
                    i = 0
                    While ListView1.Items.Item(i).Text <> Z5SW2.Text
                        i = i + 1
                    End While
                Catch ex As Exception
                    i = 256
                End Try
                If i <> 256 Then
                    Z5SW2PicBox.Image = ImageList1.Images.Item(i)
                Else
                    Z5SW2PicBox.Image = Nothing
                End If
            End If
            ' The one-shot BlinkendTimer is armed only after all images are set. Its 700 ms
            ' interval is shorter than SPModeTimer's 1000 ms, so the blanking happens inside the
            ' same refresh cycle.
            If blinkend.Checked Then
                BlinkendTimer.Interval = 700
                BlinkendTimer.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the bitmap editor as a separate window, choosing between two editor forms based on
    ''' Sprache.
    ''' </summary>
    Private Sub BitmapEditor_Click(sender As Object, e As EventArgs) Handles BitmapEditor.Click
        ' Only the exact value "DE" selects BitmapEditorD; every other value falls through to
        ' BitmapEditorE.
        If Sprache = "DE" Then
            Dim SubFormD As New BitmapEditorD
            ' Setting Owner keeps the editor in front of this form, and Windows Forms minimizes
            ' and closes it together with this form.
            SubFormD.Owner = Me
            ' The editor's hoehe and breite are taken from this form's Zeilen and Spalten as they
            ' stand when the button is clicked.
            SubFormD.hoehe = Zeilen
            SubFormD.breite = Spalten
            ' Show returns at once, unlike ShowDialog, so this form and its timers keep running
            ' while the editor is open.
            SubFormD.Show()
        Else
            Dim SubFormE As New BitmapEditorE
            SubFormE.Owner = Me
            SubFormE.hoehe = Zeilen
            SubFormE.breite = Spalten
            SubFormE.Show()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds ImageList1 and ListView1 from files named mydir followed by a number from 0 to 255
    ''' and ".bmp". It keeps the two lists aligned so SPModeTimer_Tick can use an item's position as
    ''' its image index. Being Public, it can be called from outside this form to pick up changed
    ''' files.
    ''' </summary>
    Public Sub BitmapsNeuLaden()
        ' mycount is the file number being probed. mycount2 counts the bitmaps actually loaded,
        ' which is also the next free image index.
        Dim mycount As Integer = 0
        Dim mycount2 As Integer = 0
        ' Both lists are cleared together; leaving either one filled would break the pairing
        ' between item position and image index.
        ImageList1.Images.Clear()
        ListView1.Items.Clear()
        ' Runs exactly 256 times, for mycount 0 through 255; gaps in the numbering are simply
        ' skipped.
        Do
            ' The path is plain string concatenation, so mydir must already end with a directory
            ' separator for the files to be found inside that directory.
            If System.IO.File.Exists(mydir & mycount & ".bmp") Then
                ' The file is open only long enough to copy it into a new Bitmap. Disposing the
                ' file-backed Bitmap at End Using releases the file, which a Bitmap kept open on
                ' the path would lock, so the file can be replaced while its copy is on screen. A
                ' file that cannot be read as an image raises an exception out of this method,
                ' leaving the lists partly filled.
                Using fileBitmap As New System.Drawing.Bitmap(mydir & mycount & ".bmp")
                    ImageList1.Images.Add(New System.Drawing.Bitmap(fileBitmap))
                End Using
                ' The item text is the file number, and its image index is the count loaded so
                ' far. For 0.bmp, 3.bmp and 7.bmp the items are "0", "3" and "7" with image
                ' indices 0, 1 and 2. A text box holding 3 therefore finds position 1 and shows
                ' 3.bmp.
                ListView1.Items.Add(CStr(mycount), mycount2)
                mycount2 = mycount2 + 1
            End If
            ' Advances to the next file number whether or not the current file existed, so missing
            ' numbers do not consume an image index.
            mycount = mycount + 1
        Loop Until mycount = 256
        ' Brings this form to the front once loading finishes.
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Fires once, 700 ms after SPModeTimer_Tick armed it. It blanks picture boxes so the bitmaps
    ''' just shown flash off until the next SPModeTimer tick redraws them.
    ''' </summary>
    Private Sub BlinkendTimer_Tick(sender As Object, e As EventArgs) Handles BlinkendTimer.Tick
        ' blinkend is checked again here because it may have been cleared during the 700 ms wait.
        ' In that case nothing is blanked and the timer only switches itself off.
        If blinkend.Checked Then
            ' With Blinken_SL2_CheckBox unchecked, every box blinks. When it is checked or
            ' indeterminate, the SW0 and SW1 boxes of each row stay lit and only the SW2 column
            ' below blinks.
            If Blinken_SL2_CheckBox.CheckState = CheckState.Unchecked Then
                SW0PicBox.Image = Nothing
                SW1PicBox.Image = Nothing
                Z1SW0PicBox.Image = Nothing
                Z1SW1PicBox.Image = Nothing
                Z2SW0PicBox.Image = Nothing
                Z2SW1PicBox.Image = Nothing
                Z3SW0PicBox.Image = Nothing
                Z3SW1PicBox.Image = Nothing
                Z4SW0PicBox.Image = Nothing
                Z4SW1PicBox.Image = Nothing
                Z5SW0PicBox.Image = Nothing
                Z5SW1PicBox.Image = Nothing
            End If
            ' The six SW2 boxes, one per row, are blanked whenever blinking is on, regardless of
            ' Blinken_SL2_CheckBox.
            SW2PicBox.Image = Nothing
            Z1SW2PicBox.Image = Nothing
            Z2SW2PicBox.Image = Nothing
            Z3SW2PicBox.Image = Nothing
            Z4SW2PicBox.Image = Nothing
            Z5SW2PicBox.Image = Nothing
        End If
        ' Disabling here makes the timer one-shot; SPModeTimer_Tick enables it again on its next
        ' pass.
        BlinkendTimer.Enabled = False
    End Sub

    ''' <summary>
    ''' Moving the form restarts SPModeTimer with a fresh 1000 ms countdown, so the next refresh
    ''' comes a full second after the move.
    ''' </summary>
    Private Sub SPuni_LocationChanged(sender As Object, e As EventArgs) Handles MyBase.LocationChanged
        ' Stop before Start resets the countdown. If a move happens between ResizeBegin and
        ' ResizeEnd, this also starts the timer again even though ResizeBegin stopped it.
        SPModeTimer.Stop()
        SPModeTimer.Interval = 1000
        SPModeTimer.Start()
    End Sub

    Private Sub blinkend_CheckedChanged(sender As Object, e As EventArgs) Handles blinkend.CheckedChanged
        ' Blinken_SL2_CheckBox only has an effect while blinkend is checked, so it is enabled
        ' exactly then. Disabling it does not change its checked state, which takes effect again
        ' once it is re-enabled.
        If blinkend.Checked Then Blinken_SL2_CheckBox.Enabled = True Else Blinken_SL2_CheckBox.Enabled = False
    End Sub

    Private Sub SPuni_ResizeBegin(sender As Object, e As EventArgs) Handles MyBase.ResizeBegin
        ' No refresh happens while the user is resizing; ResizeEnd starts the timer again.
        SPModeTimer.Stop()
    End Sub


    Private Sub SPuni_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        ' Restarts the refresh at 1000 ms after a resize. BlinkendTimer is not touched here, so
        ' any pending blink still completes on its own.
        SPModeTimer.Interval = 1000
        SPModeTimer.Start()
    End Sub

End Class
