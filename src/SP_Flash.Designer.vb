<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SP_Flash
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents ComNrBox As System.Windows.Forms.ComboBox
	Public WithEvents Speicher_löschen As System.Windows.Forms.CheckBox
	Public WithEvents DUEProgressBar As System.Windows.Forms.ProgressBar
	Public WithEvents SNok As System.Windows.Forms.PictureBox
	Public WithEvents Bidirekt_CheckBox As System.Windows.Forms.CheckBox
	Public WithEvents DUE_überspringen As System.Windows.Forms.CheckBox
	Public WithEvents suok As System.Windows.Forms.PictureBox
	Public WithEvents SU As System.Windows.Forms.TextBox
	Public WithEvents memoryok As System.Windows.Forms.PictureBox
	Public WithEvents dateok As System.Windows.Forms.PictureBox
	Public WithEvents Timeok As System.Windows.Forms.PictureBox
	Public WithEvents Timer2 As System.Windows.Forms.Timer
	Public WithEvents StopButton As System.Windows.Forms.Button
	Public CommonDialog1 As System.Windows.Forms.SaveFileDialog
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents StartButton As System.Windows.Forms.Button
	Public WithEvents Einheit1lbl As System.Windows.Forms.Label
	Public WithEvents SUlbl As System.Windows.Forms.Label
	Public WithEvents Datum As System.Windows.Forms.Label
	Public WithEvents Uhrzeit As System.Windows.Forms.Label
	Public WithEvents Datumlbl As System.Windows.Forms.Label
	Public WithEvents Uhrzeitlbl As System.Windows.Forms.Label
	Public WithEvents AnzdDatensätze As System.Windows.Forms.Label
	Public WithEvents dut2 As System.Windows.Forms.Label
	Public WithEvents dut1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SP_Flash))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComNrBox = New System.Windows.Forms.ComboBox()
        Me.Speicher_löschen = New System.Windows.Forms.CheckBox()
        Me.DUEProgressBar = New System.Windows.Forms.ProgressBar()
        Me.SNok = New System.Windows.Forms.PictureBox()
        Me.Bidirekt_CheckBox = New System.Windows.Forms.CheckBox()
        Me.DUE_überspringen = New System.Windows.Forms.CheckBox()
        Me.suok = New System.Windows.Forms.PictureBox()
        Me.SU = New System.Windows.Forms.TextBox()
        Me.memoryok = New System.Windows.Forms.PictureBox()
        Me.dateok = New System.Windows.Forms.PictureBox()
        Me.Timeok = New System.Windows.Forms.PictureBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.StopButton = New System.Windows.Forms.Button()
        Me.CommonDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StartButton = New System.Windows.Forms.Button()
        Me.Einheit1lbl = New System.Windows.Forms.Label()
        Me.SUlbl = New System.Windows.Forms.Label()
        Me.Datum = New System.Windows.Forms.Label()
        Me.Uhrzeit = New System.Windows.Forms.Label()
        Me.Datumlbl = New System.Windows.Forms.Label()
        Me.Uhrzeitlbl = New System.Windows.Forms.Label()
        Me.AnzdDatensätze = New System.Windows.Forms.Label()
        Me.dut2 = New System.Windows.Forms.Label()
        Me.dut1 = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        CType(Me.SNok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.suok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoryok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Timeok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComNrBox
        '
        Me.ComNrBox.BackColor = System.Drawing.SystemColors.Window
        Me.ComNrBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComNrBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComNrBox.Location = New System.Drawing.Point(224, 36)
        Me.ComNrBox.Name = "ComNrBox"
        Me.ComNrBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComNrBox.Size = New System.Drawing.Size(81, 22)
        Me.ComNrBox.TabIndex = 33
        Me.ComNrBox.Text = "Combo1"
        '
        'Speicher_löschen
        '
        Me.Speicher_löschen.BackColor = System.Drawing.SystemColors.Control
        Me.Speicher_löschen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Speicher_löschen.Checked = True
        Me.Speicher_löschen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Speicher_löschen.Cursor = System.Windows.Forms.Cursors.Default
        Me.Speicher_löschen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Speicher_löschen.Location = New System.Drawing.Point(8, 255)
        Me.Speicher_löschen.Name = "Speicher_löschen"
        Me.Speicher_löschen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Speicher_löschen.Size = New System.Drawing.Size(240, 21)
        Me.Speicher_löschen.TabIndex = 26
        Me.Speicher_löschen.Text = "Speicher löschen"
        Me.Speicher_löschen.UseVisualStyleBackColor = False
        '
        'DUEProgressBar
        '
        Me.DUEProgressBar.Location = New System.Drawing.Point(11, 100)
        Me.DUEProgressBar.Name = "DUEProgressBar"
        Me.DUEProgressBar.Size = New System.Drawing.Size(302, 17)
        Me.DUEProgressBar.TabIndex = 25
        Me.DUEProgressBar.Visible = False
        '
        'SNok
        '
        Me.SNok.BackColor = System.Drawing.SystemColors.Control
        Me.SNok.Cursor = System.Windows.Forms.Cursors.Default
        Me.SNok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SNok.Image = CType(resources.GetObject("SNok.Image"), System.Drawing.Image)
        Me.SNok.Location = New System.Drawing.Point(280, 279)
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
        Me.Bidirekt_CheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.Bidirekt_CheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Bidirekt_CheckBox.Location = New System.Drawing.Point(8, 287)
        Me.Bidirekt_CheckBox.Name = "Bidirekt_CheckBox"
        Me.Bidirekt_CheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Bidirekt_CheckBox.Size = New System.Drawing.Size(240, 21)
        Me.Bidirekt_CheckBox.TabIndex = 23
        Me.Bidirekt_CheckBox.Text = "Bidirektionale Datenerfassung"
        Me.Bidirekt_CheckBox.UseVisualStyleBackColor = False
        '
        'DUE_überspringen
        '
        Me.DUE_überspringen.BackColor = System.Drawing.SystemColors.Control
        Me.DUE_überspringen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DUE_überspringen.Cursor = System.Windows.Forms.Cursors.Default
        Me.DUE_überspringen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DUE_überspringen.Location = New System.Drawing.Point(8, 4)
        Me.DUE_überspringen.Name = "DUE_überspringen"
        Me.DUE_überspringen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DUE_überspringen.Size = New System.Drawing.Size(297, 25)
        Me.DUE_überspringen.TabIndex = 22
        Me.DUE_überspringen.Text = "Datenübertragung überspringen"
        Me.DUE_überspringen.UseVisualStyleBackColor = False
        '
        'suok
        '
        Me.suok.BackColor = System.Drawing.SystemColors.Control
        Me.suok.Cursor = System.Windows.Forms.Cursors.Default
        Me.suok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.suok.Image = CType(resources.GetObject("suok.Image"), System.Drawing.Image)
        Me.suok.Location = New System.Drawing.Point(280, 204)
        Me.suok.Name = "suok"
        Me.suok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.suok.Size = New System.Drawing.Size(33, 33)
        Me.suok.TabIndex = 21
        Me.suok.TabStop = False
        Me.suok.Visible = False
        '
        'SU
        '
        Me.SU.AcceptsReturn = True
        Me.SU.BackColor = System.Drawing.SystemColors.Window
        Me.SU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SU.Location = New System.Drawing.Point(215, 213)
        Me.SU.MaxLength = 0
        Me.SU.Name = "SU"
        Me.SU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SU.Size = New System.Drawing.Size(33, 20)
        Me.SU.TabIndex = 12
        Me.SU.Text = "0"
        Me.SU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'memoryok
        '
        Me.memoryok.BackColor = System.Drawing.SystemColors.Control
        Me.memoryok.Cursor = System.Windows.Forms.Cursors.Default
        Me.memoryok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.memoryok.Image = CType(resources.GetObject("memoryok.Image"), System.Drawing.Image)
        Me.memoryok.Location = New System.Drawing.Point(280, 243)
        Me.memoryok.Name = "memoryok"
        Me.memoryok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.memoryok.Size = New System.Drawing.Size(33, 33)
        Me.memoryok.TabIndex = 11
        Me.memoryok.TabStop = False
        Me.memoryok.Visible = False
        '
        'dateok
        '
        Me.dateok.BackColor = System.Drawing.SystemColors.Control
        Me.dateok.Cursor = System.Windows.Forms.Cursors.Default
        Me.dateok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dateok.Image = CType(resources.GetObject("dateok.Image"), System.Drawing.Image)
        Me.dateok.Location = New System.Drawing.Point(280, 168)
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
        Me.Timeok.Location = New System.Drawing.Point(280, 132)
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
        'StopButton
        '
        Me.StopButton.BackColor = System.Drawing.SystemColors.Control
        Me.StopButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.StopButton.Enabled = False
        Me.StopButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StopButton.Location = New System.Drawing.Point(184, 335)
        Me.StopButton.Name = "StopButton"
        Me.StopButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StopButton.Size = New System.Drawing.Size(107, 41)
        Me.StopButton.TabIndex = 4
        Me.StopButton.Text = "Abbrechen"
        Me.StopButton.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'StartButton
        '
        Me.StartButton.BackColor = System.Drawing.SystemColors.Control
        Me.StartButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.StartButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StartButton.Location = New System.Drawing.Point(36, 335)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartButton.Size = New System.Drawing.Size(107, 41)
        Me.StartButton.TabIndex = 0
        Me.StartButton.Text = "START"
        Me.StartButton.UseVisualStyleBackColor = False
        '
        'Einheit1lbl
        '
        Me.Einheit1lbl.BackColor = System.Drawing.SystemColors.Control
        Me.Einheit1lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Einheit1lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Einheit1lbl.Location = New System.Drawing.Point(254, 216)
        Me.Einheit1lbl.Name = "Einheit1lbl"
        Me.Einheit1lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Einheit1lbl.Size = New System.Drawing.Size(33, 17)
        Me.Einheit1lbl.TabIndex = 18
        Me.Einheit1lbl.Text = "km/h"
        '
        'SUlbl
        '
        Me.SUlbl.BackColor = System.Drawing.SystemColors.Control
        Me.SUlbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.SUlbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SUlbl.Location = New System.Drawing.Point(8, 216)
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
        Me.Datum.Location = New System.Drawing.Point(136, 180)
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
        Me.Uhrzeit.Location = New System.Drawing.Point(136, 144)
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
        Me.Datumlbl.Location = New System.Drawing.Point(8, 180)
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
        Me.Uhrzeitlbl.Location = New System.Drawing.Point(8, 144)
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
        Me.AnzdDatensätze.Location = New System.Drawing.Point(224, 72)
        Me.AnzdDatensätze.Name = "AnzdDatensätze"
        Me.AnzdDatensätze.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AnzdDatensätze.Size = New System.Drawing.Size(81, 21)
        Me.AnzdDatensätze.TabIndex = 3
        Me.AnzdDatensätze.Text = "?"
        Me.AnzdDatensätze.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.AnzdDatensätze.Visible = False
        '
        'dut2
        '
        Me.dut2.BackColor = System.Drawing.SystemColors.Control
        Me.dut2.Cursor = System.Windows.Forms.Cursors.Default
        Me.dut2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dut2.Location = New System.Drawing.Point(8, 72)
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
        Me.dut1.Location = New System.Drawing.Point(8, 40)
        Me.dut1.Name = "dut1"
        Me.dut1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dut1.Size = New System.Drawing.Size(210, 21)
        Me.dut1.TabIndex = 1
        Me.dut1.Text = "Serieller Bluetooth Anschluß an COM:"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        Me.SerialPort1.Handshake = System.IO.Ports.Handshake.RequestToSend
        Me.SerialPort1.WriteTimeout = 5000
        '
        'SP_Flash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(334, 397)
        Me.Controls.Add(Me.ComNrBox)
        Me.Controls.Add(Me.Speicher_löschen)
        Me.Controls.Add(Me.DUEProgressBar)
        Me.Controls.Add(Me.SNok)
        Me.Controls.Add(Me.Bidirekt_CheckBox)
        Me.Controls.Add(Me.DUE_überspringen)
        Me.Controls.Add(Me.suok)
        Me.Controls.Add(Me.SU)
        Me.Controls.Add(Me.memoryok)
        Me.Controls.Add(Me.dateok)
        Me.Controls.Add(Me.Timeok)
        Me.Controls.Add(Me.StopButton)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.Einheit1lbl)
        Me.Controls.Add(Me.SUlbl)
        Me.Controls.Add(Me.Datum)
        Me.Controls.Add(Me.Uhrzeit)
        Me.Controls.Add(Me.Datumlbl)
        Me.Controls.Add(Me.Uhrzeitlbl)
        Me.Controls.Add(Me.AnzdDatensätze)
        Me.Controls.Add(Me.dut2)
        Me.Controls.Add(Me.dut1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximumSize = New System.Drawing.Size(350, 435)
        Me.Name = "SP_Flash"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bluetooth Datenübertragung"
        CType(Me.SNok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.suok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoryok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Timeok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
#End Region
End Class
