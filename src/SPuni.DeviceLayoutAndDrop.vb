' Lays out, paints and fills the SPuni form's slot grid. SPuni_an_Device_anpassen sizes the slot
' picture boxes for the current Devicename and places them in six columns and three rows. For
' older non-GR33 devices it also hides the fifth-time controls. get_mydir picks the bitmap folder
' for the same Devicename. PictureBox4's Paint handler draws the background grid and grays the
' columns of times whose display is switched off. Each slot picture box accepts only bitmap drags;
' on a drop it shows the bitmap and copies the number of ListView1's selected item into the slot's
' matching text control.
Imports EvteRio.GlobalVariables

Partial Public Class SPuni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Devicename and Version must be set before this runs, since every branch reads them. The
    ''' hiding step runs only when both conditions hold, so a GR33 keeps everything and any device
    ''' at Version 6.198 or above keeps the fifth-time controls. Nothing here sets Visible back to
    ''' True, so a later call with other values does not undo an earlier hide.
    ''' </summary>
    Private Sub SPuni_an_Device_anpassen()
        If (Devicename <> "GR33") And (Version < 6.198) Then     'Version 6.198 hat schon die Zusätze
            Z5SW0.Visible = False
            Z5SW1.Visible = False
            Z5SW2.Visible = False
            Z5SPMode0.Visible = False
            Z5SPMode1.Visible = False
            Z5SPMode2.Visible = False
            Z5SW0PicBox.Visible = False
            Z5SW1PicBox.Visible = False
            Z5SW2PicBox.Visible = False
            Zeit5CheckBox.Visible = False
            Zeit5DisplayAUS.Visible = False
            Zeit5.Visible = False
            ' All five time list boxes are hidden here, not only the fifth time's.
            Zeit1ListBox.Visible = False
            Zeit2ListBox.Visible = False
            Zeit3ListBox.Visible = False
            Zeit4ListBox.Visible = False
            Zeit5ListBox.Visible = False
            Blinken_SL2_CheckBox.Visible = False
            Sommerzeit_CheckBox.Visible = False
        End If

        ' These defaults stay in force for GR33 and for any Devicename the Select Case below does
        ' not list, because neither case touches them.
        Dim Picboxhoehe As Integer = 36     'Bild Höhen Defaultwert
        Dim Spalte1PicBoxXpos As Integer
        Dim Spalte2PicBoxXpos As Integer
        Dim Spalte3PicBoxXpos As Integer
        Dim Spalte4PicBoxXpos As Integer
        Dim Spalte5PicBoxXpos As Integer
        Dim Spalte6PicBoxXpos As Integer
        Dim Picboxbreite As Integer = 44    'Bild Breiten Defaultwert
        ' Column centres are 110 pixels apart. The SW slots use the first column, and Z1 to Z5 use
        ' columns two to six.
        Spalte1PicBoxXpos = 170
        Spalte2PicBoxXpos = 280
        Spalte3PicBoxXpos = 390
        Spalte4PicBoxXpos = 500
        Spalte5PicBoxXpos = 610
        Spalte6PicBoxXpos = 720
        ' Row baselines are 100 pixels apart, and each slot's bottom edge sits on one of them.
        Dim zeileY1 As Integer = 254
        Dim zeileY2 As Integer = 354
        Dim zeileY3 As Integer = 454
        ' Tile size for ListView1 entries. Every listed device keeps the height at 40 and changes
        ' only the width.
        Dim Icon_Size_Hohe As Integer
        Dim Icon_Size_Breite As Integer = 52
        Icon_Size_Hohe = 40

        Select Case Devicename
            ' GR33 deliberately falls through with the defaults: slots 44 wide and 36 high, tiles
            ' 52 by 40.
            Case "GR33"
            Case "Speedpacer 1168"
                Picboxhoehe = 10
                Picboxbreite = 50
                Icon_Size_Hohe = 40
                Icon_Size_Breite = 76
            Case "Speedpacer 2368"
                Picboxhoehe = 18                                ' Die Seite1, 2 u. 3
                Picboxbreite = 50
                Icon_Size_Hohe = 40
                Icon_Size_Breite = 76
            Case "Speedpacer 2390"
                Picboxhoehe = 18                                ' Die Seite1, 2 u. 3
                Picboxbreite = 66
                Icon_Size_Hohe = 40
                Icon_Size_Breite = 100
            Case "Speedpacer 4568"
                Picboxhoehe = 34
                Picboxbreite = 50
                Icon_Size_Hohe = 40
                Icon_Size_Breite = 76
            Case "GR Matrix 4545"
                Picboxhoehe = 34
                Picboxbreite = 34
                Icon_Size_Hohe = 40
                Icon_Size_Breite = 60
        End Select


        ' PicBox Größen 
        SW0PicBox.Width = Picboxbreite
        ' Every slot gets the same width and height, so one device setting resizes the whole grid.
        SW1PicBox.Width = Picboxbreite
        SW2PicBox.Width = Picboxbreite

        Z1SW0PicBox.Width = Picboxbreite
        Z1SW1PicBox.Width = Picboxbreite
        Z1SW2PicBox.Width = Picboxbreite

        Z2SW0PicBox.Width = Picboxbreite
        Z2SW1PicBox.Width = Picboxbreite
        Z2SW2PicBox.Width = Picboxbreite

        Z3SW0PicBox.Width = Picboxbreite
        Z3SW1PicBox.Width = Picboxbreite
        Z3SW2PicBox.Width = Picboxbreite

        Z4SW0PicBox.Width = Picboxbreite
        Z4SW1PicBox.Width = Picboxbreite
        Z4SW2PicBox.Width = Picboxbreite

        Z5SW0PicBox.Width = Picboxbreite
        Z5SW1PicBox.Width = Picboxbreite
        Z5SW2PicBox.Width = Picboxbreite


        SW0PicBox.Height = Picboxhoehe
        SW1PicBox.Height = Picboxhoehe
        SW2PicBox.Height = Picboxhoehe

        Z1SW0PicBox.Height = Picboxhoehe
        Z1SW1PicBox.Height = Picboxhoehe
        Z1SW2PicBox.Height = Picboxhoehe

        Z2SW0PicBox.Height = Picboxhoehe
        Z2SW1PicBox.Height = Picboxhoehe
        Z2SW2PicBox.Height = Picboxhoehe

        Z3SW0PicBox.Height = Picboxhoehe
        Z3SW1PicBox.Height = Picboxhoehe
        Z3SW2PicBox.Height = Picboxhoehe

        Z4SW0PicBox.Height = Picboxhoehe
        Z4SW1PicBox.Height = Picboxhoehe
        Z4SW2PicBox.Height = Picboxhoehe

        Z5SW0PicBox.Height = Picboxhoehe
        Z5SW1PicBox.Height = Picboxhoehe
        Z5SW2PicBox.Height = Picboxhoehe

        ' PicBox Positionen
        SW0PicBox.Left = Spalte1PicBoxXpos - (Picboxbreite / 2)
        ' Left centres each box on its column centre: centre minus half the width. The / yields a
        ' Double that is narrowed to Integer on assignment. For a Speedpacer 2390 (width 66), SW
        ' slots get 170 - 33 = 137 and Z5 slots get 720 - 33 = 687. Every width chosen above is
        ' even, so no half-pixel rounding arises.
        SW1PicBox.Left = Spalte1PicBoxXpos - (Picboxbreite / 2)
        SW2PicBox.Left = Spalte1PicBoxXpos - (Picboxbreite / 2)

        Z1SW0PicBox.Left = Spalte2PicBoxXpos - (Picboxbreite / 2)
        Z1SW1PicBox.Left = Spalte2PicBoxXpos - (Picboxbreite / 2)
        Z1SW2PicBox.Left = Spalte2PicBoxXpos - (Picboxbreite / 2)

        Z2SW0PicBox.Left = Spalte3PicBoxXpos - (Picboxbreite / 2)
        Z2SW1PicBox.Left = Spalte3PicBoxXpos - (Picboxbreite / 2)
        Z2SW2PicBox.Left = Spalte3PicBoxXpos - (Picboxbreite / 2)

        Z3SW0PicBox.Left = Spalte4PicBoxXpos - (Picboxbreite / 2)
        Z3SW1PicBox.Left = Spalte4PicBoxXpos - (Picboxbreite / 2)
        Z3SW2PicBox.Left = Spalte4PicBoxXpos - (Picboxbreite / 2)

        Z4SW0PicBox.Left = Spalte5PicBoxXpos - (Picboxbreite / 2)
        Z4SW1PicBox.Left = Spalte5PicBoxXpos - (Picboxbreite / 2)
        Z4SW2PicBox.Left = Spalte5PicBoxXpos - (Picboxbreite / 2)

        Z5SW0PicBox.Left = Spalte6PicBoxXpos - (Picboxbreite / 2)
        Z5SW1PicBox.Left = Spalte6PicBoxXpos - (Picboxbreite / 2)
        Z5SW2PicBox.Left = Spalte6PicBoxXpos - (Picboxbreite / 2)

        ' Top is the baseline minus the height, so boxes grow upward from a fixed bottom edge.
        ' SW0-type slots sit on the lowest row (454) and SW2-type slots on the highest (254). For
        ' a Speedpacer 1168 (height 10), SW0 spans y 444 to 454.
        SW0PicBox.Top = zeileY3 - Picboxhoehe
        SW1PicBox.Top = zeileY2 - Picboxhoehe
        SW2PicBox.Top = zeileY1 - Picboxhoehe

        Z1SW0PicBox.Top = zeileY3 - Picboxhoehe
        Z1SW1PicBox.Top = zeileY2 - Picboxhoehe
        Z1SW2PicBox.Top = zeileY1 - Picboxhoehe

        Z2SW0PicBox.Top = zeileY3 - Picboxhoehe
        Z2SW1PicBox.Top = zeileY2 - Picboxhoehe
        Z2SW2PicBox.Top = zeileY1 - Picboxhoehe

        Z3SW0PicBox.Top = zeileY3 - Picboxhoehe
        Z3SW1PicBox.Top = zeileY2 - Picboxhoehe
        Z3SW2PicBox.Top = zeileY1 - Picboxhoehe

        Z4SW0PicBox.Top = zeileY3 - Picboxhoehe
        Z4SW1PicBox.Top = zeileY2 - Picboxhoehe
        Z4SW2PicBox.Top = zeileY1 - Picboxhoehe

        Z5SW0PicBox.Top = zeileY3 - Picboxhoehe
        Z5SW1PicBox.Top = zeileY2 - Picboxhoehe
        Z5SW2PicBox.Top = zeileY1 - Picboxhoehe

        ListView1.TileSize = New Size(Icon_Size_Breite, Icon_Size_Hohe)  ' Größer machen wegen den Bildern
        ' ImageList1 takes its size from Spalten and Zeilen, which this method does not set, so
        ' they must already hold the wanted values. The slot sizes chosen above do not feed into
        ' it.
        ImageList1.ImageSize = New Size(Spalten, Zeilen)


    End Sub

    ''' <summary>
    ''' Keeps ListView1 filling the space to the right of the marker area, which is 782 wide plus a
    ''' 28-pixel margin (810 in all). The two branches meet at the threshold: width 1000 gives 190
    ''' from the Else branch, and 1001 gives 1001 - 810 = 191. The list therefore never jumps in
    ''' width when the form crosses 1000.
    ''' </summary>
    Private Sub SPuni_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        If Width > 1000 Then
            ListView1.Width = (Width - 782 - 28) ' Listview wird immer neben dem SP Bild mitgezogen
            ' 782 = Breite der Markersymbole, von (Z5Comand_Label.Left + Z5Comand_Label.Width) mit Debug Wert abgelesen weil sich Z5Comand_Label.Width geändert hat
        Else
            ListView1.Width = 190
        End If
    End Sub

    ''' <summary>
    ''' Sets mydir to a folder named after Devicename under the application's base directory. The
    ''' trailing separator lets a file name be appended directly. For an unlisted Devicename, mydir
    ''' keeps whatever value it had.
    ''' </summary>
    Private Sub get_mydir()
        ' Universeller Suchpfad
        Select Case Devicename
            Case "Speedpacer 1168"
                mydir = IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Bitmaps Speedpacer 1168") & IO.Path.DirectorySeparatorChar
            Case "Speedpacer 2368"
                mydir = IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Bitmaps Speedpacer 2368") & IO.Path.DirectorySeparatorChar
            Case "Speedpacer 2390"
                mydir = IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Bitmaps Speedpacer 2390") & IO.Path.DirectorySeparatorChar
            Case "Speedpacer 4568"
                mydir = IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Bitmaps Speedpacer 4568") & IO.Path.DirectorySeparatorChar
            Case "GR Matrix 4545"
                mydir = IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Bitmaps GR Matrix 4545") & IO.Path.DirectorySeparatorChar
            Case "GR33"
                mydir = IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Bitmaps GR33") & IO.Path.DirectorySeparatorChar
        End Select

    End Sub


    ''' <summary>
    ''' Draws in fixed pixel coordinates, independent of the control's size. The coral area is 660
    ''' by 400 at x 121 to 781, y 166 to 566, with 50-pixel gray bands at top and bottom. The part
    ''' between the bands is split into a leading column 109 wide and five 110-wide columns, one per
    ''' time. The picture reflects the check box states only as of the last repaint of PictureBox4.
    ''' </summary>
    Private Sub PictureBox4_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles PictureBox4.Paint

        Dim g As Graphics = e.Graphics
        Dim rect, rect2, rect3, rect4, rect22, rect23, rect24, rect25, rect26 As Rectangle
        Dim pen2 As Pen
        Dim pen As New Pen(Color.Red, 2)
        Dim pen1 As New Pen(Color.Black, 1)
        pen2 = New Pen(Color.Blue, 1)
        ' Black lines outside the coral area frame a strip on its left, from x 12 to 121, and the
        ' region below it down to y 714.
        g.DrawLine(pen1, 12, 110, 781, 110)
        g.DrawLine(pen1, 12, 166, 121, 166)
        g.DrawLine(pen1, 12, 566, 121, 566)
        g.DrawLine(pen1, 121, 566, 121, 714)
        g.DrawLine(pen1, 781, 566, 781, 714)

        ' All fills come before the red row lines and time markers are drawn, so those lines stay
        ' visible over the gray.
        rect = New Rectangle(121, 166, 660, 400)
        rect2 = New Rectangle(121, 166, 660, 50)
        rect3 = New Rectangle(121, 516, 660, 50)

        ' rect22 to rect26 are the columns of times 1 to 5. rect4 is the leading column left of
        ' time 1, starting at 122 so its fill leaves the black border at x 121 intact.
        rect22 = New Rectangle(231, 216, 110, 300)
        rect23 = New Rectangle(341, 216, 110, 300)
        rect24 = New Rectangle(451, 216, 110, 300)
        rect25 = New Rectangle(561, 216, 110, 300)
        rect26 = New Rectangle(671, 216, 110, 300)
        rect4 = New Rectangle(122, 216, 109, 300)

        g.FillRectangle(Brushes.Coral, rect)
        g.FillRectangle(Brushes.LightGray, rect2)
        g.FillRectangle(Brushes.LightGray, rect3)
        g.DrawRectangle(Pens.Black, rect)


        ' For an enabled time whose display-off box is checked, its own column turns gray. The
        ' gray then runs right over each following column whose time is disabled, stopping at the
        ' next enabled time. After time 5 the run wraps through rect4 to time 1, so rect26 and
        ' rect4 are always filled together. Example: times 1 and 4 enabled, times 2, 3 and 5
        ' disabled, time 1 display off gives gray columns for times 1, 2 and 3, while time 4's
        ' column stays coral.
        If Zeit1CheckBox.Checked = True Then
            If Zeit1DisplayAUS.Checked = True Then
                g.FillRectangle(Brushes.LightGray, rect22)
                If Zeit2CheckBox.Checked = False Then
                    g.FillRectangle(Brushes.LightGray, rect23)
                    If Zeit3CheckBox.Checked = False Then
                        g.FillRectangle(Brushes.LightGray, rect24)
                        If Zeit4CheckBox.Checked = False Then
                            g.FillRectangle(Brushes.LightGray, rect25)
                            If Zeit5CheckBox.Checked = False Then
                                g.FillRectangle(Brushes.LightGray, rect4)
                                g.FillRectangle(Brushes.LightGray, rect26)
                            End If
                        End If
                    End If
                End If
            End If
            ' The red marker at the left edge of time 1's column runs from the top band down to y
            ' 660, past the bottom of the coral area.
            g.DrawLine(pen, 231, 166, 231, 660)
        End If

        ' Same run starting at time 2, wrapping through rect26 and rect4 and stopping before time
        ' 1 if that time is enabled.
        If Zeit2CheckBox.Checked = True Then
            If Zeit2DisplayAUS.Checked = True Then
                g.FillRectangle(Brushes.LightGray, rect23)
                If Zeit3CheckBox.Checked = False Then
                    g.FillRectangle(Brushes.LightGray, rect24)
                    If Zeit4CheckBox.Checked = False Then
                        g.FillRectangle(Brushes.LightGray, rect25)
                        If Zeit5CheckBox.Checked = False Then
                            g.FillRectangle(Brushes.LightGray, rect26)
                            g.FillRectangle(Brushes.LightGray, rect4)
                            If Zeit1CheckBox.Checked = False Then
                                g.FillRectangle(Brushes.LightGray, rect22)
                            End If
                        End If
                    End If
                End If
            End If
            g.DrawLine(pen, 341, 166, 341, 660)
        End If


        ' Same run starting at time 3, wrapping around to time 2.
        If Zeit3CheckBox.Checked = True Then
            If Zeit3DisplayAUS.Checked = True Then
                g.FillRectangle(Brushes.LightGray, rect24)
                If Zeit4CheckBox.Checked = False Then
                    g.FillRectangle(Brushes.LightGray, rect25)
                    If Zeit5CheckBox.Checked = False Then
                        g.FillRectangle(Brushes.LightGray, rect26)
                        g.FillRectangle(Brushes.LightGray, rect4)
                        If Zeit1CheckBox.Checked = False Then
                            g.FillRectangle(Brushes.LightGray, rect22)
                            If Zeit2CheckBox.Checked = False Then
                                g.FillRectangle(Brushes.LightGray, rect23)
                            End If
                        End If
                    End If
                End If
            End If
            g.DrawLine(pen, 451, 166, 451, 660)
        End If

        ' Same run starting at time 4, wrapping around to time 3.
        If Zeit4CheckBox.Checked = True Then
            If Zeit4DisplayAUS.Checked = True Then
                g.FillRectangle(Brushes.LightGray, rect25)
                If Zeit5CheckBox.Checked = False Then
                    g.FillRectangle(Brushes.LightGray, rect26)
                    g.FillRectangle(Brushes.LightGray, rect4)
                    If Zeit1CheckBox.Checked = False Then
                        g.FillRectangle(Brushes.LightGray, rect22)
                        If Zeit2CheckBox.Checked = False Then
                            g.FillRectangle(Brushes.LightGray, rect23)
                            If Zeit3CheckBox.Checked = False Then
                                g.FillRectangle(Brushes.LightGray, rect24)
                            End If
                        End If
                    End If
                End If
            End If
            g.DrawLine(pen, 561, 166, 561, 660)
        End If

        ' Time 5's run grays its own column and the leading column together, then continues at
        ' time 1 through time 4.
        If Zeit5CheckBox.Checked = True Then
            If Zeit5DisplayAUS.Checked = True Then
                g.FillRectangle(Brushes.LightGray, rect26)
                g.FillRectangle(Brushes.LightGray, rect4)
                If Zeit1CheckBox.Checked = False Then
                    g.FillRectangle(Brushes.LightGray, rect22)
                    If Zeit2CheckBox.Checked = False Then
                        g.FillRectangle(Brushes.LightGray, rect23)
                        If Zeit3CheckBox.Checked = False Then
                            g.FillRectangle(Brushes.LightGray, rect24)
                            If Zeit4CheckBox.Checked = False Then
                                g.FillRectangle(Brushes.LightGray, rect25)
                            End If
                        End If
                    End If
                End If
            End If
            g.DrawLine(pen, 671, 166, 671, 660)
        End If

        ' Time 1's marker is drawn again after all runs. Later runs can fill rect4, which ends at
        ' x 230 and can reach into the 2-pixel line at 231. Redrawing keeps the marker on top.
        If Zeit1CheckBox.Checked = True Then
            g.DrawLine(pen, 231, 166, 231, 660)
        End If

        ' The row separators are drawn last, over every fill and every marker.
        g.DrawLine(pen, 12, 216, 781, 216)
        g.DrawLine(pen, 12, 316, 781, 316)
        g.DrawLine(pen, 12, 416, 781, 416)
        g.DrawLine(pen, 12, 516, 781, 516)
        ' Only the pens created in this handler are disposed. Brushes and Pens members are shared
        ' system objects and must not be disposed.
        pen.Dispose()
        pen1.Dispose()
        pen2.Dispose()

    End Sub

    ''' <summary>
    ''' Every slot uses this same DragEnter pattern. Only data offering the Bitmap format gets the
    ''' Copy effect. With None, the drop is refused and DragDrop does not fire for that drag.
    ''' </summary>
    Private Sub SW0PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles SW0PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' The slot shows the dropped bitmap. The number stored in SW0 comes from ListView1's selected
    ''' item, not from the drag data. With no item selected, the drop is ignored. With non-numeric
    ''' text, CInt throws. Numbers above 100 are stored as "0", while 100 itself is kept. The same
    ''' rules apply to every other slot's DragDrop handler.
    ''' </summary>
    Private Sub SW0PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles SW0PicBox.DragDrop
        ' And evaluates both operands, but the selection is only indexed inside the block, so an
        ' empty selection stays harmless. The image is assigned before CInt runs, so if CInt
        ' throws, the slot shows the new bitmap while SW0 keeps its old text.
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            SW0PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                SW0.Text = "0"
            Else
                SW0.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub

    Private Sub SW1PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles SW1PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Middle-row slot of the first column, with the same drop rules as SW0.
    ''' </summary>
    Private Sub SW1PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles SW1PicBox.DragDrop
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            SW1PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                SW1.Text = "0"
            Else
                SW1.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub

    Private Sub SW2PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles SW2PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Top-row slot of the first column, with the same drop rules as SW0.
    ''' </summary>
    Private Sub SW2PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles SW2PicBox.DragDrop
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            SW2PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                SW2.Text = "0"
            Else
                SW2.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Z1SW0PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z1SW0PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Z1 slots form the second column, where SW0, SW1 and SW2 again map to the bottom, middle and
    ''' top rows.
    ''' </summary>
    Private Sub Z1SW0PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z1SW0PicBox.DragDrop
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            Z1SW0PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z1SW0.Text = "0"
            Else
                Z1SW0.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub

    Private Sub Z1SW1PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z1SW1PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Middle row of the second column, with the same rules.
    ''' </summary>
    Private Sub Z1SW1PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z1SW1PicBox.DragDrop
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            Z1SW1PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z1SW1.Text = "0"
            Else
                Z1SW1.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub

    Private Sub Z1SW2PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z1SW2PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Top row of the second column, with the same rules.
    ''' </summary>
    Private Sub Z1SW2PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z1SW2PicBox.DragDrop
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            Z1SW2PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z1SW2.Text = "0"
            Else
                Z1SW2.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Z2SW0PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z2SW0PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Z2 slots form the third column and follow the same rules.
    ''' </summary>
    Private Sub Z2SW0PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z2SW0PicBox.DragDrop
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            Z2SW0PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z2SW0.Text = "0"
            Else
                Z2SW0.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub

    Private Sub Z2SW1PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z2SW1PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub Z2SW1PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z2SW1PicBox.DragDrop
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            Z2SW1PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z2SW1.Text = "0"
            Else
                Z2SW1.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub

    Private Sub Z2SW2PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z2SW2PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Top row of the third column.
    ''' </summary>
    Private Sub Z2SW2PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z2SW2PicBox.DragDrop
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            Z2SW2PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z2SW2.Text = "0"
            Else
                Z2SW2.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Z3SW0PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z3SW0PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Z3 slots form the fourth column and follow the same rules.
    ''' </summary>
    Private Sub Z3SW0PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z3SW0PicBox.DragDrop
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            Z3SW0PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z3SW0.Text = "0"
            Else
                Z3SW0.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub

    Private Sub Z3SW1PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z3SW1PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub Z3SW1PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z3SW1PicBox.DragDrop
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            Z3SW1PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z3SW1.Text = "0"
            Else
                Z3SW1.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub

    Private Sub Z3SW2PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z3SW2PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Top row of the fourth column.
    ''' </summary>
    Private Sub Z3SW2PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z3SW2PicBox.DragDrop
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            Z3SW2PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z3SW2.Text = "0"
            Else
                Z3SW2.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Z4SW0PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z4SW0PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Z4 slots form the fifth column and follow the same rules.
    ''' </summary>
    Private Sub Z4SW0PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z4SW0PicBox.DragDrop
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            Z4SW0PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z4SW0.Text = "0"
            Else
                Z4SW0.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub

    Private Sub Z4SW1PicBox_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z4SW1PicBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Middle row of the fifth column.
    ''' </summary>
    Private Sub Z4SW1PicBox_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Z4SW1PicBox.DragDrop
        If e.Data.GetDataPresent(DataFormats.Bitmap) And ListView1.SelectedItems.Count > 0 Then
            Z4SW1PicBox.Image = CType(e.Data.GetData(DataFormats.Bitmap), Bitmap)
            If CInt(ListView1.SelectedItems(0).Text) > 100 Then
                Z4SW1.Text = "0"
            Else
                Z4SW1.Text = ListView1.SelectedItems(0).Text
            End If
        End If
    End Sub


End Class
