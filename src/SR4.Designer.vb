<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SR4
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
		InitializeComponent()
	End Sub
	'Die Form überschreibt den Löschvorgang der Basisklasse und führt Bereinigungen durch.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public WithEvents ComNrBox As System.Windows.Forms.ComboBox
    Public WithEvents DUEProgressBar As System.Windows.Forms.ProgressBar
    Public WithEvents SNok As System.Windows.Forms.PictureBox
    Public WithEvents Bidirekt_CheckBox As System.Windows.Forms.CheckBox
    Public WithEvents suok As System.Windows.Forms.PictureBox
    Public WithEvents sook As System.Windows.Forms.PictureBox
    Public WithEvents SO As System.Windows.Forms.TextBox
    Public WithEvents SU As System.Windows.Forms.TextBox
    Public WithEvents dateok As System.Windows.Forms.PictureBox
    Public WithEvents Timeok As System.Windows.Forms.PictureBox
    Public WithEvents Timer2 As System.Windows.Forms.Timer
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Einheit1lbl As System.Windows.Forms.Label
    Public WithEvents Einheit2lbl As System.Windows.Forms.Label
    Public WithEvents SOlbl As System.Windows.Forms.Label
    Public WithEvents SUlbl As System.Windows.Forms.Label
    Public WithEvents Datum As System.Windows.Forms.Label
    Public WithEvents Uhrzeit As System.Windows.Forms.Label
    Public WithEvents Datumlbl As System.Windows.Forms.Label
    Public WithEvents Uhrzeitlbl As System.Windows.Forms.Label
    Public WithEvents AnzdDatensätze As System.Windows.Forms.Label
    Public WithEvents dut2 As System.Windows.Forms.Label
    Public WithEvents dut1 As System.Windows.Forms.Label
    'Zu Bearbeiten mit Windows Form Designer
    'Kann mit dem Windows Form Designer bearbeitet werden.
    'Nicht mit dem Code-Editor ändern
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SR4))
        Me.ComNrBox = New System.Windows.Forms.ComboBox()
        Me.DUEProgressBar = New System.Windows.Forms.ProgressBar()
        Me.SNok = New System.Windows.Forms.PictureBox()
        Me.Bidirekt_CheckBox = New System.Windows.Forms.CheckBox()
        Me.suok = New System.Windows.Forms.PictureBox()
        Me.sook = New System.Windows.Forms.PictureBox()
        Me.SO = New System.Windows.Forms.TextBox()
        Me.SU = New System.Windows.Forms.TextBox()
        Me.dateok = New System.Windows.Forms.PictureBox()
        Me.Timeok = New System.Windows.Forms.PictureBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Einheit1lbl = New System.Windows.Forms.Label()
        Me.Einheit2lbl = New System.Windows.Forms.Label()
        Me.SOlbl = New System.Windows.Forms.Label()
        Me.SUlbl = New System.Windows.Forms.Label()
        Me.Datum = New System.Windows.Forms.Label()
        Me.Uhrzeit = New System.Windows.Forms.Label()
        Me.Datumlbl = New System.Windows.Forms.Label()
        Me.Uhrzeitlbl = New System.Windows.Forms.Label()
        Me.AnzdDatensätze = New System.Windows.Forms.Label()
        Me.dut2 = New System.Windows.Forms.Label()
        Me.dut1 = New System.Windows.Forms.Label()
        Me.SerialPort1 = New Port(Me.components)
        Me.DownloadButton = New System.Windows.Forms.Button()
        Me.Speicher_löschen = New System.Windows.Forms.CheckBox()
        Me.ReadSettingsButton = New System.Windows.Forms.Button()
        Me.ConnectButton = New System.Windows.Forms.Button()
        Me.UploadSettingsButton = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BTPortlbl = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.RTextBox1 = New System.Windows.Forms.RichTextBox()
        CType(Me.SNok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.suok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Timeok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComNrBox
        '
        Me.ComNrBox.BackColor = System.Drawing.SystemColors.Window
        Me.ComNrBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComNrBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComNrBox.Location = New System.Drawing.Point(9, 29)
        Me.ComNrBox.Name = "ComNrBox"
        Me.ComNrBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComNrBox.Size = New System.Drawing.Size(81, 22)
        Me.ComNrBox.TabIndex = 33
        Me.ComNrBox.Text = "Combo1"
        '
        'DUEProgressBar
        '
        Me.DUEProgressBar.Location = New System.Drawing.Point(6, 48)
        Me.DUEProgressBar.Name = "DUEProgressBar"
        Me.DUEProgressBar.Size = New System.Drawing.Size(357, 17)
        Me.DUEProgressBar.TabIndex = 25
        Me.DUEProgressBar.Visible = False
        '
        'SNok
        '
        Me.SNok.BackColor = System.Drawing.SystemColors.Control
        Me.SNok.Cursor = System.Windows.Forms.Cursors.Default
        Me.SNok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SNok.Image = CType(resources.GetObject("SNok.Image"), System.Drawing.Image)
        Me.SNok.Location = New System.Drawing.Point(330, 196)
        Me.SNok.Name = "SNok"
        Me.SNok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SNok.Size = New System.Drawing.Size(33, 33)
        Me.SNok.TabIndex = 24
        Me.SNok.TabStop = False
        Me.SNok.Visible = False
        '
        'Bidirekt_CheckBox
        '
        Me.Bidirekt_CheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.Bidirekt_CheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Bidirekt_CheckBox.Checked = True
        Me.Bidirekt_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Bidirekt_CheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.Bidirekt_CheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Bidirekt_CheckBox.Location = New System.Drawing.Point(6, 204)
        Me.Bidirekt_CheckBox.Name = "Bidirekt_CheckBox"
        Me.Bidirekt_CheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Bidirekt_CheckBox.Size = New System.Drawing.Size(240, 21)
        Me.Bidirekt_CheckBox.TabIndex = 23
        Me.Bidirekt_CheckBox.Text = "Bidirektionale Datenerfassung"
        Me.Bidirekt_CheckBox.UseVisualStyleBackColor = False
        '
        'suok
        '
        Me.suok.BackColor = System.Drawing.SystemColors.Control
        Me.suok.Cursor = System.Windows.Forms.Cursors.Default
        Me.suok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.suok.Image = CType(resources.GetObject("suok.Image"), System.Drawing.Image)
        Me.suok.Location = New System.Drawing.Point(330, 118)
        Me.suok.Name = "suok"
        Me.suok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.suok.Size = New System.Drawing.Size(33, 33)
        Me.suok.TabIndex = 21
        Me.suok.TabStop = False
        Me.suok.Visible = False
        '
        'sook
        '
        Me.sook.BackColor = System.Drawing.SystemColors.Control
        Me.sook.Cursor = System.Windows.Forms.Cursors.Default
        Me.sook.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sook.Image = CType(resources.GetObject("sook.Image"), System.Drawing.Image)
        Me.sook.Location = New System.Drawing.Point(330, 157)
        Me.sook.Name = "sook"
        Me.sook.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sook.Size = New System.Drawing.Size(33, 33)
        Me.sook.TabIndex = 19
        Me.sook.TabStop = False
        Me.sook.Visible = False
        '
        'SO
        '
        Me.SO.AcceptsReturn = True
        Me.SO.BackColor = System.Drawing.SystemColors.Window
        Me.SO.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SO.Location = New System.Drawing.Point(213, 166)
        Me.SO.MaxLength = 0
        Me.SO.Name = "SO"
        Me.SO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SO.Size = New System.Drawing.Size(33, 20)
        Me.SO.TabIndex = 13
        Me.SO.Text = "255"
        Me.SO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SU
        '
        Me.SU.AcceptsReturn = True
        Me.SU.BackColor = System.Drawing.SystemColors.Window
        Me.SU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SU.Location = New System.Drawing.Point(213, 127)
        Me.SU.MaxLength = 0
        Me.SU.Name = "SU"
        Me.SU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SU.Size = New System.Drawing.Size(33, 20)
        Me.SU.TabIndex = 12
        Me.SU.Text = "8"
        Me.SU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dateok
        '
        Me.dateok.BackColor = System.Drawing.SystemColors.Control
        Me.dateok.Cursor = System.Windows.Forms.Cursors.Default
        Me.dateok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateok.Image = CType(resources.GetObject("dateok.Image"), System.Drawing.Image)
        Me.dateok.Location = New System.Drawing.Point(330, 79)
        Me.dateok.Name = "dateok"
        Me.dateok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dateok.Size = New System.Drawing.Size(33, 33)
        Me.dateok.TabIndex = 10
        Me.dateok.TabStop = False
        Me.dateok.Visible = False
        '
        'Timeok
        '
        Me.Timeok.BackColor = System.Drawing.SystemColors.Control
        Me.Timeok.Cursor = System.Windows.Forms.Cursors.Default
        Me.Timeok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Timeok.Image = CType(resources.GetObject("Timeok.Image"), System.Drawing.Image)
        Me.Timeok.Location = New System.Drawing.Point(330, 40)
        Me.Timeok.Name = "Timeok"
        Me.Timeok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Timeok.Size = New System.Drawing.Size(33, 33)
        Me.Timeok.TabIndex = 9
        Me.Timeok.TabStop = False
        Me.Timeok.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'Einheit1lbl
        '
        Me.Einheit1lbl.BackColor = System.Drawing.SystemColors.Control
        Me.Einheit1lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Einheit1lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Einheit1lbl.Location = New System.Drawing.Point(252, 130)
        Me.Einheit1lbl.Name = "Einheit1lbl"
        Me.Einheit1lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Einheit1lbl.Size = New System.Drawing.Size(33, 17)
        Me.Einheit1lbl.TabIndex = 18
        Me.Einheit1lbl.Text = "km/h"
        '
        'Einheit2lbl
        '
        Me.Einheit2lbl.BackColor = System.Drawing.SystemColors.Control
        Me.Einheit2lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Einheit2lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Einheit2lbl.Location = New System.Drawing.Point(252, 169)
        Me.Einheit2lbl.Name = "Einheit2lbl"
        Me.Einheit2lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Einheit2lbl.Size = New System.Drawing.Size(33, 17)
        Me.Einheit2lbl.TabIndex = 17
        Me.Einheit2lbl.Text = "km/h"
        '
        'SOlbl
        '
        Me.SOlbl.BackColor = System.Drawing.SystemColors.Control
        Me.SOlbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.SOlbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SOlbl.Location = New System.Drawing.Point(6, 169)
        Me.SOlbl.Name = "SOlbl"
        Me.SOlbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SOlbl.Size = New System.Drawing.Size(181, 21)
        Me.SOlbl.TabIndex = 16
        Me.SOlbl.Text = "Obere Geschwindigkeitsschwelle:"
        '
        'SUlbl
        '
        Me.SUlbl.BackColor = System.Drawing.SystemColors.Control
        Me.SUlbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.SUlbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SUlbl.Location = New System.Drawing.Point(6, 130)
        Me.SUlbl.Name = "SUlbl"
        Me.SUlbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SUlbl.Size = New System.Drawing.Size(185, 21)
        Me.SUlbl.TabIndex = 15
        Me.SUlbl.Text = "Untere Geschwindigkeitsschwelle:"
        '
        'Datum
        '
        Me.Datum.BackColor = System.Drawing.SystemColors.Control
        Me.Datum.Cursor = System.Windows.Forms.Cursors.Default
        Me.Datum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Datum.Location = New System.Drawing.Point(134, 91)
        Me.Datum.Name = "Datum"
        Me.Datum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Datum.Size = New System.Drawing.Size(112, 21)
        Me.Datum.TabIndex = 8
        Me.Datum.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Uhrzeit
        '
        Me.Uhrzeit.BackColor = System.Drawing.SystemColors.Control
        Me.Uhrzeit.Cursor = System.Windows.Forms.Cursors.Default
        Me.Uhrzeit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Uhrzeit.Location = New System.Drawing.Point(134, 52)
        Me.Uhrzeit.Name = "Uhrzeit"
        Me.Uhrzeit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Uhrzeit.Size = New System.Drawing.Size(112, 21)
        Me.Uhrzeit.TabIndex = 7
        Me.Uhrzeit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Datumlbl
        '
        Me.Datumlbl.BackColor = System.Drawing.SystemColors.Control
        Me.Datumlbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Datumlbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Datumlbl.Location = New System.Drawing.Point(6, 91)
        Me.Datumlbl.Name = "Datumlbl"
        Me.Datumlbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Datumlbl.Size = New System.Drawing.Size(105, 21)
        Me.Datumlbl.TabIndex = 6
        Me.Datumlbl.Text = "Datum:"
        '
        'Uhrzeitlbl
        '
        Me.Uhrzeitlbl.BackColor = System.Drawing.SystemColors.Control
        Me.Uhrzeitlbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Uhrzeitlbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Uhrzeitlbl.Location = New System.Drawing.Point(6, 52)
        Me.Uhrzeitlbl.Name = "Uhrzeitlbl"
        Me.Uhrzeitlbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Uhrzeitlbl.Size = New System.Drawing.Size(105, 21)
        Me.Uhrzeitlbl.TabIndex = 5
        Me.Uhrzeitlbl.Text = "Uhrzeit:"
        '
        'AnzdDatensätze
        '
        Me.AnzdDatensätze.BackColor = System.Drawing.SystemColors.Control
        Me.AnzdDatensätze.Cursor = System.Windows.Forms.Cursors.Default
        Me.AnzdDatensätze.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AnzdDatensätze.Location = New System.Drawing.Point(282, 16)
        Me.AnzdDatensätze.Name = "AnzdDatensätze"
        Me.AnzdDatensätze.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AnzdDatensätze.Size = New System.Drawing.Size(81, 21)
        Me.AnzdDatensätze.TabIndex = 3
        Me.AnzdDatensätze.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dut2
        '
        Me.dut2.BackColor = System.Drawing.SystemColors.Control
        Me.dut2.Cursor = System.Windows.Forms.Cursors.Default
        Me.dut2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dut2.Location = New System.Drawing.Point(6, 16)
        Me.dut2.Name = "dut2"
        Me.dut2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dut2.Size = New System.Drawing.Size(189, 21)
        Me.dut2.TabIndex = 2
        Me.dut2.Text = "Datensätze im Speicher:"
        '
        'dut1
        '
        Me.dut1.BackColor = System.Drawing.SystemColors.Control
        Me.dut1.Cursor = System.Windows.Forms.Cursors.Default
        Me.dut1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dut1.Location = New System.Drawing.Point(94, 32)
        Me.dut1.Name = "dut1"
        Me.dut1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dut1.Size = New System.Drawing.Size(162, 21)
        Me.dut1.TabIndex = 1
        Me.dut1.Text = "Serieller Bluetooth Port"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        Me.SerialPort1.Handshake = System.IO.Ports.Handshake.RequestToSend
        Me.SerialPort1.WriteTimeout = 5000
        '
        'DownloadButton
        '
        Me.DownloadButton.Location = New System.Drawing.Point(233, 71)
        Me.DownloadButton.Name = "DownloadButton"
        Me.DownloadButton.Size = New System.Drawing.Size(130, 40)
        Me.DownloadButton.TabIndex = 83
        Me.DownloadButton.Text = "Download Traffic Data"
        Me.DownloadButton.UseVisualStyleBackColor = True
        '
        'Speicher_löschen
        '
        Me.Speicher_löschen.BackColor = System.Drawing.SystemColors.Control
        Me.Speicher_löschen.Checked = True
        Me.Speicher_löschen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Speicher_löschen.Cursor = System.Windows.Forms.Cursors.Default
        Me.Speicher_löschen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Speicher_löschen.Location = New System.Drawing.Point(6, 29)
        Me.Speicher_löschen.Name = "Speicher_löschen"
        Me.Speicher_löschen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Speicher_löschen.Size = New System.Drawing.Size(230, 20)
        Me.Speicher_löschen.TabIndex = 84
        Me.Speicher_löschen.Text = "Nach Datenübertragung Speicher löschen"
        Me.Speicher_löschen.UseVisualStyleBackColor = False
        '
        'ReadSettingsButton
        '
        Me.ReadSettingsButton.Location = New System.Drawing.Point(6, 258)
        Me.ReadSettingsButton.Name = "ReadSettingsButton"
        Me.ReadSettingsButton.Size = New System.Drawing.Size(130, 40)
        Me.ReadSettingsButton.TabIndex = 85
        Me.ReadSettingsButton.Text = "Read Current Status"
        Me.ReadSettingsButton.UseVisualStyleBackColor = True
        '
        'ConnectButton
        '
        Me.ConnectButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ConnectButton.Location = New System.Drawing.Point(233, 71)
        Me.ConnectButton.Name = "ConnectButton"
        Me.ConnectButton.Size = New System.Drawing.Size(130, 40)
        Me.ConnectButton.TabIndex = 88
        Me.ConnectButton.Text = "Connect"
        Me.ConnectButton.UseVisualStyleBackColor = False
        '
        'UploadSettingsButton
        '
        Me.UploadSettingsButton.Location = New System.Drawing.Point(233, 258)
        Me.UploadSettingsButton.Name = "UploadSettingsButton"
        Me.UploadSettingsButton.Size = New System.Drawing.Size(130, 40)
        Me.UploadSettingsButton.TabIndex = 89
        Me.UploadSettingsButton.Text = "Upload Settings"
        Me.UploadSettingsButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DUEProgressBar)
        Me.GroupBox1.Controls.Add(Me.Speicher_löschen)
        Me.GroupBox1.Controls.Add(Me.DownloadButton)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 333)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(385, 117)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Download"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dut2)
        Me.GroupBox2.Controls.Add(Me.AnzdDatensätze)
        Me.GroupBox2.Controls.Add(Me.UploadSettingsButton)
        Me.GroupBox2.Controls.Add(Me.Uhrzeitlbl)
        Me.GroupBox2.Controls.Add(Me.Datumlbl)
        Me.GroupBox2.Controls.Add(Me.Uhrzeit)
        Me.GroupBox2.Controls.Add(Me.ReadSettingsButton)
        Me.GroupBox2.Controls.Add(Me.Datum)
        Me.GroupBox2.Controls.Add(Me.SUlbl)
        Me.GroupBox2.Controls.Add(Me.SNok)
        Me.GroupBox2.Controls.Add(Me.SOlbl)
        Me.GroupBox2.Controls.Add(Me.Bidirekt_CheckBox)
        Me.GroupBox2.Controls.Add(Me.Einheit2lbl)
        Me.GroupBox2.Controls.Add(Me.suok)
        Me.GroupBox2.Controls.Add(Me.Einheit1lbl)
        Me.GroupBox2.Controls.Add(Me.sook)
        Me.GroupBox2.Controls.Add(Me.Timeok)
        Me.GroupBox2.Controls.Add(Me.SO)
        Me.GroupBox2.Controls.Add(Me.dateok)
        Me.GroupBox2.Controls.Add(Me.SU)
        Me.GroupBox2.Location = New System.Drawing.Point(406, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(369, 315)
        Me.GroupBox2.TabIndex = 91
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Settings"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.BTPortlbl)
        Me.GroupBox3.Controls.Add(Me.ComNrBox)
        Me.GroupBox3.Controls.Add(Me.dut1)
        Me.GroupBox3.Controls.Add(Me.ConnectButton)
        Me.GroupBox3.Location = New System.Drawing.Point(406, 333)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(369, 117)
        Me.GroupBox3.TabIndex = 92
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Port Settings"
        '
        'BTPortlbl
        '
        Me.BTPortlbl.BackColor = System.Drawing.SystemColors.Control
        Me.BTPortlbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTPortlbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTPortlbl.Location = New System.Drawing.Point(94, 32)
        Me.BTPortlbl.Name = "BTPortlbl"
        Me.BTPortlbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTPortlbl.Size = New System.Drawing.Size(269, 21)
        Me.BTPortlbl.TabIndex = 1
        Me.BTPortlbl.Text = "Serieller Bluetooth Port"
        '
        'RTextBox1
        '
        Me.RTextBox1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTextBox1.ForeColor = System.Drawing.Color.Blue
        Me.RTextBox1.Location = New System.Drawing.Point(12, 12)
        Me.RTextBox1.Name = "RTextBox1"
        Me.RTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.RTextBox1.Size = New System.Drawing.Size(385, 315)
        Me.RTextBox1.TabIndex = 93
        Me.RTextBox1.Text = ""
        '
        'SR4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(784, 462)
        Me.Controls.Add(Me.RTextBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximumSize = New System.Drawing.Size(800, 500)
        Me.Name = "SR4"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bluetooth Datenübertragung"
        CType(Me.SNok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.suok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Timeok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SerialPort1 As Port
    Friend WithEvents DownloadButton As System.Windows.Forms.Button
    Public WithEvents Speicher_löschen As System.Windows.Forms.CheckBox
    Friend WithEvents ReadSettingsButton As System.Windows.Forms.Button
    Friend WithEvents ConnectButton As System.Windows.Forms.Button
    Friend WithEvents UploadSettingsButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents BTPortlbl As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents RTextBox1 As System.Windows.Forms.RichTextBox
#End Region
End Class
