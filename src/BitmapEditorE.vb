' Edits a bitmap built from several text lines, each held as a Zeile in zeilen, whose index
' matches the item index in c_selected. Every edit handler writes the control's value into the
' selected Zeile, calls generateNewBMP, then drawZeilen with all lines, and refreshes, so every
' line is drawn again on each change. The caller must set hoehe and breite before the form loads,
' because Load sizes the generator, the preview and the sliders from them.
Imports System.IO

Public Class BitmapEditorE
    Private mygenerator As generateBMP
    Public hoehe As Integer
    Public breite As Integer
    Public difX As Integer
    Public difY As Integer
    Private eigenerDateiname As Boolean = False
    ''' <summary>
    ''' Parallel to c_selected.Items; item i edits zeilen(i).
    ''' </summary>
    Private zeilen As New List(Of Zeile)

    Private Sub BitmapEditorE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SPuni.BitmapsNeuLaden()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mygenerator = New generateBMP(hoehe, breite)
        mygenerator.generateNewBMP()

        c_selected.Items.Add("1. line")
        c_selected.DropDownStyle = ComboBoxStyle.DropDownList
        ' Selecting index 0 here fires SelectedIndexChanged while zeilen is still empty; the Try
        ' in that handler absorbs the failed lookup.
        c_selected.SelectedIndex = 0
        zeilen.Add(New Zeile)
        mygenerator.hoehe = 0
        mygenerator.rand = 0
        mygenerator.zoom = 8
        ' The preview is scaled by zoom, e.g. breite 20 at zoom 8 gives a width of 160.
        pb_anzeige.Height = hoehe * mygenerator.zoom
        pb_anzeige.Width = breite * mygenerator.zoom
        pb_anzeige.Image = mygenerator.bmpShow

        T_x.Maximum = breite - 1

        ' The vertical slider runs from -hoehe to 0 and its value is negated when stored, so the
        ' top position stores y = 0.
        t_y.Minimum = hoehe * -1
        t_y.Maximum = 0
        t_y.Value = 0

        T_x.Width = pb_anzeige.Width + (6 * 3)
        t_y.Height = pb_anzeige.Height + (6 * 3)

        n_abstand.Value = 1
        n_rand.Value = 0
        n_groesse.Value = 1
        p_farbe.BackColor = ColorDialog1.Color
        Me.Refresh()
    End Sub

    Private Sub b_farbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_farbe.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        mygenerator.generateNewBMP()
        zeilen(c_selected.SelectedIndex).color = ColorDialog1.Color
        p_farbe.BackColor = ColorDialog1.Color
        mygenerator.drawZeilen(zeilen)
        Me.Refresh()
    End Sub

    Private Sub T_x_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_x.Scroll, t_y.Scroll
        mygenerator.generateNewBMP()
        zeilen(c_selected.SelectedIndex).x = T_x.Value
        ' Negation maps slider value -5 to y = 5, keeping stored y within 0..hoehe.
        zeilen(c_selected.SelectedIndex).y = t_y.Value * -1
        mygenerator.drawZeilen(zeilen)
        Me.Refresh()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n_abstand.ValueChanged
        mygenerator.generateNewBMP()
        zeilen(c_selected.SelectedIndex).Zeichenabstand = Convert.ToInt32(n_abstand.Value)
        mygenerator.drawZeilen(zeilen)
        Me.Refresh()
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n_rand.ValueChanged
        mygenerator.generateNewBMP()
        mygenerator.rand = Convert.ToInt32(n_rand.Value)
        mygenerator.hoehe = Convert.ToInt32(n_rand.Value)
        mygenerator.drawZeilen(zeilen)
        Me.Refresh()
    End Sub

    Private Sub b_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_save.Click
        If File.Exists(mydir & t_filename.Text & ".bmp") Then
            Dim result = MessageBox.Show(SPunitxtersetzen1 & t_filename.Text & ".bmp" & SPunitxtersetzen2, _
                                         "Garlavo BT-Comm", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            If result = DialogResult.No Then
                Exit Sub
            End If
        End If
        mygenerator.save(mydir & t_filename.Text & ".bmp")
    End Sub

    Private Sub t_filename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_filename.Leave
        Try
            ' Strings are compared numerically, so "300" resets to "1"; text that is not a number
            ' throws and is reset to "1" by the Catch.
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
        c_selected.Items.Add(((c_selected.Items.Count + 1).ToString & ". line"))
        ' The Zeile must be added before SelectedIndex changes, since the index handler reads
        ' zeilen at the new index.
        zeilen.Add(New Zeile)

        ' Selecting the new item loads its default values into the controls through
        ' SelectedIndexChanged.
        c_selected.SelectedIndex = c_selected.Items.Count - 1
    End Sub

    Private Sub c_selected_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_selected.SelectedIndexChanged
        Try
            ' Setting each control raises its own change handler, which writes the same value back
            ' and redraws; if any value falls outside a control's range, the exception skips the
            ' remaining assignments.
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
        Try
            mygenerator.generateNewBMP()
            zeilen(c_selected.SelectedIndex).factor = Convert.ToInt32(n_groesse.Value)
            mygenerator.drawZeilen(zeilen)
            Me.Refresh()
        Catch ex As Exception
        End Try
    End Sub

End Class
