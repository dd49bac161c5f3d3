' Lets the user drag an image from ListView1 onto the picture boxes Z4SW2PicBox and Z5SW0PicBox to
' Z5SW2PicBox, copying the dragged item's number into the matching text control, and switches the
' form between its default group of SW/SPMode controls and the Z1 to Z5 control groups tied to the
' five Zeit check boxes. ListView1_MouseMove starts a drag that carries a bitmap from ImageList1.
' Each DragEnter accepts only bitmap data. Each DragDrop reads the number back from ListView1's
' selection, so that selection must still be the dragged item when the drop happens. The ZeitN
' check box and ZeitNDisplayAUS handlers share one rule: a ZN group is shown only while ZeitN is
' checked and ZeitNDisplayAUS is not, and the default group returns only once all five Zeit boxes
' are unchecked.
Partial Public Class SPuni
    Inherits System.Windows.Forms.Form

#Region "Drag and Drop"
    ''' <summary>
    ''' Only bitmap data gets the Copy cursor; anything else gets None, and WinForms then raises no
    ''' DragDrop for that drag. The four DragEnter handlers here differ only in the picture box they
    ''' serve.
    ''' </summary>
    Private Sub Z4SW2PicBox_DragEnter(sender As Object, e As DragEventArgs) Handles Z4SW2PicBox.DragEnter
        If (e.Data.GetDataPresent(DataFormats.Bitmap)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' The picture box shows the dragged bitmap, while the text takes the selected item's number:
    ''' item "42" gives Z4SW2.Text "42", and item "150" gives "0". VB's And evaluates both operands,
    ''' so GetDataPresent is called even when nothing is selected.
    ''' </summary>
    Private Sub Z4SW2PicBox_DragDrop(sender As Object, e As DragEventArgs) Handles Z4SW2PicBox.DragDrop
        If (e.Data.GetDataPresent(DataFormats.Bitmap)) And ListView1.SelectedItems.Count > 0 Then
            Z4SW2PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            ' The number is read back from ListView1's current selection, not from the dropped
            ' data, so a drop with no item selected is ignored; CInt throws on a non-numeric
            ' item. Numbers above 100 are stored as "0", in step with the image substitution in
            ' ListView1_MouseMove.
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                ' Exactly 100 is not above 100, so an item "100" is stored as "100", not "0".
                Z4SW2.Text = "0"
            Else
                Z4SW2.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same acceptance rule as Z4SW2PicBox_DragEnter, for the Z5 slot 0 picture box.
    ''' </summary>
    Private Sub Z5SW0PicBox_DragEnter(sender As Object, e As DragEventArgs) Handles Z5SW0PicBox.DragEnter
        If (e.Data.GetDataPresent(DataFormats.Bitmap)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Z4SW2PicBox_DragDrop, but filling Z5SW0PicBox and Z5SW0. The three Z5 drop
    ''' handlers differ only in which picture box and text control they write.
    ''' </summary>
    Private Sub Z5SW0PicBox_DragDrop(sender As Object, e As DragEventArgs) Handles Z5SW0PicBox.DragDrop
        If (e.Data.GetDataPresent(DataFormats.Bitmap)) And ListView1.SelectedItems.Count > 0 Then
            Z5SW0PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z5SW0.Text = "0"
            Else
                Z5SW0.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Bitmap-only acceptance, as for the other picture boxes, here for Z5SW1PicBox.
    ''' </summary>
    Private Sub Z5SW1PicBox_DragEnter(sender As Object, e As DragEventArgs) Handles Z5SW1PicBox.DragEnter
        If (e.Data.GetDataPresent(DataFormats.Bitmap)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Z4SW2PicBox_DragDrop for Z5SW1PicBox and Z5SW1, including the rule that numbers
    ''' above 100 become "0".
    ''' </summary>
    Private Sub Z5SW1PicBox_DragDrop(sender As Object, e As DragEventArgs) Handles Z5SW1PicBox.DragDrop
        If (e.Data.GetDataPresent(DataFormats.Bitmap)) And ListView1.SelectedItems.Count > 0 Then
            Z5SW1PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z5SW1.Text = "0"
            Else
                Z5SW1.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Bitmap-only acceptance for Z5SW2PicBox, identical to the other DragEnter handlers.
    ''' </summary>
    Private Sub Z5SW2PicBox_DragEnter(sender As Object, e As DragEventArgs) Handles Z5SW2PicBox.DragEnter
        If (e.Data.GetDataPresent(DataFormats.Bitmap)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Z4SW2PicBox_DragDrop for Z5SW2PicBox and Z5SW2, including the rule that numbers
    ''' above 100 become "0".
    ''' </summary>
    Private Sub Z5SW2PicBox_DragDrop(sender As Object, e As DragEventArgs) Handles Z5SW2PicBox.DragDrop
        If (e.Data.GetDataPresent(DataFormats.Bitmap)) And ListView1.SelectedItems.Count > 0 Then
            Z5SW2PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z5SW2.Text = "0"
            Else
                Z5SW2.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' A drag starts on every mouse move with the left button held. The new DataObject carries only
    ''' a bitmap and no text, which is why the drop targets read the number from ListView1's
    ''' selection. DoDragDrop does not return until the drag ends.
    ''' </summary>
    Private Sub ListView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseMove
        ' if the left mouse button was pressed when the mouse was moved
        ' then start the drag-and-drop option
        Dim i As Integer
        ' With any other button, or none, the handler does nothing.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Try
                ' initiate the drag-and-drop operation by calling DoDragDrop
                ' (this is a method of ListView)
                ' DoDragDrop requires two arguments: the data to be transferred
                ' and the type of drop allowed (copy or move)
                ' the data to be transferred is the image of the selected item
                i = ListView1.SelectedItems(0).Index
                ' Items numbered above 100 drag image 0 instead of their own. For example, an item
                ' at index 7 with text "250" drags ImageList1 image 0, and the target then stores
                ' "0". Otherwise the image is picked by the item's position, so ImageList1 must
                ' hold its images in the same order as ListView1's items.
                If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                    i = 0
                End If
                ' All effects are offered here, but the targets only ever accept Copy. Any
                ' exception in the Try block is swallowed and no drag starts. Examples are
                ' SelectedItems(0) with nothing selected, CInt on non-numeric text, and an index
                ' past the end of ImageList1.
                ListView1.DoDragDrop(New DataObject(DataFormats.Bitmap, ImageList1.Images.Item(i)), System.Windows.Forms.DragDropEffects.All)
            Catch ex As Exception
            End Try
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Checking Zeit1 hides the default group and AktEinstlbl, shows the Z1 group unless
    ''' Zeit1DisplayAUS is checked, and enables Zeit1's own controls. Other ZN groups are not
    ''' hidden, so several groups can be visible at once when more than one Zeit box is checked.
    ''' </summary>
    Private Sub Zeit1CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeit1CheckBox.CheckedChanged
        If Zeit1CheckBox.Checked Then
            SW0PicBox.Visible = False
            SW1PicBox.Visible = False
            SW2PicBox.Visible = False
            SW0.Visible = False
            SW1.Visible = False
            SW2.Visible = False
            SPMode0.Visible = False
            SPMode1.Visible = False
            SPMode2.Visible = False
            AktEinstlbl.Visible = False
            ' The same test lives in Zeit1DisplayAUS_CheckedChanged, so the Z1 group ends up in
            ' the same state whichever of the two boxes changes last.
            If Not Zeit1DisplayAUS.Checked Then
                Z1SW0PicBox.Visible = True
                Z1SW1PicBox.Visible = True
                Z1SW2PicBox.Visible = True
                Z1SW0.Visible = True
                Z1SW1.Visible = True
                Z1SW2.Visible = True
                Z1SPMode0.Visible = True
                Z1SPMode1.Visible = True
                Z1SPMode2.Visible = True
            End If
            Zeit1.Enabled = True
            Zeit1DisplayAUS.Enabled = True
            Zeit1ListBox.Enabled = True
        Else
            ' In this branch Zeit1CheckBox is already unchecked, so the test really asks whether
            ' no other Zeit box is checked. With Zeit3 still checked, for example, the default
            ' group stays hidden.
            If Zeit1CheckBox.Checked = False And Zeit2CheckBox.Checked = False And Zeit3CheckBox.Checked = False And _
                Zeit4CheckBox.Checked = False And Zeit5CheckBox.Checked = False Then
                SW0PicBox.Visible = True
                SW1PicBox.Visible = True
                SW2PicBox.Visible = True
                SW0.Visible = True
                SW1.Visible = True
                SW2.Visible = True
                SPMode0.Visible = True
                SPMode1.Visible = True
                SPMode2.Visible = True
                AktEinstlbl.Visible = True
            End If
            ' The Z1 group is hidden and Zeit1's controls disabled whatever the other boxes say.
            ' Disabling Zeit1DisplayAUS keeps its checked state, which applies again the next time
            ' Zeit1 is checked.
            Z1SW0PicBox.Visible = False
            Z1SW1PicBox.Visible = False
            Z1SW2PicBox.Visible = False
            Z1SW0.Visible = False
            Z1SW1.Visible = False
            Z1SW2.Visible = False
            Z1SPMode0.Visible = False
            Z1SPMode1.Visible = False
            Z1SPMode2.Visible = False
            Zeit1.Enabled = False
            Zeit1DisplayAUS.Enabled = False
            Zeit1ListBox.Enabled = False
        End If
        ' Refresh repaints the form and its child controls immediately instead of waiting for the
        ' next paint message.
        Refresh()
    End Sub

    ''' <summary>
    ''' Same logic as Zeit1CheckBox_CheckedChanged, applied to the Z2 group, Zeit2, Zeit2DisplayAUS
    ''' and Zeit2ListBox.
    ''' </summary>
    Private Sub Zeit2CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeit2CheckBox.CheckedChanged
        If Zeit2CheckBox.Checked Then
            SW0PicBox.Visible = False
            SW1PicBox.Visible = False
            SW2PicBox.Visible = False
            SW0.Visible = False
            SW1.Visible = False
            SW2.Visible = False
            SPMode0.Visible = False
            SPMode1.Visible = False
            SPMode2.Visible = False
            AktEinstlbl.Visible = False
            If Not Zeit2DisplayAUS.Checked Then
                Z2SW0PicBox.Visible = True
                Z2SW1PicBox.Visible = True
                Z2SW2PicBox.Visible = True
                Z2SW0.Visible = True
                Z2SW1.Visible = True
                Z2SW2.Visible = True
                Z2SPMode0.Visible = True
                Z2SPMode1.Visible = True
                Z2SPMode2.Visible = True
            End If
            Zeit2.Enabled = True
            Zeit2DisplayAUS.Enabled = True
            Zeit2ListBox.Enabled = True
        Else
            ' The same five-box test appears in every Zeit handler; a new Zeit box would have to
            ' be added to all of them for the default group to reappear correctly.
            If Zeit1CheckBox.Checked = False And Zeit2CheckBox.Checked = False And Zeit3CheckBox.Checked = False And _
                Zeit4CheckBox.Checked = False And Zeit5CheckBox.Checked = False Then
                SW0PicBox.Visible = True
                SW1PicBox.Visible = True
                SW2PicBox.Visible = True
                SW0.Visible = True
                SW1.Visible = True
                SW2.Visible = True
                SPMode0.Visible = True
                SPMode1.Visible = True
                SPMode2.Visible = True
                AktEinstlbl.Visible = True
            End If
            Z2SW0PicBox.Visible = False
            Z2SW1PicBox.Visible = False
            Z2SW2PicBox.Visible = False
            Z2SW0.Visible = False
            Z2SW1.Visible = False
            Z2SW2.Visible = False
            Z2SPMode0.Visible = False
            Z2SPMode1.Visible = False
            Z2SPMode2.Visible = False
            Zeit2.Enabled = False
            Zeit2DisplayAUS.Enabled = False
            Zeit2ListBox.Enabled = False
        End If
        Refresh()
    End Sub

    ''' <summary>
    ''' Same show/hide and enable rules as Zeit1CheckBox_CheckedChanged, for the Z3 group and
    ''' Zeit3's controls.
    ''' </summary>
    Private Sub Zeit3CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeit3CheckBox.CheckedChanged
        If Zeit3CheckBox.Checked Then
            SW0PicBox.Visible = False
            SW1PicBox.Visible = False
            SW2PicBox.Visible = False
            SW0.Visible = False
            SW1.Visible = False
            SW2.Visible = False
            SPMode0.Visible = False
            SPMode1.Visible = False
            SPMode2.Visible = False
            AktEinstlbl.Visible = False
            If Not Zeit3DisplayAUS.Checked Then
                Z3SW0PicBox.Visible = True
                Z3SW1PicBox.Visible = True
                Z3SW2PicBox.Visible = True
                Z3SW0.Visible = True
                Z3SW1.Visible = True
                Z3SW2.Visible = True
                Z3SPMode0.Visible = True
                Z3SPMode1.Visible = True
                Z3SPMode2.Visible = True
            End If
            Zeit3.Enabled = True
            Zeit3DisplayAUS.Enabled = True
            Zeit3ListBox.Enabled = True
        Else
            If Zeit1CheckBox.Checked = False And Zeit2CheckBox.Checked = False And Zeit3CheckBox.Checked = False And _
                Zeit4CheckBox.Checked = False And Zeit5CheckBox.Checked = False Then
                SW0PicBox.Visible = True
                SW1PicBox.Visible = True
                SW2PicBox.Visible = True
                SW0.Visible = True
                SW1.Visible = True
                SW2.Visible = True
                SPMode0.Visible = True
                SPMode1.Visible = True
                SPMode2.Visible = True
                AktEinstlbl.Visible = True
            End If
            Z3SW0PicBox.Visible = False
            Z3SW1PicBox.Visible = False
            Z3SW2PicBox.Visible = False
            Z3SW0.Visible = False
            Z3SW1.Visible = False
            Z3SW2.Visible = False
            Z3SPMode0.Visible = False
            Z3SPMode1.Visible = False
            Z3SPMode2.Visible = False
            Zeit3.Enabled = False
            Zeit3DisplayAUS.Enabled = False
            Zeit3ListBox.Enabled = False
        End If
        Refresh()
    End Sub

    ''' <summary>
    ''' Same show/hide and enable rules as Zeit1CheckBox_CheckedChanged, for the Z4 group, which
    ''' includes the Z4SW2PicBox drop target.
    ''' </summary>
    Private Sub Zeit4CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeit4CheckBox.CheckedChanged
        If Zeit4CheckBox.Checked Then
            SW0PicBox.Visible = False
            SW1PicBox.Visible = False
            SW2PicBox.Visible = False
            SW0.Visible = False
            SW1.Visible = False
            SW2.Visible = False
            SPMode0.Visible = False
            SPMode1.Visible = False
            SPMode2.Visible = False
            AktEinstlbl.Visible = False
            If Not Zeit4DisplayAUS.Checked Then
                Z4SW0PicBox.Visible = True
                Z4SW1PicBox.Visible = True
                Z4SW2PicBox.Visible = True
                Z4SW0.Visible = True
                Z4SW1.Visible = True
                Z4SW2.Visible = True
                Z4SPMode0.Visible = True
                Z4SPMode1.Visible = True
                Z4SPMode2.Visible = True
            End If
            Zeit4.Enabled = True
            Zeit4DisplayAUS.Enabled = True
            Zeit4ListBox.Enabled = True
        Else
            If Zeit1CheckBox.Checked = False And Zeit2CheckBox.Checked = False And Zeit3CheckBox.Checked = False And _
                Zeit4CheckBox.Checked = False And Zeit5CheckBox.Checked = False Then
                SW0PicBox.Visible = True
                SW1PicBox.Visible = True
                SW2PicBox.Visible = True
                SW0.Visible = True
                SW1.Visible = True
                SW2.Visible = True
                SPMode0.Visible = True
                SPMode1.Visible = True
                SPMode2.Visible = True
                AktEinstlbl.Visible = True
            End If
            Z4SW0PicBox.Visible = False
            Z4SW1PicBox.Visible = False
            Z4SW2PicBox.Visible = False
            Z4SW0.Visible = False
            Z4SW1.Visible = False
            Z4SW2.Visible = False
            Z4SPMode0.Visible = False
            Z4SPMode1.Visible = False
            Z4SPMode2.Visible = False
            Zeit4.Enabled = False
            Zeit4DisplayAUS.Enabled = False
            Zeit4ListBox.Enabled = False
        End If
        Refresh()
    End Sub


    ''' <summary>
    ''' Same show/hide and enable rules as Zeit1CheckBox_CheckedChanged, for the Z5 group, whose
    ''' three picture boxes are drop targets.
    ''' </summary>
    Private Sub Zeit5CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeit5CheckBox.CheckedChanged
        If Zeit5CheckBox.Checked Then
            SW0PicBox.Visible = False
            SW1PicBox.Visible = False
            SW2PicBox.Visible = False
            SW0.Visible = False
            SW1.Visible = False
            SW2.Visible = False
            SPMode0.Visible = False
            SPMode1.Visible = False
            SPMode2.Visible = False
            AktEinstlbl.Visible = False
            If Not Zeit5DisplayAUS.Checked Then
                Z5SW0PicBox.Visible = True
                Z5SW1PicBox.Visible = True
                Z5SW2PicBox.Visible = True
                Z5SW0.Visible = True
                Z5SW1.Visible = True
                Z5SW2.Visible = True
                Z5SPMode0.Visible = True
                Z5SPMode1.Visible = True
                Z5SPMode2.Visible = True
            End If
            Zeit5.Enabled = True
            Zeit5DisplayAUS.Enabled = True
            Zeit5ListBox.Enabled = True
        Else
            If Zeit1CheckBox.Checked = False And Zeit2CheckBox.Checked = False And Zeit3CheckBox.Checked = False And _
                Zeit4CheckBox.Checked = False And Zeit5CheckBox.Checked = False Then
                SW0PicBox.Visible = True
                SW1PicBox.Visible = True
                SW2PicBox.Visible = True
                SW0.Visible = True
                SW1.Visible = True
                SW2.Visible = True
                SPMode0.Visible = True
                SPMode1.Visible = True
                SPMode2.Visible = True
                AktEinstlbl.Visible = True
            End If
            Z5SW0PicBox.Visible = False
            Z5SW1PicBox.Visible = False
            Z5SW2PicBox.Visible = False
            Z5SW0.Visible = False
            Z5SW1.Visible = False
            Z5SW2.Visible = False
            Z5SPMode0.Visible = False
            Z5SPMode1.Visible = False
            Z5SPMode2.Visible = False
            Zeit5.Enabled = False
            Zeit5DisplayAUS.Enabled = False
            Zeit5ListBox.Enabled = False
        End If
        Refresh()
    End Sub


    ''' <summary>
    ''' The Z1 group is shown only when Zeit1 is checked and Zeit1DisplayAUS is not; the other three
    ''' combinations hide it. The default group is never touched here, so it stays as the Zeit
    ''' handlers left it.
    ''' </summary>
    Private Sub Zeit1DisplayAUS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeit1DisplayAUS.CheckedChanged
        If Zeit1CheckBox.Checked And Not Zeit1DisplayAUS.Checked Then
            Z1SW0PicBox.Visible = True
            Z1SW1PicBox.Visible = True
            Z1SW2PicBox.Visible = True
            Z1SW0.Visible = True
            Z1SW1.Visible = True
            Z1SW2.Visible = True
            Z1SPMode0.Visible = True
            Z1SPMode1.Visible = True
            Z1SPMode2.Visible = True
        Else
            Z1SW0PicBox.Visible = False
            Z1SW1PicBox.Visible = False
            Z1SW2PicBox.Visible = False
            Z1SW0.Visible = False
            Z1SW1.Visible = False
            Z1SW2.Visible = False
            Z1SPMode0.Visible = False
            Z1SPMode1.Visible = False
            Z1SPMode2.Visible = False
        End If
        Refresh()
    End Sub

    ''' <summary>
    ''' Same rule as Zeit1DisplayAUS_CheckedChanged: the Z2 group is visible only while Zeit2 is
    ''' checked and its display box is not.
    ''' </summary>
    Private Sub Zeit2DisplayAUS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeit2DisplayAUS.CheckedChanged
        If Zeit2CheckBox.Checked And Not Zeit2DisplayAUS.Checked Then
            Z2SW0PicBox.Visible = True
            Z2SW1PicBox.Visible = True
            Z2SW2PicBox.Visible = True
            Z2SW0.Visible = True
            Z2SW1.Visible = True
            Z2SW2.Visible = True
            Z2SPMode0.Visible = True
            Z2SPMode1.Visible = True
            Z2SPMode2.Visible = True
        Else
            Z2SW0PicBox.Visible = False
            Z2SW1PicBox.Visible = False
            Z2SW2PicBox.Visible = False
            Z2SW0.Visible = False
            Z2SW1.Visible = False
            Z2SW2.Visible = False
            Z2SPMode0.Visible = False
            Z2SPMode1.Visible = False
            Z2SPMode2.Visible = False
        End If
        Refresh()
    End Sub

    ''' <summary>
    ''' Same rule as Zeit1DisplayAUS_CheckedChanged, for the Z3 group.
    ''' </summary>
    Private Sub Zeit3DisplayAUS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeit3DisplayAUS.CheckedChanged
        If Zeit3CheckBox.Checked And Not Zeit3DisplayAUS.Checked Then
            Z3SW0PicBox.Visible = True
            Z3SW1PicBox.Visible = True
            Z3SW2PicBox.Visible = True
            Z3SW0.Visible = True
            Z3SW1.Visible = True
            Z3SW2.Visible = True
            Z3SPMode0.Visible = True
            Z3SPMode1.Visible = True
            Z3SPMode2.Visible = True
        Else
            Z3SW0PicBox.Visible = False
            Z3SW1PicBox.Visible = False
            Z3SW2PicBox.Visible = False
            Z3SW0.Visible = False
            Z3SW1.Visible = False
            Z3SW2.Visible = False
            Z3SPMode0.Visible = False
            Z3SPMode1.Visible = False
            Z3SPMode2.Visible = False
        End If
        Refresh()
    End Sub

    ''' <summary>
    ''' Same rule as Zeit1DisplayAUS_CheckedChanged, for the Z4 group. Hiding it also hides
    ''' Z4SW2PicBox, so it cannot receive drops meanwhile.
    ''' </summary>
    Private Sub Zeit4DisplayAUS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeit4DisplayAUS.CheckedChanged
        If Zeit4CheckBox.Checked And Not Zeit4DisplayAUS.Checked Then
            Z4SW0PicBox.Visible = True
            Z4SW1PicBox.Visible = True
            Z4SW2PicBox.Visible = True
            Z4SW0.Visible = True
            Z4SW1.Visible = True
            Z4SW2.Visible = True
            Z4SPMode0.Visible = True
            Z4SPMode1.Visible = True
            Z4SPMode2.Visible = True
        Else
            Z4SW0PicBox.Visible = False
            Z4SW1PicBox.Visible = False
            Z4SW2PicBox.Visible = False
            Z4SW0.Visible = False
            Z4SW1.Visible = False
            Z4SW2.Visible = False
            Z4SPMode0.Visible = False
            Z4SPMode1.Visible = False
            Z4SPMode2.Visible = False
        End If
        Refresh()
    End Sub

    ''' <summary>
    ''' Same rule as Zeit1DisplayAUS_CheckedChanged, for the Z5 group and its three drop targets.
    ''' </summary>
    Private Sub Zeit5DisplayAUS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeit5DisplayAUS.CheckedChanged
        If Zeit5CheckBox.Checked And Not Zeit5DisplayAUS.Checked Then
            Z5SW0PicBox.Visible = True
            Z5SW1PicBox.Visible = True
            Z5SW2PicBox.Visible = True
            Z5SW0.Visible = True
            Z5SW1.Visible = True
            Z5SW2.Visible = True
            Z5SPMode0.Visible = True
            Z5SPMode1.Visible = True
            Z5SPMode2.Visible = True
        Else
            Z5SW0PicBox.Visible = False
            Z5SW1PicBox.Visible = False
            Z5SW2PicBox.Visible = False
            Z5SW0.Visible = False
            Z5SW1.Visible = False
            Z5SW2.Visible = False
            Z5SPMode0.Visible = False
            Z5SPMode1.Visible = False
            Z5SPMode2.Visible = False
        End If
        Refresh()
    End Sub

    ''' <summary>
    ''' The handler only switches the timer off, so each time the timer is enabled it produces one
    ''' tick and then stays stopped until enabled again.
    ''' </summary>
    Public Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
    End Sub

    Private Sub ReadSettingsButton_Click(sender As System.Object, e As System.EventArgs) Handles ReadSettingsButton.Click
        ' VB applies the comparisons first, then Not, then And, so this reads as (Devicename is
        ' not "GR33") And (Version below 6.2). ReadSettings runs only for a non-GR33 device below
        ' 6.2, for example another device at 6.0. A GR33 at any version, or any device at 6.2 or
        ' above, goes to ReadSettingsV62.
        If Not GlobalVariables.Devicename = "GR33" And GlobalVariables.Version < 6.2 Then
            ReadSettings()
        Else
            ReadSettingsV62()
        End If
    End Sub

    ''' <summary>
    ''' Uploading always goes through UploadSettings; unlike reading, no device or version check is
    ''' made here.
    ''' </summary>
    Private Sub UploadSettingsButton_Click(sender As System.Object, e As System.EventArgs) Handles UploadSettingsButton.Click
        UploadSettings()
    End Sub
End Class
