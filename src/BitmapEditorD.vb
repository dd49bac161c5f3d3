''' <summary>
''' Edits a bitmap of hoehe by breite pixels built from text lines, each held as a Zeile in zeilen,
''' with the c_selected combo box choosing which line the controls edit. Every edit handler follows
''' the same order: generateNewBMP starts a fresh bitmap, the selected Zeile or a generator setting
''' is updated, drawZeilen redraws all lines, and Refresh shows bmpShow in pb_anzeige. hoehe and
''' breite must be set before Load, because the generator and the control sizes come from them.
''' Closing the form always calls SPuni.BitmapsNeuLaden.
''' </summary>
Public Class BitmapEditorD
    Dim mygenerator As generateBMP

    Public hoehe As Integer
    Public breite As Integer
    Public difX As Integer
    Public difY As Integer

    Dim eigenerDateiname As Boolean = False

    ''' <summary>
    ''' Kept in step with c_selected, so combo item i edits zeilen(i); both start with one entry in
    ''' Load and grow together in b_neueZeile_Click.
    ''' </summary>
    Dim zeilen As New List(Of Zeile)

    Private Sub BitmapEditorD_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Runs on every close, whether or not anything was saved.
        SPuni.BitmapsNeuLaden()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mygenerator = New generateBMP(hoehe, breite)
        mygenerator.generateNewBMP()

        c_selected.Items.Add("1. Zeile")
        c_selected.DropDownStyle = ComboBoxStyle.DropDownList
        c_selected.SelectedIndex = 0


        zeilen.Add(New Zeile)

        mygenerator.hoehe = 0
        mygenerator.rand = 0
        ' Zoom scales only the on-screen preview, e.g. breite 20 gives a pb_anzeige width of 160.
        mygenerator.zoom = 8


        pb_anzeige.Height = hoehe * mygenerator.zoom
        pb_anzeige.Width = breite * mygenerator.zoom

        pb_anzeige.Image = mygenerator.bmpShow
        T_x.Maximum = breite - 1
        ' t_y runs from -hoehe to 0 and the stored y is its negation, so a slider value of -5
        ' stores y = 5.
        t_y.Minimum = hoehe * -1
        t_y.Maximum = 0
        t_y.Value = 0

        T_x.Width = pb_anzeige.Width + 18
        t_y.Height = pb_anzeige.Height + 18


        n_abstand.Value = 1
        n_rand.Value = 0
        n_groesse.Value = 1
        p_farbe.BackColor = ColorDialog1.Color

        Me.Refresh()
    End Sub

    Private Sub b_farbe_Click(sender As Object, e As EventArgs) Handles b_farbe.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        ' If the dialog is cancelled, the line keeps its current colour.
        mygenerator.generateNewBMP()
        zeilen(c_selected.SelectedIndex).color = ColorDialog1.Color

        p_farbe.BackColor = ColorDialog1.Color
        mygenerator.drawZeilen(zeilen)
        Me.Refresh()
    End Sub

    Private Sub T_x_Scroll(sender As Object, e As EventArgs) Handles T_x.Scroll, t_y.Scroll


        ' Redrawing from a fresh bitmap keeps the line's old position from staying visible.
        mygenerator.generateNewBMP()
        zeilen(c_selected.SelectedIndex).x = T_x.Value
        zeilen(c_selected.SelectedIndex).y = t_y.Value * -1

        mygenerator.drawZeilen(zeilen)

        Me.Refresh()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n_abstand.ValueChanged


        mygenerator.generateNewBMP()
        zeilen(c_selected.SelectedIndex).Zeichenabstand = n_abstand.Value
        mygenerator.drawZeilen(zeilen)

        Me.Refresh()
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n_rand.ValueChanged
        mygenerator.generateNewBMP()
        ' The n_rand value is written to both rand and hoehe of the generator; Load starts both at
        ' 0.
        mygenerator.rand = n_rand.Value
        mygenerator.hoehe = n_rand.Value

        mygenerator.drawZeilen(zeilen)


        Me.Refresh()
    End Sub

    Private Sub b_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_save.Click

        ' Only an existing file triggers the Yes/No prompt; No aborts, while Yes or a new name
        ' saves to mydir plus the name plus ".bmp".
        If IO.File.Exists(mydir + t_filename.Text + ".bmp") Then
            Dim Result As DialogResult
            Result = MessageBox.Show(SPunitxtersetzen1 + t_filename.Text + ".bmp" + SPunitxtersetzen2, "Garlavo BT-Comm", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If Result = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

        End If

        mygenerator.save(mydir + t_filename.Text + ".bmp")
    End Sub

    Private Sub t_filename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_filename.Leave

        Try
            ' The text is compared with numbers through implicit conversion, so "300" becomes "1"
            ' and non-numeric text throws and is caught, also giving "1". This runs on Leave, not
            ' on every keystroke.
            If t_filename.Text < 1 Or t_filename.Text > 255 Then
                t_filename.Text = "1"
            End If
        Catch ex As Exception
            t_filename.Text = "1"
        End Try


    End Sub


    Private Sub t_eingabe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_eingabe.TextChanged

        mygenerator.generateNewBMP()
        zeilen(c_selected.SelectedIndex).Text = t_eingabe.Text
        mygenerator.drawZeilen(zeilen)

        Me.Refresh()
    End Sub

    Private Sub b_neueZeile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_neueZeile.Click
        ' With two items this adds "3. Zeile"; selecting it then loads the new Zeile's defaults
        ' into the controls.
        c_selected.Items.Add((c_selected.Items.Count + 1).ToString + ". Zeile")
        zeilen.Add(New Zeile())
        c_selected.SelectedIndex = c_selected.Items.Count - 1

    End Sub

    Private Sub c_selected_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_selected.SelectedIndexChanged

        ' Setting these controls fires their own change handlers, which write the same values back
        ' and redraw. An exception, such as a stored value outside a control's range, is swallowed
        ' and leaves the later controls unchanged.
        Try
            n_abstand.Value = zeilen(c_selected.SelectedIndex).Zeichenabstand
            n_groesse.Value = zeilen(c_selected.SelectedIndex).factor
            p_farbe.BackColor = zeilen(c_selected.SelectedIndex).color
            t_eingabe.Text = zeilen(c_selected.SelectedIndex).Text
            T_x.Value = zeilen(c_selected.SelectedIndex).x
            t_y.Value = zeilen(c_selected.SelectedIndex).y * -1


        Catch ex As Exception

        End Try

    End Sub

    Private Sub n_groesse_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n_groesse.ValueChanged

        ' Any failure here is swallowed, so the line keeps its previous factor.
        Try
            mygenerator.generateNewBMP()
            zeilen(c_selected.SelectedIndex).factor = n_groesse.Value
            mygenerator.drawZeilen(zeilen)

            Me.Refresh()
        Catch ex As Exception
        End Try

    End Sub


End Class
