<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BitmapEditorE
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BitmapEditorE))
        Me.pb_anzeige = New System.Windows.Forms.PictureBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.T_x = New System.Windows.Forms.TrackBar()
        Me.t_y = New System.Windows.Forms.TrackBar()
        Me.b_save = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.t_filename = New System.Windows.Forms.TextBox()
        Me.b_neueZeile = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Optionen = New System.Windows.Forms.GroupBox()
        Me.n_groesse = New System.Windows.Forms.NumericUpDown()
        Me.p_farbe = New System.Windows.Forms.Panel()
        Me.b_farbe = New System.Windows.Forms.Button()
        Me.n_rand = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.n_abstand = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.t_eingabe = New System.Windows.Forms.TextBox()
        Me.c_selected = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.pb_anzeige, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T_x, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_y, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.Optionen.SuspendLayout()
        CType(Me.n_groesse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n_rand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n_abstand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pb_anzeige
        '
        Me.pb_anzeige.Location = New System.Drawing.Point(59, 208)
        Me.pb_anzeige.Name = "pb_anzeige"
        Me.pb_anzeige.Size = New System.Drawing.Size(438, 192)
        Me.pb_anzeige.TabIndex = 5
        Me.pb_anzeige.TabStop = False
        '
        'ColorDialog1
        '
        Me.ColorDialog1.Color = System.Drawing.Color.White
        Me.ColorDialog1.Tag = ""
        '
        'T_x
        '
        Me.T_x.Location = New System.Drawing.Point(46, 157)
        Me.T_x.Name = "T_x"
        Me.T_x.Size = New System.Drawing.Size(438, 45)
        Me.T_x.TabIndex = 11
        '
        't_y
        '
        Me.t_y.Location = New System.Drawing.Point(12, 195)
        Me.t_y.Name = "t_y"
        Me.t_y.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.t_y.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.t_y.Size = New System.Drawing.Size(45, 192)
        Me.t_y.TabIndex = 12
        '
        'b_save
        '
        Me.b_save.Location = New System.Drawing.Point(272, 121)
        Me.b_save.Name = "b_save"
        Me.b_save.Size = New System.Drawing.Size(172, 23)
        Me.b_save.TabIndex = 16
        Me.b_save.Text = "Save"
        Me.b_save.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(278, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Bitmap number"
        '
        't_filename
        '
        Me.t_filename.Location = New System.Drawing.Point(361, 95)
        Me.t_filename.Name = "t_filename"
        Me.t_filename.Size = New System.Drawing.Size(77, 20)
        Me.t_filename.TabIndex = 18
        Me.t_filename.Text = "1"
        '
        'b_neueZeile
        '
        Me.b_neueZeile.Location = New System.Drawing.Point(322, 11)
        Me.b_neueZeile.Name = "b_neueZeile"
        Me.b_neueZeile.Size = New System.Drawing.Size(122, 20)
        Me.b_neueZeile.TabIndex = 20
        Me.b_neueZeile.Text = "+ new Line"
        Me.b_neueZeile.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel3)
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.NumericUpDown5)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Controls.Add(Me.NumericUpDown6)
        Me.GroupBox4.Controls.Add(Me.RadioButton4)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(304, 132)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Optionen"
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(164, 19)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(39, 39)
        Me.Panel3.TabIndex = 13
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(209, 19)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(83, 39)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "Farbe ändern"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(96, 90)
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDown5.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 92)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Seitenrand"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Zeichenabstand"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Schriftgröße"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(80, 18)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(59, 17)
        Me.RadioButton3.TabIndex = 8
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "1-Zeilig"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Location = New System.Drawing.Point(96, 64)
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDown6.TabIndex = 13
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(80, 41)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(59, 17)
        Me.RadioButton4.TabIndex = 9
        Me.RadioButton4.Text = "2-Zeilig"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.TextBox3)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 144)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(304, 44)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Text"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "1. Zeile"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(54, 13)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(238, 20)
        Me.TextBox3.TabIndex = 3
        '
        'Optionen
        '
        Me.Optionen.Controls.Add(Me.n_groesse)
        Me.Optionen.Controls.Add(Me.p_farbe)
        Me.Optionen.Controls.Add(Me.b_farbe)
        Me.Optionen.Controls.Add(Me.n_rand)
        Me.Optionen.Controls.Add(Me.Label5)
        Me.Optionen.Controls.Add(Me.Label4)
        Me.Optionen.Controls.Add(Me.Label3)
        Me.Optionen.Controls.Add(Me.n_abstand)
        Me.Optionen.Location = New System.Drawing.Point(12, 45)
        Me.Optionen.Name = "Optionen"
        Me.Optionen.Size = New System.Drawing.Size(254, 99)
        Me.Optionen.TabIndex = 15
        Me.Optionen.TabStop = False
        Me.Optionen.Text = "Options"
        '
        'n_groesse
        '
        Me.n_groesse.Location = New System.Drawing.Point(96, 13)
        Me.n_groesse.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.n_groesse.Name = "n_groesse"
        Me.n_groesse.Size = New System.Drawing.Size(43, 20)
        Me.n_groesse.TabIndex = 17
        Me.n_groesse.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'p_farbe
        '
        Me.p_farbe.Location = New System.Drawing.Point(164, 49)
        Me.p_farbe.Name = "p_farbe"
        Me.p_farbe.Size = New System.Drawing.Size(83, 36)
        Me.p_farbe.TabIndex = 13
        '
        'b_farbe
        '
        Me.b_farbe.Location = New System.Drawing.Point(164, 15)
        Me.b_farbe.Name = "b_farbe"
        Me.b_farbe.Size = New System.Drawing.Size(83, 25)
        Me.b_farbe.TabIndex = 6
        Me.b_farbe.Text = "Change color"
        Me.b_farbe.UseVisualStyleBackColor = True
        '
        'n_rand
        '
        Me.n_rand.Location = New System.Drawing.Point(96, 65)
        Me.n_rand.Name = "n_rand"
        Me.n_rand.Size = New System.Drawing.Size(43, 20)
        Me.n_rand.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Margin"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Character pitch"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Font size"
        '
        'n_abstand
        '
        Me.n_abstand.Location = New System.Drawing.Point(96, 39)
        Me.n_abstand.Name = "n_abstand"
        Me.n_abstand.Size = New System.Drawing.Size(43, 20)
        Me.n_abstand.TabIndex = 13
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.t_eingabe)
        Me.GroupBox1.Location = New System.Drawing.Point(272, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(172, 43)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Text"
        '
        't_eingabe
        '
        Me.t_eingabe.Location = New System.Drawing.Point(9, 15)
        Me.t_eingabe.Name = "t_eingabe"
        Me.t_eingabe.Size = New System.Drawing.Size(157, 20)
        Me.t_eingabe.TabIndex = 3
        '
        'c_selected
        '
        Me.c_selected.FormattingEnabled = True
        Me.c_selected.Location = New System.Drawing.Point(74, 12)
        Me.c_selected.Name = "c_selected"
        Me.c_selected.Size = New System.Drawing.Size(242, 21)
        Me.c_selected.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Select line"
        '
        'BitmapEditorE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(452, 410)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.c_selected)
        Me.Controls.Add(Me.Optionen)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.b_neueZeile)
        Me.Controls.Add(Me.t_filename)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.b_save)
        Me.Controls.Add(Me.t_y)
        Me.Controls.Add(Me.T_x)
        Me.Controls.Add(Me.pb_anzeige)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "BitmapEditorE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bitmap Editor"
        CType(Me.pb_anzeige, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T_x, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_y, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Optionen.ResumeLayout(False)
        Me.Optionen.PerformLayout()
        CType(Me.n_groesse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n_rand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n_abstand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pb_anzeige As System.Windows.Forms.PictureBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents T_x As System.Windows.Forms.TrackBar
    Friend WithEvents t_y As System.Windows.Forms.TrackBar
    Friend WithEvents b_save As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t_filename As System.Windows.Forms.TextBox
    Friend WithEvents b_neueZeile As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Optionen As System.Windows.Forms.GroupBox
    Friend WithEvents p_farbe As System.Windows.Forms.Panel
    Friend WithEvents b_farbe As System.Windows.Forms.Button
    Friend WithEvents n_rand As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents n_abstand As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents t_eingabe As System.Windows.Forms.TextBox
    Friend WithEvents c_selected As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents n_groesse As System.Windows.Forms.NumericUpDown
End Class
