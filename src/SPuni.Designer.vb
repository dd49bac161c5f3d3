Partial Class SPuni
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SPuni))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Zeit1CheckBox = New System.Windows.Forms.CheckBox()
        Me.Zeit1 = New System.Windows.Forms.MaskedTextBox()
        Me.Zeit1DisplayAUS = New System.Windows.Forms.CheckBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.UploadPicsButton = New System.Windows.Forms.Button()
        Me.UploadSpeedPicsButton = New System.Windows.Forms.Button()
        Me.Zeit2DisplayAUS = New System.Windows.Forms.CheckBox()
        Me.Zeit2 = New System.Windows.Forms.MaskedTextBox()
        Me.Zeit2CheckBox = New System.Windows.Forms.CheckBox()
        Me.Zeit3DisplayAUS = New System.Windows.Forms.CheckBox()
        Me.Zeit3 = New System.Windows.Forms.MaskedTextBox()
        Me.Zeit3CheckBox = New System.Windows.Forms.CheckBox()
        Me.Zeit4DisplayAUS = New System.Windows.Forms.CheckBox()
        Me.Zeit4 = New System.Windows.Forms.MaskedTextBox()
        Me.Zeit4CheckBox = New System.Windows.Forms.CheckBox()
        Me.Speedlbl = New System.Windows.Forms.Label()
        Me.Timelbl = New System.Windows.Forms.Label()
        Me.SO = New System.Windows.Forms.MaskedTextBox()
        Me.SOlbl = New System.Windows.Forms.Label()
        Me.Einheit1lbl = New System.Windows.Forms.Label()
        Me.Einheit2lbl = New System.Windows.Forms.Label()
        Me.Schwelle2lbl = New System.Windows.Forms.Label()
        Me.SL2 = New System.Windows.Forms.MaskedTextBox()
        Me.Einheit3lbl = New System.Windows.Forms.Label()
        Me.Schwelle1lbl = New System.Windows.Forms.Label()
        Me.SL1 = New System.Windows.Forms.MaskedTextBox()
        Me.Einheit4lbl = New System.Windows.Forms.Label()
        Me.SUlbl = New System.Windows.Forms.Label()
        Me.SU = New System.Windows.Forms.MaskedTextBox()
        Me.AktEinstlbl = New System.Windows.Forms.Label()
        Me.ComNrBox = New System.Windows.Forms.ComboBox()
        Me.Speicher_löschen = New System.Windows.Forms.CheckBox()
        Me.Bidirekt_CheckBox = New System.Windows.Forms.CheckBox()
        Me.blinkend = New System.Windows.Forms.CheckBox()
        Me.dut1 = New System.Windows.Forms.Label()
        Me.ReadSettingsButton = New System.Windows.Forms.Button()
        Me.UploadSettingsButton = New System.Windows.Forms.Button()
        Me.DownloadButton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Einheit5lbl = New System.Windows.Forms.Label()
        Me.Einheit6lbl = New System.Windows.Forms.Label()
        Me.SerialPort1 = New Port(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.UploadSelPicButton = New System.Windows.Forms.Button()
        Me.BitmapEditor = New System.Windows.Forms.Button()
        Me.SPModeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Z4SPMode0 = New System.Windows.Forms.CheckBox()
        Me.Z4SPMode1 = New System.Windows.Forms.CheckBox()
        Me.Z4SPMode2 = New System.Windows.Forms.CheckBox()
        Me.Z3SPMode0 = New System.Windows.Forms.CheckBox()
        Me.Z3SPMode1 = New System.Windows.Forms.CheckBox()
        Me.Z3SPMode2 = New System.Windows.Forms.CheckBox()
        Me.Z2SPMode0 = New System.Windows.Forms.CheckBox()
        Me.Z2SPMode1 = New System.Windows.Forms.CheckBox()
        Me.Z2SPMode2 = New System.Windows.Forms.CheckBox()
        Me.Z1SPMode0 = New System.Windows.Forms.CheckBox()
        Me.Z1SPMode1 = New System.Windows.Forms.CheckBox()
        Me.Z1SPMode2 = New System.Windows.Forms.CheckBox()
        Me.SPMode0 = New System.Windows.Forms.CheckBox()
        Me.SPMode1 = New System.Windows.Forms.CheckBox()
        Me.SPMode2 = New System.Windows.Forms.CheckBox()
        Me.Z4SW0 = New System.Windows.Forms.Label()
        Me.Z3SW0 = New System.Windows.Forms.Label()
        Me.Z2SW0 = New System.Windows.Forms.Label()
        Me.Z1SW0 = New System.Windows.Forms.Label()
        Me.SW0 = New System.Windows.Forms.Label()
        Me.Z4SW1 = New System.Windows.Forms.Label()
        Me.Z3SW1 = New System.Windows.Forms.Label()
        Me.Z2SW1 = New System.Windows.Forms.Label()
        Me.Z1SW1 = New System.Windows.Forms.Label()
        Me.SW1 = New System.Windows.Forms.Label()
        Me.Z4SW2 = New System.Windows.Forms.Label()
        Me.Z3SW2 = New System.Windows.Forms.Label()
        Me.Z2SW2 = New System.Windows.Forms.Label()
        Me.Z1SW2 = New System.Windows.Forms.Label()
        Me.SW2 = New System.Windows.Forms.Label()
        Me.Z4SW2PicBox = New System.Windows.Forms.PictureBox()
        Me.Z4SW1PicBox = New System.Windows.Forms.PictureBox()
        Me.Z4SW0PicBox = New System.Windows.Forms.PictureBox()
        Me.Z3SW2PicBox = New System.Windows.Forms.PictureBox()
        Me.Z3SW1PicBox = New System.Windows.Forms.PictureBox()
        Me.Z3SW0PicBox = New System.Windows.Forms.PictureBox()
        Me.Z2SW2PicBox = New System.Windows.Forms.PictureBox()
        Me.Z2SW1PicBox = New System.Windows.Forms.PictureBox()
        Me.Z2SW0PicBox = New System.Windows.Forms.PictureBox()
        Me.Z1SW2PicBox = New System.Windows.Forms.PictureBox()
        Me.Z1SW1PicBox = New System.Windows.Forms.PictureBox()
        Me.Z1SW0PicBox = New System.Windows.Forms.PictureBox()
        Me.SW2PicBox = New System.Windows.Forms.PictureBox()
        Me.SW1PicBox = New System.Windows.Forms.PictureBox()
        Me.SW0PicBox = New System.Windows.Forms.PictureBox()
        Me.SPModeInfolbl = New System.Windows.Forms.Label()
        Me.DragDropInfolbl = New System.Windows.Forms.Label()
        Me.BlinkendTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Zeit5CheckBox = New System.Windows.Forms.CheckBox()
        Me.Zeit5 = New System.Windows.Forms.MaskedTextBox()
        Me.Zeit5DisplayAUS = New System.Windows.Forms.CheckBox()
        Me.Z5SW0PicBox = New System.Windows.Forms.PictureBox()
        Me.Z5SW1PicBox = New System.Windows.Forms.PictureBox()
        Me.Z5SW2PicBox = New System.Windows.Forms.PictureBox()
        Me.Z5SW2 = New System.Windows.Forms.Label()
        Me.Z5SW1 = New System.Windows.Forms.Label()
        Me.Z5SW0 = New System.Windows.Forms.Label()
        Me.Z5SPMode2 = New System.Windows.Forms.CheckBox()
        Me.Z5SPMode1 = New System.Windows.Forms.CheckBox()
        Me.Z5SPMode0 = New System.Windows.Forms.CheckBox()
        Me.Zeit1ListBox = New System.Windows.Forms.CheckedListBox()
        Me.Zeit2ListBox = New System.Windows.Forms.CheckedListBox()
        Me.Zeit3ListBox = New System.Windows.Forms.CheckedListBox()
        Me.Zeit4ListBox = New System.Windows.Forms.CheckedListBox()
        Me.Zeit5ListBox = New System.Windows.Forms.CheckedListBox()
        Me.Sommerzeit_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Blinken_SL2_CheckBox = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z4SW2PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z4SW1PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z4SW0PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z3SW2PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z3SW1PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z3SW0PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z2SW2PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z2SW1PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z2SW0PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z1SW2PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z1SW1PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z1SW0PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW2PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW1PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SW0PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z5SW0PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z5SW1PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Z5SW2PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Alignment = System.Windows.Forms.ListViewAlignment.[Default]
        Me.ListView1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ListView1.LargeImageList = Me.ImageList1
        Me.ListView1.Location = New System.Drawing.Point(782, 58)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(337, 674)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.TabIndex = 0
        Me.ListView1.TileSize = New System.Drawing.Size(52, 40)
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Tile
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(20, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Zeit1CheckBox
        '
        Me.Zeit1CheckBox.AutoSize = True
        Me.Zeit1CheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.Zeit1CheckBox.Location = New System.Drawing.Point(245, 580)
        Me.Zeit1CheckBox.Name = "Zeit1CheckBox"
        Me.Zeit1CheckBox.Size = New System.Drawing.Size(77, 17)
        Me.Zeit1CheckBox.TabIndex = 3
        Me.Zeit1CheckBox.Text = "Zeitpunkt1"
        Me.Zeit1CheckBox.UseVisualStyleBackColor = True
        '
        'Zeit1
        '
        Me.Zeit1.Enabled = False
        Me.Zeit1.Location = New System.Drawing.Point(245, 627)
        Me.Zeit1.Mask = "90:00"
        Me.Zeit1.Name = "Zeit1"
        Me.Zeit1.Size = New System.Drawing.Size(38, 20)
        Me.Zeit1.TabIndex = 4
        Me.Zeit1.Text = "0000"
        Me.Zeit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Zeit1.ValidatingType = GetType(Date)
        '
        'Zeit1DisplayAUS
        '
        Me.Zeit1DisplayAUS.AutoSize = True
        Me.Zeit1DisplayAUS.Enabled = False
        Me.Zeit1DisplayAUS.Location = New System.Drawing.Point(245, 605)
        Me.Zeit1DisplayAUS.Name = "Zeit1DisplayAUS"
        Me.Zeit1DisplayAUS.Size = New System.Drawing.Size(85, 17)
        Me.Zeit1DisplayAUS.TabIndex = 9
        Me.Zeit1DisplayAUS.Text = "Display AUS"
        Me.Zeit1DisplayAUS.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox4.Enabled = False
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1131, 744)
        Me.PictureBox4.TabIndex = 11
        Me.PictureBox4.TabStop = False
        '
        'UploadPicsButton
        '
        Me.UploadPicsButton.Location = New System.Drawing.Point(547, 12)
        Me.UploadPicsButton.Name = "UploadPicsButton"
        Me.UploadPicsButton.Size = New System.Drawing.Size(126, 40)
        Me.UploadPicsButton.TabIndex = 13
        Me.UploadPicsButton.Text = "Upload Pictures 1 .. 89"
        Me.UploadPicsButton.UseVisualStyleBackColor = True
        '
        'UploadSpeedPicsButton
        '
        Me.UploadSpeedPicsButton.Location = New System.Drawing.Point(679, 12)
        Me.UploadSpeedPicsButton.Name = "UploadSpeedPicsButton"
        Me.UploadSpeedPicsButton.Size = New System.Drawing.Size(126, 40)
        Me.UploadSpeedPicsButton.TabIndex = 14
        Me.UploadSpeedPicsButton.Text = "Upload Speed Pictures 103 .. 199"
        Me.UploadSpeedPicsButton.UseVisualStyleBackColor = True
        '
        'Zeit2DisplayAUS
        '
        Me.Zeit2DisplayAUS.AutoSize = True
        Me.Zeit2DisplayAUS.Enabled = False
        Me.Zeit2DisplayAUS.Location = New System.Drawing.Point(355, 605)
        Me.Zeit2DisplayAUS.Name = "Zeit2DisplayAUS"
        Me.Zeit2DisplayAUS.Size = New System.Drawing.Size(85, 17)
        Me.Zeit2DisplayAUS.TabIndex = 17
        Me.Zeit2DisplayAUS.Text = "Display AUS"
        Me.Zeit2DisplayAUS.UseVisualStyleBackColor = True
        '
        'Zeit2
        '
        Me.Zeit2.Enabled = False
        Me.Zeit2.Location = New System.Drawing.Point(355, 627)
        Me.Zeit2.Mask = "90:00"
        Me.Zeit2.Name = "Zeit2"
        Me.Zeit2.Size = New System.Drawing.Size(38, 20)
        Me.Zeit2.TabIndex = 16
        Me.Zeit2.Text = "0000"
        Me.Zeit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Zeit2.ValidatingType = GetType(Date)
        '
        'Zeit2CheckBox
        '
        Me.Zeit2CheckBox.AutoSize = True
        Me.Zeit2CheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.Zeit2CheckBox.Location = New System.Drawing.Point(355, 580)
        Me.Zeit2CheckBox.Name = "Zeit2CheckBox"
        Me.Zeit2CheckBox.Size = New System.Drawing.Size(77, 17)
        Me.Zeit2CheckBox.TabIndex = 15
        Me.Zeit2CheckBox.Text = "Zeitpunkt2"
        Me.Zeit2CheckBox.UseVisualStyleBackColor = True
        '
        'Zeit3DisplayAUS
        '
        Me.Zeit3DisplayAUS.AutoSize = True
        Me.Zeit3DisplayAUS.Enabled = False
        Me.Zeit3DisplayAUS.Location = New System.Drawing.Point(465, 605)
        Me.Zeit3DisplayAUS.Name = "Zeit3DisplayAUS"
        Me.Zeit3DisplayAUS.Size = New System.Drawing.Size(85, 17)
        Me.Zeit3DisplayAUS.TabIndex = 20
        Me.Zeit3DisplayAUS.Text = "Display AUS"
        Me.Zeit3DisplayAUS.UseVisualStyleBackColor = True
        '
        'Zeit3
        '
        Me.Zeit3.Enabled = False
        Me.Zeit3.Location = New System.Drawing.Point(465, 628)
        Me.Zeit3.Mask = "90:00"
        Me.Zeit3.Name = "Zeit3"
        Me.Zeit3.Size = New System.Drawing.Size(38, 20)
        Me.Zeit3.TabIndex = 19
        Me.Zeit3.Text = "0000"
        Me.Zeit3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Zeit3.ValidatingType = GetType(Date)
        '
        'Zeit3CheckBox
        '
        Me.Zeit3CheckBox.AutoSize = True
        Me.Zeit3CheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.Zeit3CheckBox.Location = New System.Drawing.Point(465, 580)
        Me.Zeit3CheckBox.Name = "Zeit3CheckBox"
        Me.Zeit3CheckBox.Size = New System.Drawing.Size(77, 17)
        Me.Zeit3CheckBox.TabIndex = 18
        Me.Zeit3CheckBox.Text = "Zeitpunkt3"
        Me.Zeit3CheckBox.UseVisualStyleBackColor = True
        '
        'Zeit4DisplayAUS
        '
        Me.Zeit4DisplayAUS.AutoSize = True
        Me.Zeit4DisplayAUS.Enabled = False
        Me.Zeit4DisplayAUS.Location = New System.Drawing.Point(575, 605)
        Me.Zeit4DisplayAUS.Name = "Zeit4DisplayAUS"
        Me.Zeit4DisplayAUS.Size = New System.Drawing.Size(85, 17)
        Me.Zeit4DisplayAUS.TabIndex = 23
        Me.Zeit4DisplayAUS.Text = "Display AUS"
        Me.Zeit4DisplayAUS.UseVisualStyleBackColor = True
        '
        'Zeit4
        '
        Me.Zeit4.Enabled = False
        Me.Zeit4.Location = New System.Drawing.Point(575, 628)
        Me.Zeit4.Mask = "90:00"
        Me.Zeit4.Name = "Zeit4"
        Me.Zeit4.Size = New System.Drawing.Size(38, 20)
        Me.Zeit4.TabIndex = 22
        Me.Zeit4.Text = "0000"
        Me.Zeit4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Zeit4.ValidatingType = GetType(Date)
        '
        'Zeit4CheckBox
        '
        Me.Zeit4CheckBox.AutoSize = True
        Me.Zeit4CheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.Zeit4CheckBox.Location = New System.Drawing.Point(575, 580)
        Me.Zeit4CheckBox.Name = "Zeit4CheckBox"
        Me.Zeit4CheckBox.Size = New System.Drawing.Size(77, 17)
        Me.Zeit4CheckBox.TabIndex = 21
        Me.Zeit4CheckBox.Text = "Zeitpunkt4"
        Me.Zeit4CheckBox.UseVisualStyleBackColor = True
        '
        'Speedlbl
        '
        Me.Speedlbl.AutoSize = True
        Me.Speedlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Speedlbl.Location = New System.Drawing.Point(12, 125)
        Me.Speedlbl.Name = "Speedlbl"
        Me.Speedlbl.Size = New System.Drawing.Size(97, 31)
        Me.Speedlbl.TabIndex = 24
        Me.Speedlbl.Text = "Speed"
        '
        'Timelbl
        '
        Me.Timelbl.AutoSize = True
        Me.Timelbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Timelbl.Location = New System.Drawing.Point(125, 628)
        Me.Timelbl.Name = "Timelbl"
        Me.Timelbl.Size = New System.Drawing.Size(85, 33)
        Me.Timelbl.TabIndex = 25
        Me.Timelbl.Text = "Time"
        '
        'SO
        '
        Me.SO.Location = New System.Drawing.Point(18, 218)
        Me.SO.Mask = "000"
        Me.SO.Name = "SO"
        Me.SO.Size = New System.Drawing.Size(32, 20)
        Me.SO.TabIndex = 27
        Me.SO.Text = "250"
        Me.SO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SOlbl
        '
        Me.SOlbl.AutoSize = True
        Me.SOlbl.Location = New System.Drawing.Point(15, 202)
        Me.SOlbl.Name = "SOlbl"
        Me.SOlbl.Size = New System.Drawing.Size(85, 13)
        Me.SOlbl.TabIndex = 40
        Me.SOlbl.Text = "Obere Schwelle:"
        '
        'Einheit1lbl
        '
        Me.Einheit1lbl.AutoSize = True
        Me.Einheit1lbl.Location = New System.Drawing.Point(56, 221)
        Me.Einheit1lbl.Name = "Einheit1lbl"
        Me.Einheit1lbl.Size = New System.Drawing.Size(32, 13)
        Me.Einheit1lbl.TabIndex = 41
        Me.Einheit1lbl.Text = "km/h"
        '
        'Einheit2lbl
        '
        Me.Einheit2lbl.AutoSize = True
        Me.Einheit2lbl.Location = New System.Drawing.Point(56, 321)
        Me.Einheit2lbl.Name = "Einheit2lbl"
        Me.Einheit2lbl.Size = New System.Drawing.Size(32, 13)
        Me.Einheit2lbl.TabIndex = 44
        Me.Einheit2lbl.Text = "km/h"
        '
        'Schwelle2lbl
        '
        Me.Schwelle2lbl.AutoSize = True
        Me.Schwelle2lbl.Location = New System.Drawing.Point(15, 302)
        Me.Schwelle2lbl.Name = "Schwelle2lbl"
        Me.Schwelle2lbl.Size = New System.Drawing.Size(62, 13)
        Me.Schwelle2lbl.TabIndex = 43
        Me.Schwelle2lbl.Text = "Schwelle 2:"
        '
        'SL2
        '
        Me.SL2.Location = New System.Drawing.Point(18, 318)
        Me.SL2.Mask = "000"
        Me.SL2.Name = "SL2"
        Me.SL2.Size = New System.Drawing.Size(32, 20)
        Me.SL2.TabIndex = 42
        Me.SL2.Text = "055"
        Me.SL2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Einheit3lbl
        '
        Me.Einheit3lbl.AutoSize = True
        Me.Einheit3lbl.Location = New System.Drawing.Point(56, 421)
        Me.Einheit3lbl.Name = "Einheit3lbl"
        Me.Einheit3lbl.Size = New System.Drawing.Size(32, 13)
        Me.Einheit3lbl.TabIndex = 47
        Me.Einheit3lbl.Text = "km/h"
        '
        'Schwelle1lbl
        '
        Me.Schwelle1lbl.AutoSize = True
        Me.Schwelle1lbl.Location = New System.Drawing.Point(15, 402)
        Me.Schwelle1lbl.Name = "Schwelle1lbl"
        Me.Schwelle1lbl.Size = New System.Drawing.Size(62, 13)
        Me.Schwelle1lbl.TabIndex = 46
        Me.Schwelle1lbl.Text = "Schwelle 1:"
        '
        'SL1
        '
        Me.SL1.Location = New System.Drawing.Point(18, 418)
        Me.SL1.Mask = "000"
        Me.SL1.Name = "SL1"
        Me.SL1.Size = New System.Drawing.Size(32, 20)
        Me.SL1.TabIndex = 45
        Me.SL1.Text = "050"
        Me.SL1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Einheit4lbl
        '
        Me.Einheit4lbl.AutoSize = True
        Me.Einheit4lbl.Location = New System.Drawing.Point(56, 521)
        Me.Einheit4lbl.Name = "Einheit4lbl"
        Me.Einheit4lbl.Size = New System.Drawing.Size(32, 13)
        Me.Einheit4lbl.TabIndex = 50
        Me.Einheit4lbl.Text = "km/h"
        '
        'SUlbl
        '
        Me.SUlbl.AutoSize = True
        Me.SUlbl.Location = New System.Drawing.Point(15, 502)
        Me.SUlbl.Name = "SUlbl"
        Me.SUlbl.Size = New System.Drawing.Size(88, 13)
        Me.SUlbl.TabIndex = 49
        Me.SUlbl.Text = "Untere Schwelle:"
        '
        'SU
        '
        Me.SU.Location = New System.Drawing.Point(18, 518)
        Me.SU.Mask = "000"
        Me.SU.Name = "SU"
        Me.SU.Size = New System.Drawing.Size(32, 20)
        Me.SU.TabIndex = 48
        Me.SU.Text = "020"
        Me.SU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AktEinstlbl
        '
        Me.AktEinstlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AktEinstlbl.Location = New System.Drawing.Point(125, 581)
        Me.AktEinstlbl.Name = "AktEinstlbl"
        Me.AktEinstlbl.Size = New System.Drawing.Size(95, 47)
        Me.AktEinstlbl.TabIndex = 66
        Me.AktEinstlbl.Text = "Ohne Zeitsteuerung"
        Me.AktEinstlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComNrBox
        '
        Me.ComNrBox.BackColor = System.Drawing.SystemColors.Window
        Me.ComNrBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComNrBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComNrBox.Location = New System.Drawing.Point(12, 78)
        Me.ComNrBox.Name = "ComNrBox"
        Me.ComNrBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComNrBox.Size = New System.Drawing.Size(76, 21)
        Me.ComNrBox.TabIndex = 79
        Me.ComNrBox.Text = "Combo1"
        '
        'Speicher_löschen
        '
        Me.Speicher_löschen.BackColor = System.Drawing.SystemColors.Control
        Me.Speicher_löschen.Checked = True
        Me.Speicher_löschen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Speicher_löschen.Cursor = System.Windows.Forms.Cursors.Default
        Me.Speicher_löschen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Speicher_löschen.Location = New System.Drawing.Point(12, 58)
        Me.Speicher_löschen.Name = "Speicher_löschen"
        Me.Speicher_löschen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Speicher_löschen.Size = New System.Drawing.Size(230, 20)
        Me.Speicher_löschen.TabIndex = 73
        Me.Speicher_löschen.Text = "Nach Datenübertragung Speicher löschen"
        Me.Speicher_löschen.UseVisualStyleBackColor = False
        '
        'Bidirekt_CheckBox
        '
        Me.Bidirekt_CheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.Bidirekt_CheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.Bidirekt_CheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Bidirekt_CheckBox.Location = New System.Drawing.Point(276, 58)
        Me.Bidirekt_CheckBox.Name = "Bidirekt_CheckBox"
        Me.Bidirekt_CheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Bidirekt_CheckBox.Size = New System.Drawing.Size(265, 20)
        Me.Bidirekt_CheckBox.TabIndex = 72
        Me.Bidirekt_CheckBox.Text = "Bidirektionale Datenerfassung"
        Me.Bidirekt_CheckBox.UseVisualStyleBackColor = False
        '
        'blinkend
        '
        Me.blinkend.BackColor = System.Drawing.SystemColors.Control
        Me.blinkend.Checked = True
        Me.blinkend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.blinkend.Cursor = System.Windows.Forms.Cursors.Default
        Me.blinkend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.blinkend.Location = New System.Drawing.Point(276, 78)
        Me.blinkend.Name = "blinkend"
        Me.blinkend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.blinkend.Size = New System.Drawing.Size(265, 20)
        Me.blinkend.TabIndex = 70
        Me.blinkend.Text = "Anzeige blinkend (50% Stromersparnis)"
        Me.blinkend.UseVisualStyleBackColor = False
        '
        'dut1
        '
        Me.dut1.BackColor = System.Drawing.SystemColors.Control
        Me.dut1.Cursor = System.Windows.Forms.Cursors.Default
        Me.dut1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dut1.Location = New System.Drawing.Point(94, 81)
        Me.dut1.Name = "dut1"
        Me.dut1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dut1.Size = New System.Drawing.Size(178, 21)
        Me.dut1.TabIndex = 67
        Me.dut1.Text = "Serieller Bluetooth Port"
        '
        'ReadSettingsButton
        '
        Me.ReadSettingsButton.Location = New System.Drawing.Point(144, 12)
        Me.ReadSettingsButton.Name = "ReadSettingsButton"
        Me.ReadSettingsButton.Size = New System.Drawing.Size(126, 40)
        Me.ReadSettingsButton.TabIndex = 80
        Me.ReadSettingsButton.Text = "Read Current Settings"
        Me.ReadSettingsButton.UseVisualStyleBackColor = True
        '
        'UploadSettingsButton
        '
        Me.UploadSettingsButton.Location = New System.Drawing.Point(276, 12)
        Me.UploadSettingsButton.Name = "UploadSettingsButton"
        Me.UploadSettingsButton.Size = New System.Drawing.Size(126, 40)
        Me.UploadSettingsButton.TabIndex = 81
        Me.UploadSettingsButton.Text = "Upload Settings"
        Me.UploadSettingsButton.UseVisualStyleBackColor = True
        '
        'DownloadButton
        '
        Me.DownloadButton.Location = New System.Drawing.Point(12, 12)
        Me.DownloadButton.Name = "DownloadButton"
        Me.DownloadButton.Size = New System.Drawing.Size(126, 40)
        Me.DownloadButton.TabIndex = 82
        Me.DownloadButton.Text = "Download Traffic Data"
        Me.DownloadButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 24)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "255"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 540)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 24)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "0"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Einheit5lbl
        '
        Me.Einheit5lbl.AutoSize = True
        Me.Einheit5lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Einheit5lbl.Location = New System.Drawing.Point(55, 540)
        Me.Einheit5lbl.Name = "Einheit5lbl"
        Me.Einheit5lbl.Size = New System.Drawing.Size(51, 24)
        Me.Einheit5lbl.TabIndex = 88
        Me.Einheit5lbl.Text = "km/h"
        '
        'Einheit6lbl
        '
        Me.Einheit6lbl.AutoSize = True
        Me.Einheit6lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Einheit6lbl.Location = New System.Drawing.Point(55, 170)
        Me.Einheit6lbl.Name = "Einheit6lbl"
        Me.Einheit6lbl.Size = New System.Drawing.Size(51, 24)
        Me.Einheit6lbl.TabIndex = 89
        Me.Einheit6lbl.Text = "km/h"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        Me.SerialPort1.Handshake = System.IO.Ports.Handshake.RequestToSend
        Me.SerialPort1.WriteTimeout = 5000
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'UploadSelPicButton
        '
        Me.UploadSelPicButton.Location = New System.Drawing.Point(408, 12)
        Me.UploadSelPicButton.Name = "UploadSelPicButton"
        Me.UploadSelPicButton.Size = New System.Drawing.Size(133, 40)
        Me.UploadSelPicButton.TabIndex = 90
        Me.UploadSelPicButton.Text = "Upload Selected Picture"
        Me.UploadSelPicButton.UseVisualStyleBackColor = True
        '
        'BitmapEditor
        '
        Me.BitmapEditor.Location = New System.Drawing.Point(811, 12)
        Me.BitmapEditor.Name = "BitmapEditor"
        Me.BitmapEditor.Size = New System.Drawing.Size(126, 40)
        Me.BitmapEditor.TabIndex = 91
        Me.BitmapEditor.Text = "Bitmap Editor"
        Me.BitmapEditor.UseVisualStyleBackColor = True
        '
        'SPModeTimer
        '
        Me.SPModeTimer.Enabled = True
        Me.SPModeTimer.Interval = 1000
        '
        'Z4SPMode0
        '
        Me.Z4SPMode0.AutoSize = True
        Me.Z4SPMode0.BackColor = System.Drawing.Color.Coral
        Me.Z4SPMode0.Location = New System.Drawing.Point(575, 476)
        Me.Z4SPMode0.Name = "Z4SPMode0"
        Me.Z4SPMode0.Size = New System.Drawing.Size(67, 17)
        Me.Z4SPMode0.TabIndex = 165
        Me.Z4SPMode0.Text = "S/P-M.*)"
        Me.Z4SPMode0.UseVisualStyleBackColor = False
        Me.Z4SPMode0.Visible = False
        '
        'Z4SPMode1
        '
        Me.Z4SPMode1.AutoSize = True
        Me.Z4SPMode1.BackColor = System.Drawing.Color.Coral
        Me.Z4SPMode1.Location = New System.Drawing.Point(575, 376)
        Me.Z4SPMode1.Name = "Z4SPMode1"
        Me.Z4SPMode1.Size = New System.Drawing.Size(67, 17)
        Me.Z4SPMode1.TabIndex = 164
        Me.Z4SPMode1.Text = "S/P-M.*)"
        Me.Z4SPMode1.UseVisualStyleBackColor = False
        Me.Z4SPMode1.Visible = False
        '
        'Z4SPMode2
        '
        Me.Z4SPMode2.AutoSize = True
        Me.Z4SPMode2.BackColor = System.Drawing.Color.Coral
        Me.Z4SPMode2.Location = New System.Drawing.Point(575, 276)
        Me.Z4SPMode2.Name = "Z4SPMode2"
        Me.Z4SPMode2.Size = New System.Drawing.Size(67, 17)
        Me.Z4SPMode2.TabIndex = 163
        Me.Z4SPMode2.Text = "S/P-M.*)"
        Me.Z4SPMode2.UseVisualStyleBackColor = False
        Me.Z4SPMode2.Visible = False
        '
        'Z3SPMode0
        '
        Me.Z3SPMode0.AutoSize = True
        Me.Z3SPMode0.BackColor = System.Drawing.Color.Coral
        Me.Z3SPMode0.Location = New System.Drawing.Point(465, 476)
        Me.Z3SPMode0.Name = "Z3SPMode0"
        Me.Z3SPMode0.Size = New System.Drawing.Size(67, 17)
        Me.Z3SPMode0.TabIndex = 162
        Me.Z3SPMode0.Text = "S/P-M.*)"
        Me.Z3SPMode0.UseVisualStyleBackColor = False
        Me.Z3SPMode0.Visible = False
        '
        'Z3SPMode1
        '
        Me.Z3SPMode1.AutoSize = True
        Me.Z3SPMode1.BackColor = System.Drawing.Color.Coral
        Me.Z3SPMode1.Location = New System.Drawing.Point(465, 376)
        Me.Z3SPMode1.Name = "Z3SPMode1"
        Me.Z3SPMode1.Size = New System.Drawing.Size(67, 17)
        Me.Z3SPMode1.TabIndex = 161
        Me.Z3SPMode1.Text = "S/P-M.*)"
        Me.Z3SPMode1.UseVisualStyleBackColor = False
        Me.Z3SPMode1.Visible = False
        '
        'Z3SPMode2
        '
        Me.Z3SPMode2.AutoSize = True
        Me.Z3SPMode2.BackColor = System.Drawing.Color.Coral
        Me.Z3SPMode2.Location = New System.Drawing.Point(465, 276)
        Me.Z3SPMode2.Name = "Z3SPMode2"
        Me.Z3SPMode2.Size = New System.Drawing.Size(67, 17)
        Me.Z3SPMode2.TabIndex = 160
        Me.Z3SPMode2.Text = "S/P-M.*)"
        Me.Z3SPMode2.UseVisualStyleBackColor = False
        Me.Z3SPMode2.Visible = False
        '
        'Z2SPMode0
        '
        Me.Z2SPMode0.AutoSize = True
        Me.Z2SPMode0.BackColor = System.Drawing.Color.Coral
        Me.Z2SPMode0.Location = New System.Drawing.Point(355, 476)
        Me.Z2SPMode0.Name = "Z2SPMode0"
        Me.Z2SPMode0.Size = New System.Drawing.Size(67, 17)
        Me.Z2SPMode0.TabIndex = 159
        Me.Z2SPMode0.Text = "S/P-M.*)"
        Me.Z2SPMode0.UseVisualStyleBackColor = False
        Me.Z2SPMode0.Visible = False
        '
        'Z2SPMode1
        '
        Me.Z2SPMode1.AutoSize = True
        Me.Z2SPMode1.BackColor = System.Drawing.Color.Coral
        Me.Z2SPMode1.Location = New System.Drawing.Point(355, 376)
        Me.Z2SPMode1.Name = "Z2SPMode1"
        Me.Z2SPMode1.Size = New System.Drawing.Size(67, 17)
        Me.Z2SPMode1.TabIndex = 158
        Me.Z2SPMode1.Text = "S/P-M.*)"
        Me.Z2SPMode1.UseVisualStyleBackColor = False
        Me.Z2SPMode1.Visible = False
        '
        'Z2SPMode2
        '
        Me.Z2SPMode2.AutoSize = True
        Me.Z2SPMode2.BackColor = System.Drawing.Color.Coral
        Me.Z2SPMode2.Location = New System.Drawing.Point(355, 276)
        Me.Z2SPMode2.Name = "Z2SPMode2"
        Me.Z2SPMode2.Size = New System.Drawing.Size(67, 17)
        Me.Z2SPMode2.TabIndex = 157
        Me.Z2SPMode2.Text = "S/P-M.*)"
        Me.Z2SPMode2.UseVisualStyleBackColor = False
        Me.Z2SPMode2.Visible = False
        '
        'Z1SPMode0
        '
        Me.Z1SPMode0.AutoSize = True
        Me.Z1SPMode0.BackColor = System.Drawing.Color.Coral
        Me.Z1SPMode0.Location = New System.Drawing.Point(245, 476)
        Me.Z1SPMode0.Name = "Z1SPMode0"
        Me.Z1SPMode0.Size = New System.Drawing.Size(67, 17)
        Me.Z1SPMode0.TabIndex = 156
        Me.Z1SPMode0.Text = "S/P-M.*)"
        Me.Z1SPMode0.UseVisualStyleBackColor = False
        Me.Z1SPMode0.Visible = False
        '
        'Z1SPMode1
        '
        Me.Z1SPMode1.AutoSize = True
        Me.Z1SPMode1.BackColor = System.Drawing.Color.Coral
        Me.Z1SPMode1.Location = New System.Drawing.Point(245, 376)
        Me.Z1SPMode1.Name = "Z1SPMode1"
        Me.Z1SPMode1.Size = New System.Drawing.Size(67, 17)
        Me.Z1SPMode1.TabIndex = 155
        Me.Z1SPMode1.Text = "S/P-M.*)"
        Me.Z1SPMode1.UseVisualStyleBackColor = False
        Me.Z1SPMode1.Visible = False
        '
        'Z1SPMode2
        '
        Me.Z1SPMode2.AutoSize = True
        Me.Z1SPMode2.BackColor = System.Drawing.Color.Coral
        Me.Z1SPMode2.Location = New System.Drawing.Point(245, 276)
        Me.Z1SPMode2.Name = "Z1SPMode2"
        Me.Z1SPMode2.Size = New System.Drawing.Size(67, 17)
        Me.Z1SPMode2.TabIndex = 154
        Me.Z1SPMode2.Text = "S/P-M.*)"
        Me.Z1SPMode2.UseVisualStyleBackColor = False
        Me.Z1SPMode2.Visible = False
        '
        'SPMode0
        '
        Me.SPMode0.AutoSize = True
        Me.SPMode0.BackColor = System.Drawing.Color.Coral
        Me.SPMode0.Location = New System.Drawing.Point(138, 476)
        Me.SPMode0.Name = "SPMode0"
        Me.SPMode0.Size = New System.Drawing.Size(67, 17)
        Me.SPMode0.TabIndex = 153
        Me.SPMode0.Text = "S/P-M.*)"
        Me.SPMode0.UseVisualStyleBackColor = False
        '
        'SPMode1
        '
        Me.SPMode1.AutoSize = True
        Me.SPMode1.BackColor = System.Drawing.Color.Coral
        Me.SPMode1.Location = New System.Drawing.Point(138, 376)
        Me.SPMode1.Name = "SPMode1"
        Me.SPMode1.Size = New System.Drawing.Size(67, 17)
        Me.SPMode1.TabIndex = 152
        Me.SPMode1.Text = "S/P-M.*)"
        Me.SPMode1.UseVisualStyleBackColor = False
        '
        'SPMode2
        '
        Me.SPMode2.AutoSize = True
        Me.SPMode2.BackColor = System.Drawing.Color.Coral
        Me.SPMode2.Location = New System.Drawing.Point(138, 276)
        Me.SPMode2.Name = "SPMode2"
        Me.SPMode2.Size = New System.Drawing.Size(67, 17)
        Me.SPMode2.TabIndex = 151
        Me.SPMode2.Text = "S/P-M.*)"
        Me.SPMode2.UseVisualStyleBackColor = False
        '
        'Z4SW0
        '
        Me.Z4SW0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z4SW0.Location = New System.Drawing.Point(596, 457)
        Me.Z4SW0.Name = "Z4SW0"
        Me.Z4SW0.Size = New System.Drawing.Size(28, 16)
        Me.Z4SW0.TabIndex = 150
        Me.Z4SW0.Text = "0"
        Me.Z4SW0.Visible = False
        '
        'Z3SW0
        '
        Me.Z3SW0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z3SW0.Location = New System.Drawing.Point(486, 457)
        Me.Z3SW0.Name = "Z3SW0"
        Me.Z3SW0.Size = New System.Drawing.Size(28, 16)
        Me.Z3SW0.TabIndex = 149
        Me.Z3SW0.Text = "0"
        Me.Z3SW0.Visible = False
        '
        'Z2SW0
        '
        Me.Z2SW0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z2SW0.Location = New System.Drawing.Point(376, 457)
        Me.Z2SW0.Name = "Z2SW0"
        Me.Z2SW0.Size = New System.Drawing.Size(28, 16)
        Me.Z2SW0.TabIndex = 148
        Me.Z2SW0.Text = "0"
        Me.Z2SW0.Visible = False
        '
        'Z1SW0
        '
        Me.Z1SW0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z1SW0.Location = New System.Drawing.Point(266, 457)
        Me.Z1SW0.Name = "Z1SW0"
        Me.Z1SW0.Size = New System.Drawing.Size(28, 16)
        Me.Z1SW0.TabIndex = 147
        Me.Z1SW0.Text = "0"
        Me.Z1SW0.Visible = False
        '
        'SW0
        '
        Me.SW0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SW0.Location = New System.Drawing.Point(156, 457)
        Me.SW0.Name = "SW0"
        Me.SW0.Size = New System.Drawing.Size(28, 16)
        Me.SW0.TabIndex = 146
        Me.SW0.Text = "0"
        '
        'Z4SW1
        '
        Me.Z4SW1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z4SW1.Location = New System.Drawing.Point(596, 357)
        Me.Z4SW1.Name = "Z4SW1"
        Me.Z4SW1.Size = New System.Drawing.Size(28, 16)
        Me.Z4SW1.TabIndex = 145
        Me.Z4SW1.Text = "0"
        Me.Z4SW1.Visible = False
        '
        'Z3SW1
        '
        Me.Z3SW1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z3SW1.Location = New System.Drawing.Point(486, 357)
        Me.Z3SW1.Name = "Z3SW1"
        Me.Z3SW1.Size = New System.Drawing.Size(28, 16)
        Me.Z3SW1.TabIndex = 144
        Me.Z3SW1.Text = "0"
        Me.Z3SW1.Visible = False
        '
        'Z2SW1
        '
        Me.Z2SW1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z2SW1.Location = New System.Drawing.Point(376, 357)
        Me.Z2SW1.Name = "Z2SW1"
        Me.Z2SW1.Size = New System.Drawing.Size(28, 16)
        Me.Z2SW1.TabIndex = 143
        Me.Z2SW1.Text = "0"
        Me.Z2SW1.Visible = False
        '
        'Z1SW1
        '
        Me.Z1SW1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z1SW1.Location = New System.Drawing.Point(266, 357)
        Me.Z1SW1.Name = "Z1SW1"
        Me.Z1SW1.Size = New System.Drawing.Size(28, 16)
        Me.Z1SW1.TabIndex = 142
        Me.Z1SW1.Text = "0"
        Me.Z1SW1.Visible = False
        '
        'SW1
        '
        Me.SW1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SW1.Location = New System.Drawing.Point(156, 357)
        Me.SW1.Name = "SW1"
        Me.SW1.Size = New System.Drawing.Size(28, 16)
        Me.SW1.TabIndex = 141
        Me.SW1.Text = "0"
        '
        'Z4SW2
        '
        Me.Z4SW2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z4SW2.Location = New System.Drawing.Point(596, 257)
        Me.Z4SW2.Name = "Z4SW2"
        Me.Z4SW2.Size = New System.Drawing.Size(28, 16)
        Me.Z4SW2.TabIndex = 140
        Me.Z4SW2.Text = "0"
        Me.Z4SW2.Visible = False
        '
        'Z3SW2
        '
        Me.Z3SW2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z3SW2.Location = New System.Drawing.Point(486, 257)
        Me.Z3SW2.Name = "Z3SW2"
        Me.Z3SW2.Size = New System.Drawing.Size(28, 16)
        Me.Z3SW2.TabIndex = 139
        Me.Z3SW2.Text = "0"
        Me.Z3SW2.Visible = False
        '
        'Z2SW2
        '
        Me.Z2SW2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z2SW2.Location = New System.Drawing.Point(376, 257)
        Me.Z2SW2.Name = "Z2SW2"
        Me.Z2SW2.Size = New System.Drawing.Size(28, 16)
        Me.Z2SW2.TabIndex = 138
        Me.Z2SW2.Text = "0"
        Me.Z2SW2.Visible = False
        '
        'Z1SW2
        '
        Me.Z1SW2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z1SW2.Location = New System.Drawing.Point(266, 257)
        Me.Z1SW2.Name = "Z1SW2"
        Me.Z1SW2.Size = New System.Drawing.Size(28, 16)
        Me.Z1SW2.TabIndex = 137
        Me.Z1SW2.Text = "0"
        Me.Z1SW2.Visible = False
        '
        'SW2
        '
        Me.SW2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SW2.Location = New System.Drawing.Point(156, 257)
        Me.SW2.Name = "SW2"
        Me.SW2.Size = New System.Drawing.Size(28, 16)
        Me.SW2.TabIndex = 136
        Me.SW2.Text = "0"
        '
        'Z4SW2PicBox
        '
        Me.Z4SW2PicBox.BackColor = System.Drawing.Color.Black
        Me.Z4SW2PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z4SW2PicBox.Location = New System.Drawing.Point(588, 218)
        Me.Z4SW2PicBox.Name = "Z4SW2PicBox"
        Me.Z4SW2PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z4SW2PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z4SW2PicBox.TabIndex = 135
        Me.Z4SW2PicBox.TabStop = False
        Me.Z4SW2PicBox.Visible = False
        '
        'Z4SW1PicBox
        '
        Me.Z4SW1PicBox.BackColor = System.Drawing.Color.Black
        Me.Z4SW1PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z4SW1PicBox.Location = New System.Drawing.Point(588, 318)
        Me.Z4SW1PicBox.Name = "Z4SW1PicBox"
        Me.Z4SW1PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z4SW1PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z4SW1PicBox.TabIndex = 134
        Me.Z4SW1PicBox.TabStop = False
        Me.Z4SW1PicBox.Visible = False
        '
        'Z4SW0PicBox
        '
        Me.Z4SW0PicBox.BackColor = System.Drawing.Color.Black
        Me.Z4SW0PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z4SW0PicBox.Location = New System.Drawing.Point(588, 418)
        Me.Z4SW0PicBox.Name = "Z4SW0PicBox"
        Me.Z4SW0PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z4SW0PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z4SW0PicBox.TabIndex = 133
        Me.Z4SW0PicBox.TabStop = False
        Me.Z4SW0PicBox.Visible = False
        '
        'Z3SW2PicBox
        '
        Me.Z3SW2PicBox.BackColor = System.Drawing.Color.Black
        Me.Z3SW2PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z3SW2PicBox.Location = New System.Drawing.Point(478, 218)
        Me.Z3SW2PicBox.Name = "Z3SW2PicBox"
        Me.Z3SW2PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z3SW2PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z3SW2PicBox.TabIndex = 132
        Me.Z3SW2PicBox.TabStop = False
        Me.Z3SW2PicBox.Visible = False
        '
        'Z3SW1PicBox
        '
        Me.Z3SW1PicBox.BackColor = System.Drawing.Color.Black
        Me.Z3SW1PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z3SW1PicBox.Location = New System.Drawing.Point(478, 318)
        Me.Z3SW1PicBox.Name = "Z3SW1PicBox"
        Me.Z3SW1PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z3SW1PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z3SW1PicBox.TabIndex = 131
        Me.Z3SW1PicBox.TabStop = False
        Me.Z3SW1PicBox.Visible = False
        '
        'Z3SW0PicBox
        '
        Me.Z3SW0PicBox.BackColor = System.Drawing.Color.Black
        Me.Z3SW0PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z3SW0PicBox.Location = New System.Drawing.Point(478, 418)
        Me.Z3SW0PicBox.Name = "Z3SW0PicBox"
        Me.Z3SW0PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z3SW0PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z3SW0PicBox.TabIndex = 130
        Me.Z3SW0PicBox.TabStop = False
        Me.Z3SW0PicBox.Visible = False
        '
        'Z2SW2PicBox
        '
        Me.Z2SW2PicBox.BackColor = System.Drawing.Color.Black
        Me.Z2SW2PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z2SW2PicBox.Location = New System.Drawing.Point(368, 218)
        Me.Z2SW2PicBox.Name = "Z2SW2PicBox"
        Me.Z2SW2PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z2SW2PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z2SW2PicBox.TabIndex = 129
        Me.Z2SW2PicBox.TabStop = False
        Me.Z2SW2PicBox.Visible = False
        '
        'Z2SW1PicBox
        '
        Me.Z2SW1PicBox.BackColor = System.Drawing.Color.Black
        Me.Z2SW1PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z2SW1PicBox.Location = New System.Drawing.Point(368, 318)
        Me.Z2SW1PicBox.Name = "Z2SW1PicBox"
        Me.Z2SW1PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z2SW1PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z2SW1PicBox.TabIndex = 128
        Me.Z2SW1PicBox.TabStop = False
        Me.Z2SW1PicBox.Visible = False
        '
        'Z2SW0PicBox
        '
        Me.Z2SW0PicBox.BackColor = System.Drawing.Color.Black
        Me.Z2SW0PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z2SW0PicBox.Location = New System.Drawing.Point(368, 418)
        Me.Z2SW0PicBox.Name = "Z2SW0PicBox"
        Me.Z2SW0PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z2SW0PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z2SW0PicBox.TabIndex = 127
        Me.Z2SW0PicBox.TabStop = False
        Me.Z2SW0PicBox.Visible = False
        '
        'Z1SW2PicBox
        '
        Me.Z1SW2PicBox.BackColor = System.Drawing.Color.Black
        Me.Z1SW2PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z1SW2PicBox.Location = New System.Drawing.Point(258, 218)
        Me.Z1SW2PicBox.Name = "Z1SW2PicBox"
        Me.Z1SW2PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z1SW2PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z1SW2PicBox.TabIndex = 126
        Me.Z1SW2PicBox.TabStop = False
        Me.Z1SW2PicBox.Visible = False
        '
        'Z1SW1PicBox
        '
        Me.Z1SW1PicBox.BackColor = System.Drawing.Color.Black
        Me.Z1SW1PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z1SW1PicBox.Location = New System.Drawing.Point(258, 318)
        Me.Z1SW1PicBox.Name = "Z1SW1PicBox"
        Me.Z1SW1PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z1SW1PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z1SW1PicBox.TabIndex = 125
        Me.Z1SW1PicBox.TabStop = False
        Me.Z1SW1PicBox.Visible = False
        '
        'Z1SW0PicBox
        '
        Me.Z1SW0PicBox.BackColor = System.Drawing.Color.Black
        Me.Z1SW0PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z1SW0PicBox.Location = New System.Drawing.Point(258, 418)
        Me.Z1SW0PicBox.Name = "Z1SW0PicBox"
        Me.Z1SW0PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z1SW0PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z1SW0PicBox.TabIndex = 124
        Me.Z1SW0PicBox.TabStop = False
        Me.Z1SW0PicBox.Visible = False
        '
        'SW2PicBox
        '
        Me.SW2PicBox.BackColor = System.Drawing.Color.Black
        Me.SW2PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SW2PicBox.Location = New System.Drawing.Point(148, 218)
        Me.SW2PicBox.Name = "SW2PicBox"
        Me.SW2PicBox.Size = New System.Drawing.Size(44, 36)
        Me.SW2PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SW2PicBox.TabIndex = 123
        Me.SW2PicBox.TabStop = False
        '
        'SW1PicBox
        '
        Me.SW1PicBox.BackColor = System.Drawing.Color.Black
        Me.SW1PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SW1PicBox.Location = New System.Drawing.Point(148, 318)
        Me.SW1PicBox.Name = "SW1PicBox"
        Me.SW1PicBox.Size = New System.Drawing.Size(44, 36)
        Me.SW1PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SW1PicBox.TabIndex = 122
        Me.SW1PicBox.TabStop = False
        '
        'SW0PicBox
        '
        Me.SW0PicBox.BackColor = System.Drawing.Color.Black
        Me.SW0PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SW0PicBox.Location = New System.Drawing.Point(148, 418)
        Me.SW0PicBox.Name = "SW0PicBox"
        Me.SW0PicBox.Size = New System.Drawing.Size(44, 36)
        Me.SW0PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SW0PicBox.TabIndex = 121
        Me.SW0PicBox.TabStop = False
        '
        'SPModeInfolbl
        '
        Me.SPModeInfolbl.AutoSize = True
        Me.SPModeInfolbl.Location = New System.Drawing.Point(153, 143)
        Me.SPModeInfolbl.Name = "SPModeInfolbl"
        Me.SPModeInfolbl.Size = New System.Drawing.Size(433, 13)
        Me.SPModeInfolbl.TabIndex = 167
        Me.SPModeInfolbl.Text = "*) Speed/Picture-Mode: The displays shows alternating the speed and the selected p" & _
    "icture"
        '
        'DragDropInfolbl
        '
        Me.DragDropInfolbl.AutoSize = True
        Me.DragDropInfolbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DragDropInfolbl.Location = New System.Drawing.Point(153, 125)
        Me.DragDropInfolbl.Name = "DragDropInfolbl"
        Me.DragDropInfolbl.Size = New System.Drawing.Size(248, 13)
        Me.DragDropInfolbl.TabIndex = 166
        Me.DragDropInfolbl.Text = "Drag and drop bitmaps into required fields!"
        '
        'BlinkendTimer
        '
        Me.BlinkendTimer.Enabled = True
        Me.BlinkendTimer.Interval = 700
        '
        'Zeit5CheckBox
        '
        Me.Zeit5CheckBox.AutoSize = True
        Me.Zeit5CheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.Zeit5CheckBox.Location = New System.Drawing.Point(685, 580)
        Me.Zeit5CheckBox.Name = "Zeit5CheckBox"
        Me.Zeit5CheckBox.Size = New System.Drawing.Size(77, 17)
        Me.Zeit5CheckBox.TabIndex = 21
        Me.Zeit5CheckBox.Text = "Zeitpunkt5"
        Me.Zeit5CheckBox.UseVisualStyleBackColor = True
        '
        'Zeit5
        '
        Me.Zeit5.Enabled = False
        Me.Zeit5.Location = New System.Drawing.Point(685, 627)
        Me.Zeit5.Mask = "90:00"
        Me.Zeit5.Name = "Zeit5"
        Me.Zeit5.Size = New System.Drawing.Size(38, 20)
        Me.Zeit5.TabIndex = 22
        Me.Zeit5.Text = "0000"
        Me.Zeit5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Zeit5.ValidatingType = GetType(Date)
        '
        'Zeit5DisplayAUS
        '
        Me.Zeit5DisplayAUS.AutoSize = True
        Me.Zeit5DisplayAUS.Enabled = False
        Me.Zeit5DisplayAUS.Location = New System.Drawing.Point(685, 605)
        Me.Zeit5DisplayAUS.Name = "Zeit5DisplayAUS"
        Me.Zeit5DisplayAUS.Size = New System.Drawing.Size(85, 17)
        Me.Zeit5DisplayAUS.TabIndex = 23
        Me.Zeit5DisplayAUS.Text = "Display AUS"
        Me.Zeit5DisplayAUS.UseVisualStyleBackColor = True
        '
        'Z5SW0PicBox
        '
        Me.Z5SW0PicBox.BackColor = System.Drawing.Color.Black
        Me.Z5SW0PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z5SW0PicBox.Location = New System.Drawing.Point(698, 418)
        Me.Z5SW0PicBox.Name = "Z5SW0PicBox"
        Me.Z5SW0PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z5SW0PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z5SW0PicBox.TabIndex = 133
        Me.Z5SW0PicBox.TabStop = False
        Me.Z5SW0PicBox.Visible = False
        '
        'Z5SW1PicBox
        '
        Me.Z5SW1PicBox.BackColor = System.Drawing.Color.Black
        Me.Z5SW1PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z5SW1PicBox.Location = New System.Drawing.Point(698, 318)
        Me.Z5SW1PicBox.Name = "Z5SW1PicBox"
        Me.Z5SW1PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z5SW1PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z5SW1PicBox.TabIndex = 134
        Me.Z5SW1PicBox.TabStop = False
        Me.Z5SW1PicBox.Visible = False
        '
        'Z5SW2PicBox
        '
        Me.Z5SW2PicBox.BackColor = System.Drawing.Color.Black
        Me.Z5SW2PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z5SW2PicBox.Location = New System.Drawing.Point(698, 218)
        Me.Z5SW2PicBox.Name = "Z5SW2PicBox"
        Me.Z5SW2PicBox.Size = New System.Drawing.Size(44, 36)
        Me.Z5SW2PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Z5SW2PicBox.TabIndex = 135
        Me.Z5SW2PicBox.TabStop = False
        Me.Z5SW2PicBox.Visible = False
        '
        'Z5SW2
        '
        Me.Z5SW2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z5SW2.Location = New System.Drawing.Point(706, 257)
        Me.Z5SW2.Name = "Z5SW2"
        Me.Z5SW2.Size = New System.Drawing.Size(28, 16)
        Me.Z5SW2.TabIndex = 140
        Me.Z5SW2.Text = "0"
        Me.Z5SW2.Visible = False
        '
        'Z5SW1
        '
        Me.Z5SW1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z5SW1.Location = New System.Drawing.Point(706, 357)
        Me.Z5SW1.Name = "Z5SW1"
        Me.Z5SW1.Size = New System.Drawing.Size(28, 16)
        Me.Z5SW1.TabIndex = 145
        Me.Z5SW1.Text = "0"
        Me.Z5SW1.Visible = False
        '
        'Z5SW0
        '
        Me.Z5SW0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z5SW0.Location = New System.Drawing.Point(706, 457)
        Me.Z5SW0.Name = "Z5SW0"
        Me.Z5SW0.Size = New System.Drawing.Size(28, 16)
        Me.Z5SW0.TabIndex = 150
        Me.Z5SW0.Text = "0"
        Me.Z5SW0.Visible = False
        '
        'Z5SPMode2
        '
        Me.Z5SPMode2.AutoSize = True
        Me.Z5SPMode2.BackColor = System.Drawing.Color.Coral
        Me.Z5SPMode2.Location = New System.Drawing.Point(685, 276)
        Me.Z5SPMode2.Name = "Z5SPMode2"
        Me.Z5SPMode2.Size = New System.Drawing.Size(67, 17)
        Me.Z5SPMode2.TabIndex = 163
        Me.Z5SPMode2.Text = "S/P-M.*)"
        Me.Z5SPMode2.UseVisualStyleBackColor = False
        Me.Z5SPMode2.Visible = False
        '
        'Z5SPMode1
        '
        Me.Z5SPMode1.AutoSize = True
        Me.Z5SPMode1.BackColor = System.Drawing.Color.Coral
        Me.Z5SPMode1.Location = New System.Drawing.Point(685, 376)
        Me.Z5SPMode1.Name = "Z5SPMode1"
        Me.Z5SPMode1.Size = New System.Drawing.Size(67, 17)
        Me.Z5SPMode1.TabIndex = 164
        Me.Z5SPMode1.Text = "S/P-M.*)"
        Me.Z5SPMode1.UseVisualStyleBackColor = False
        Me.Z5SPMode1.Visible = False
        '
        'Z5SPMode0
        '
        Me.Z5SPMode0.AutoSize = True
        Me.Z5SPMode0.BackColor = System.Drawing.Color.Coral
        Me.Z5SPMode0.Location = New System.Drawing.Point(685, 476)
        Me.Z5SPMode0.Name = "Z5SPMode0"
        Me.Z5SPMode0.Size = New System.Drawing.Size(67, 17)
        Me.Z5SPMode0.TabIndex = 165
        Me.Z5SPMode0.Text = "S/P-M.*)"
        Me.Z5SPMode0.UseVisualStyleBackColor = False
        Me.Z5SPMode0.Visible = False
        '
        'Zeit1ListBox
        '
        Me.Zeit1ListBox.CheckOnClick = True
        Me.Zeit1ListBox.Enabled = False
        Me.Zeit1ListBox.FormattingEnabled = True
        Me.Zeit1ListBox.Location = New System.Drawing.Point(245, 653)
        Me.Zeit1ListBox.Name = "Zeit1ListBox"
        Me.Zeit1ListBox.Size = New System.Drawing.Size(67, 79)
        Me.Zeit1ListBox.TabIndex = 169
        '
        'Zeit2ListBox
        '
        Me.Zeit2ListBox.CheckOnClick = True
        Me.Zeit2ListBox.Enabled = False
        Me.Zeit2ListBox.FormattingEnabled = True
        Me.Zeit2ListBox.Location = New System.Drawing.Point(355, 653)
        Me.Zeit2ListBox.Name = "Zeit2ListBox"
        Me.Zeit2ListBox.Size = New System.Drawing.Size(67, 79)
        Me.Zeit2ListBox.TabIndex = 170
        '
        'Zeit3ListBox
        '
        Me.Zeit3ListBox.CheckOnClick = True
        Me.Zeit3ListBox.Enabled = False
        Me.Zeit3ListBox.FormattingEnabled = True
        Me.Zeit3ListBox.Location = New System.Drawing.Point(465, 653)
        Me.Zeit3ListBox.Name = "Zeit3ListBox"
        Me.Zeit3ListBox.Size = New System.Drawing.Size(67, 79)
        Me.Zeit3ListBox.TabIndex = 171
        '
        'Zeit4ListBox
        '
        Me.Zeit4ListBox.CheckOnClick = True
        Me.Zeit4ListBox.Enabled = False
        Me.Zeit4ListBox.FormattingEnabled = True
        Me.Zeit4ListBox.Location = New System.Drawing.Point(575, 653)
        Me.Zeit4ListBox.Name = "Zeit4ListBox"
        Me.Zeit4ListBox.Size = New System.Drawing.Size(67, 79)
        Me.Zeit4ListBox.TabIndex = 172
        '
        'Zeit5ListBox
        '
        Me.Zeit5ListBox.CheckOnClick = True
        Me.Zeit5ListBox.Enabled = False
        Me.Zeit5ListBox.FormattingEnabled = True
        Me.Zeit5ListBox.Location = New System.Drawing.Point(685, 653)
        Me.Zeit5ListBox.Name = "Zeit5ListBox"
        Me.Zeit5ListBox.Size = New System.Drawing.Size(67, 79)
        Me.Zeit5ListBox.TabIndex = 173
        '
        'Sommerzeit_CheckBox
        '
        Me.Sommerzeit_CheckBox.AutoSize = True
        Me.Sommerzeit_CheckBox.Checked = True
        Me.Sommerzeit_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Sommerzeit_CheckBox.Location = New System.Drawing.Point(547, 60)
        Me.Sommerzeit_CheckBox.Name = "Sommerzeit_CheckBox"
        Me.Sommerzeit_CheckBox.Size = New System.Drawing.Size(212, 17)
        Me.Sommerzeit_CheckBox.TabIndex = 174
        Me.Sommerzeit_CheckBox.Text = "Autom. Sommer-/Normalzeit-Umstellung"
        Me.Sommerzeit_CheckBox.UseVisualStyleBackColor = True
        '
        'Blinken_SL2_CheckBox
        '
        Me.Blinken_SL2_CheckBox.AutoSize = True
        Me.Blinken_SL2_CheckBox.Location = New System.Drawing.Point(547, 80)
        Me.Blinken_SL2_CheckBox.Name = "Blinken_SL2_CheckBox"
        Me.Blinken_SL2_CheckBox.Size = New System.Drawing.Size(158, 17)
        Me.Blinken_SL2_CheckBox.TabIndex = 175
        Me.Blinken_SL2_CheckBox.Text = "Blinken nur über Schwelle 2"
        Me.Blinken_SL2_CheckBox.UseVisualStyleBackColor = True
        '
        'SPuni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1131, 744)
        Me.Controls.Add(Me.Blinken_SL2_CheckBox)
        Me.Controls.Add(Me.Sommerzeit_CheckBox)
        Me.Controls.Add(Me.Zeit5ListBox)
        Me.Controls.Add(Me.Zeit4ListBox)
        Me.Controls.Add(Me.Zeit3ListBox)
        Me.Controls.Add(Me.Zeit2ListBox)
        Me.Controls.Add(Me.Zeit1ListBox)
        Me.Controls.Add(Me.SPModeInfolbl)
        Me.Controls.Add(Me.DragDropInfolbl)
        Me.Controls.Add(Me.Z5SPMode0)
        Me.Controls.Add(Me.Z4SPMode0)
        Me.Controls.Add(Me.Z5SPMode1)
        Me.Controls.Add(Me.Z4SPMode1)
        Me.Controls.Add(Me.Z5SPMode2)
        Me.Controls.Add(Me.Z4SPMode2)
        Me.Controls.Add(Me.Z3SPMode0)
        Me.Controls.Add(Me.Z3SPMode1)
        Me.Controls.Add(Me.Z3SPMode2)
        Me.Controls.Add(Me.Z2SPMode0)
        Me.Controls.Add(Me.Z2SPMode1)
        Me.Controls.Add(Me.Z2SPMode2)
        Me.Controls.Add(Me.Z1SPMode0)
        Me.Controls.Add(Me.Z1SPMode1)
        Me.Controls.Add(Me.Z1SPMode2)
        Me.Controls.Add(Me.SPMode0)
        Me.Controls.Add(Me.SPMode1)
        Me.Controls.Add(Me.SPMode2)
        Me.Controls.Add(Me.Z5SW0)
        Me.Controls.Add(Me.Z4SW0)
        Me.Controls.Add(Me.Z3SW0)
        Me.Controls.Add(Me.Z2SW0)
        Me.Controls.Add(Me.Z1SW0)
        Me.Controls.Add(Me.SW0)
        Me.Controls.Add(Me.Z5SW1)
        Me.Controls.Add(Me.Z4SW1)
        Me.Controls.Add(Me.Z3SW1)
        Me.Controls.Add(Me.Z2SW1)
        Me.Controls.Add(Me.Z1SW1)
        Me.Controls.Add(Me.SW1)
        Me.Controls.Add(Me.Z5SW2)
        Me.Controls.Add(Me.Z4SW2)
        Me.Controls.Add(Me.Z3SW2)
        Me.Controls.Add(Me.Z2SW2)
        Me.Controls.Add(Me.Z1SW2)
        Me.Controls.Add(Me.SW2)
        Me.Controls.Add(Me.Z5SW2PicBox)
        Me.Controls.Add(Me.Z4SW2PicBox)
        Me.Controls.Add(Me.Z5SW1PicBox)
        Me.Controls.Add(Me.Z5SW0PicBox)
        Me.Controls.Add(Me.Z4SW1PicBox)
        Me.Controls.Add(Me.Z4SW0PicBox)
        Me.Controls.Add(Me.Z3SW2PicBox)
        Me.Controls.Add(Me.Z3SW1PicBox)
        Me.Controls.Add(Me.Z3SW0PicBox)
        Me.Controls.Add(Me.Z2SW2PicBox)
        Me.Controls.Add(Me.Z2SW1PicBox)
        Me.Controls.Add(Me.Z2SW0PicBox)
        Me.Controls.Add(Me.Z1SW2PicBox)
        Me.Controls.Add(Me.Z1SW1PicBox)
        Me.Controls.Add(Me.Z1SW0PicBox)
        Me.Controls.Add(Me.SW2PicBox)
        Me.Controls.Add(Me.SW1PicBox)
        Me.Controls.Add(Me.SW0PicBox)
        Me.Controls.Add(Me.BitmapEditor)
        Me.Controls.Add(Me.UploadSelPicButton)
        Me.Controls.Add(Me.Einheit6lbl)
        Me.Controls.Add(Me.Einheit5lbl)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DownloadButton)
        Me.Controls.Add(Me.UploadSettingsButton)
        Me.Controls.Add(Me.ReadSettingsButton)
        Me.Controls.Add(Me.ComNrBox)
        Me.Controls.Add(Me.Speicher_löschen)
        Me.Controls.Add(Me.Bidirekt_CheckBox)
        Me.Controls.Add(Me.blinkend)
        Me.Controls.Add(Me.dut1)
        Me.Controls.Add(Me.AktEinstlbl)
        Me.Controls.Add(Me.Einheit4lbl)
        Me.Controls.Add(Me.SUlbl)
        Me.Controls.Add(Me.SU)
        Me.Controls.Add(Me.Einheit3lbl)
        Me.Controls.Add(Me.Schwelle1lbl)
        Me.Controls.Add(Me.SL1)
        Me.Controls.Add(Me.Einheit2lbl)
        Me.Controls.Add(Me.Schwelle2lbl)
        Me.Controls.Add(Me.SL2)
        Me.Controls.Add(Me.Einheit1lbl)
        Me.Controls.Add(Me.SOlbl)
        Me.Controls.Add(Me.SO)
        Me.Controls.Add(Me.Timelbl)
        Me.Controls.Add(Me.Zeit5DisplayAUS)
        Me.Controls.Add(Me.Speedlbl)
        Me.Controls.Add(Me.Zeit5)
        Me.Controls.Add(Me.Zeit4DisplayAUS)
        Me.Controls.Add(Me.Zeit5CheckBox)
        Me.Controls.Add(Me.Zeit4)
        Me.Controls.Add(Me.Zeit4CheckBox)
        Me.Controls.Add(Me.Zeit3DisplayAUS)
        Me.Controls.Add(Me.Zeit3)
        Me.Controls.Add(Me.Zeit3CheckBox)
        Me.Controls.Add(Me.Zeit2DisplayAUS)
        Me.Controls.Add(Me.Zeit2)
        Me.Controls.Add(Me.Zeit2CheckBox)
        Me.Controls.Add(Me.UploadSpeedPicsButton)
        Me.Controls.Add(Me.UploadPicsButton)
        Me.Controls.Add(Me.Zeit1DisplayAUS)
        Me.Controls.Add(Me.Zeit1)
        Me.Controls.Add(Me.Zeit1CheckBox)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SPuni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Garlavo Bluetooth Setup for GR33"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z4SW2PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z4SW1PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z4SW0PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z3SW2PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z3SW1PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z3SW0PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z2SW2PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z2SW1PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z2SW0PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z1SW2PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z1SW1PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z1SW0PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW2PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW1PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SW0PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z5SW0PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z5SW1PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Z5SW2PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
