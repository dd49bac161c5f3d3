<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GR_FC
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
    Public WithEvents SHok As System.Windows.Forms.PictureBox
    Public WithEvents SH100 As System.Windows.Forms.RadioButton
    Public WithEvents SH75 As System.Windows.Forms.RadioButton
    Public WithEvents SHauto As System.Windows.Forms.RadioButton
    Public WithEvents Speicher_löschen As System.Windows.Forms.CheckBox
    Public WithEvents DUEProgressBar As System.Windows.Forms.ProgressBar
    Public WithEvents SNok As System.Windows.Forms.PictureBox
    Public WithEvents Bidirekt_CheckBox As System.Windows.Forms.CheckBox
    Public WithEvents DUE_überspringen As System.Windows.Forms.CheckBox
    Public WithEvents suok As System.Windows.Forms.PictureBox
    Public WithEvents sbok As System.Windows.Forms.PictureBox
    Public WithEvents sook As System.Windows.Forms.PictureBox
    Public WithEvents SO As System.Windows.Forms.TextBox
    Public WithEvents SU As System.Windows.Forms.TextBox
    Public WithEvents memoryok As System.Windows.Forms.PictureBox
    Public WithEvents dateok As System.Windows.Forms.PictureBox
    Public WithEvents Timeok As System.Windows.Forms.PictureBox
    Public WithEvents Timer2 As System.Windows.Forms.Timer
    Public WithEvents StopButton As System.Windows.Forms.Button
    Public CommonDialog1 As System.Windows.Forms.SaveFileDialog
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents StartButton As System.Windows.Forms.Button
    Public WithEvents blinkend As System.Windows.Forms.CheckBox
    Public WithEvents HelligkeitHinweislbl As System.Windows.Forms.Label
    Public WithEvents LEDHelligkeitlbl As System.Windows.Forms.Label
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GR_FC))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComNrBox = New System.Windows.Forms.ComboBox
        Me.SHok = New System.Windows.Forms.PictureBox
        Me.SH100 = New System.Windows.Forms.RadioButton
        Me.SH75 = New System.Windows.Forms.RadioButton
        Me.SHauto = New System.Windows.Forms.RadioButton
        Me.Speicher_löschen = New System.Windows.Forms.CheckBox
        Me.DUEProgressBar = New System.Windows.Forms.ProgressBar
        Me.SNok = New System.Windows.Forms.PictureBox
        Me.Bidirekt_CheckBox = New System.Windows.Forms.CheckBox
        Me.DUE_überspringen = New System.Windows.Forms.CheckBox
        Me.suok = New System.Windows.Forms.PictureBox
        Me.sbok = New System.Windows.Forms.PictureBox
        Me.sook = New System.Windows.Forms.PictureBox
        Me.SO = New System.Windows.Forms.TextBox
        Me.SU = New System.Windows.Forms.TextBox
        Me.memoryok = New System.Windows.Forms.PictureBox
        Me.dateok = New System.Windows.Forms.PictureBox
        Me.Timeok = New System.Windows.Forms.PictureBox
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.StopButton = New System.Windows.Forms.Button
        Me.CommonDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StartButton = New System.Windows.Forms.Button
        Me.blinkend = New System.Windows.Forms.CheckBox
        Me.HelligkeitHinweislbl = New System.Windows.Forms.Label
        Me.LEDHelligkeitlbl = New System.Windows.Forms.Label
        Me.Einheit1lbl = New System.Windows.Forms.Label
        Me.Einheit2lbl = New System.Windows.Forms.Label
        Me.SOlbl = New System.Windows.Forms.Label
        Me.SUlbl = New System.Windows.Forms.Label
        Me.Datum = New System.Windows.Forms.Label
        Me.Uhrzeit = New System.Windows.Forms.Label
        Me.Datumlbl = New System.Windows.Forms.Label
        Me.Uhrzeitlbl = New System.Windows.Forms.Label
        Me.AnzdDatensätze = New System.Windows.Forms.Label
        Me.dut2 = New System.Windows.Forms.Label
        Me.dut1 = New System.Windows.Forms.Label
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SL1OK = New System.Windows.Forms.PictureBox
        Me.SL2OK = New System.Windows.Forms.PictureBox
        Me.SL2 = New System.Windows.Forms.TextBox
        Me.SL1 = New System.Windows.Forms.TextBox
        Me.Einheit3lbl = New System.Windows.Forms.Label
        Me.Einheit4lbl = New System.Windows.Forms.Label
        Me.Schwelle2lbl = New System.Windows.Forms.Label
        Me.Schwelle1lbl = New System.Windows.Forms.Label
        Me.C1B = New System.Windows.Forms.Label
        Me.Blue1lbl = New System.Windows.Forms.Label
        Me.C1G = New System.Windows.Forms.Label
        Me.Green1lbl = New System.Windows.Forms.Label
        Me.C1R = New System.Windows.Forms.Label
        Me.Red1lbl = New System.Windows.Forms.Label
        Me.Clicklbl = New System.Windows.Forms.Label
        Me.PicBoxC1 = New System.Windows.Forms.PictureBox
        Me.C1OK = New System.Windows.Forms.PictureBox
        Me.C1lbl = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.C2OK = New System.Windows.Forms.PictureBox
        Me.C2lbl = New System.Windows.Forms.Label
        Me.C2B = New System.Windows.Forms.Label
        Me.Blue2lbl = New System.Windows.Forms.Label
        Me.C2G = New System.Windows.Forms.Label
        Me.Green2lbl = New System.Windows.Forms.Label
        Me.C2R = New System.Windows.Forms.Label
        Me.Red2lbl = New System.Windows.Forms.Label
        Me.PicBoxC2 = New System.Windows.Forms.PictureBox
        Me.C3OK = New System.Windows.Forms.PictureBox
        Me.C3lbl = New System.Windows.Forms.Label
        Me.C3B = New System.Windows.Forms.Label
        Me.Blue3lbl = New System.Windows.Forms.Label
        Me.C3G = New System.Windows.Forms.Label
        Me.Green3lbl = New System.Windows.Forms.Label
        Me.C3R = New System.Windows.Forms.Label
        Me.Red3lbl = New System.Windows.Forms.Label
        Me.PicBoxC3 = New System.Windows.Forms.PictureBox
        Me.Farbeinstellungenlbl = New System.Windows.Forms.Label
        Me.blsl2ok = New System.Windows.Forms.PictureBox
        Me.Blinken_SL2_CheckBox = New System.Windows.Forms.CheckBox
        CType(Me.SHok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SNok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.suok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoryok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Timeok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SL1OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SL2OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C2OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C3OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBoxC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.blsl2ok, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'SHok
        '
        Me.SHok.BackColor = System.Drawing.SystemColors.Control
        Me.SHok.Cursor = System.Windows.Forms.Cursors.Default
        Me.SHok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SHok.Image = CType(resources.GetObject("SHok.Image"), System.Drawing.Image)
        Me.SHok.Location = New System.Drawing.Point(280, 420)
        Me.SHok.Name = "SHok"
        Me.SHok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SHok.Size = New System.Drawing.Size(33, 33)
        Me.SHok.TabIndex = 31
        Me.SHok.TabStop = False
        Me.SHok.Visible = False
        '
        'SH100
        '
        Me.SH100.BackColor = System.Drawing.SystemColors.Control
        Me.SH100.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SH100.Cursor = System.Windows.Forms.Cursors.Default
        Me.SH100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SH100.Location = New System.Drawing.Point(96, 452)
        Me.SH100.Name = "SH100"
        Me.SH100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SH100.Size = New System.Drawing.Size(152, 21)
        Me.SH100.TabIndex = 30
        Me.SH100.TabStop = True
        Me.SH100.Text = "Permanent 100 %"
        Me.SH100.UseVisualStyleBackColor = False
        '
        'SH75
        '
        Me.SH75.BackColor = System.Drawing.SystemColors.Control
        Me.SH75.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SH75.Cursor = System.Windows.Forms.Cursors.Default
        Me.SH75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SH75.Location = New System.Drawing.Point(96, 476)
        Me.SH75.Name = "SH75"
        Me.SH75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SH75.Size = New System.Drawing.Size(152, 21)
        Me.SH75.TabIndex = 29
        Me.SH75.TabStop = True
        Me.SH75.Text = "Permanent 75 %"
        Me.SH75.UseVisualStyleBackColor = False
        '
        'SHauto
        '
        Me.SHauto.BackColor = System.Drawing.SystemColors.Control
        Me.SHauto.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SHauto.Checked = True
        Me.SHauto.Cursor = System.Windows.Forms.Cursors.Default
        Me.SHauto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SHauto.Location = New System.Drawing.Point(96, 428)
        Me.SHauto.Name = "SHauto"
        Me.SHauto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SHauto.Size = New System.Drawing.Size(152, 21)
        Me.SHauto.TabIndex = 27
        Me.SHauto.TabStop = True
        Me.SHauto.Text = "Automatische Regelung"
        Me.SHauto.UseVisualStyleBackColor = False
        '
        'Speicher_löschen
        '
        Me.Speicher_löschen.BackColor = System.Drawing.SystemColors.Control
        Me.Speicher_löschen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Speicher_löschen.Checked = True
        Me.Speicher_löschen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Speicher_löschen.Cursor = System.Windows.Forms.Cursors.Default
        Me.Speicher_löschen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Speicher_löschen.Location = New System.Drawing.Point(8, 351)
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
        Me.SNok.Location = New System.Drawing.Point(280, 384)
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
        Me.Bidirekt_CheckBox.Location = New System.Drawing.Point(8, 392)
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
        'sbok
        '
        Me.sbok.BackColor = System.Drawing.SystemColors.Control
        Me.sbok.Cursor = System.Windows.Forms.Cursors.Default
        Me.sbok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sbok.Image = CType(resources.GetObject("sbok.Image"), System.Drawing.Image)
        Me.sbok.Location = New System.Drawing.Point(280, 276)
        Me.sbok.Name = "sbok"
        Me.sbok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbok.Size = New System.Drawing.Size(33, 33)
        Me.sbok.TabIndex = 20
        Me.sbok.TabStop = False
        Me.sbok.Visible = False
        '
        'sook
        '
        Me.sook.BackColor = System.Drawing.SystemColors.Control
        Me.sook.Cursor = System.Windows.Forms.Cursors.Default
        Me.sook.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sook.Image = CType(resources.GetObject("sook.Image"), System.Drawing.Image)
        Me.sook.Location = New System.Drawing.Point(280, 240)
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
        Me.SO.Location = New System.Drawing.Point(215, 249)
        Me.SO.MaxLength = 0
        Me.SO.Name = "SO"
        Me.SO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SO.Size = New System.Drawing.Size(33, 20)
        Me.SO.TabIndex = 13
        Me.SO.Text = "200"
        Me.SO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.memoryok.Location = New System.Drawing.Point(280, 348)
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
        Me.StopButton.Location = New System.Drawing.Point(534, 500)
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
        Me.StartButton.Location = New System.Drawing.Point(386, 500)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartButton.Size = New System.Drawing.Size(107, 41)
        Me.StartButton.TabIndex = 0
        Me.StartButton.Text = "START"
        Me.StartButton.UseVisualStyleBackColor = False
        '
        'blinkend
        '
        Me.blinkend.BackColor = System.Drawing.SystemColors.Control
        Me.blinkend.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.blinkend.Checked = True
        Me.blinkend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.blinkend.Cursor = System.Windows.Forms.Cursors.Default
        Me.blinkend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.blinkend.Location = New System.Drawing.Point(8, 275)
        Me.blinkend.Name = "blinkend"
        Me.blinkend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.blinkend.Size = New System.Drawing.Size(240, 34)
        Me.blinkend.TabIndex = 14
        Me.blinkend.Text = "Anzeige blinkend (60% Stromersparnis)"
        Me.blinkend.UseVisualStyleBackColor = False
        '
        'HelligkeitHinweislbl
        '
        Me.HelligkeitHinweislbl.BackColor = System.Drawing.SystemColors.Control
        Me.HelligkeitHinweislbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelligkeitHinweislbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelligkeitHinweislbl.Location = New System.Drawing.Point(8, 500)
        Me.HelligkeitHinweislbl.Name = "HelligkeitHinweislbl"
        Me.HelligkeitHinweislbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelligkeitHinweislbl.Size = New System.Drawing.Size(240, 45)
        Me.HelligkeitHinweislbl.TabIndex = 32
        Me.HelligkeitHinweislbl.Text = "(Automatischer Helligkeitsregelung ermöglicht 50% Stromersparnis im Tagesdurchsch" & _
            "nitt!)"
        '
        'LEDHelligkeitlbl
        '
        Me.LEDHelligkeitlbl.BackColor = System.Drawing.SystemColors.Control
        Me.LEDHelligkeitlbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEDHelligkeitlbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEDHelligkeitlbl.Location = New System.Drawing.Point(8, 431)
        Me.LEDHelligkeitlbl.Name = "LEDHelligkeitlbl"
        Me.LEDHelligkeitlbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEDHelligkeitlbl.Size = New System.Drawing.Size(87, 21)
        Me.LEDHelligkeitlbl.TabIndex = 28
        Me.LEDHelligkeitlbl.Text = "LED - Helligkeit:"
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
        'Einheit2lbl
        '
        Me.Einheit2lbl.BackColor = System.Drawing.SystemColors.Control
        Me.Einheit2lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Einheit2lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Einheit2lbl.Location = New System.Drawing.Point(254, 252)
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
        Me.SOlbl.Location = New System.Drawing.Point(8, 252)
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
        'SL1OK
        '
        Me.SL1OK.BackColor = System.Drawing.SystemColors.Control
        Me.SL1OK.Cursor = System.Windows.Forms.Cursors.Default
        Me.SL1OK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL1OK.Image = CType(resources.GetObject("SL1OK.Image"), System.Drawing.Image)
        Me.SL1OK.Location = New System.Drawing.Point(631, 168)
        Me.SL1OK.Name = "SL1OK"
        Me.SL1OK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SL1OK.Size = New System.Drawing.Size(33, 33)
        Me.SL1OK.TabIndex = 41
        Me.SL1OK.TabStop = False
        Me.SL1OK.Visible = False
        '
        'SL2OK
        '
        Me.SL2OK.BackColor = System.Drawing.SystemColors.Control
        Me.SL2OK.Cursor = System.Windows.Forms.Cursors.Default
        Me.SL2OK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL2OK.Image = CType(resources.GetObject("SL2OK.Image"), System.Drawing.Image)
        Me.SL2OK.Location = New System.Drawing.Point(631, 240)
        Me.SL2OK.Name = "SL2OK"
        Me.SL2OK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SL2OK.Size = New System.Drawing.Size(33, 33)
        Me.SL2OK.TabIndex = 40
        Me.SL2OK.TabStop = False
        Me.SL2OK.Visible = False
        '
        'SL2
        '
        Me.SL2.AcceptsReturn = True
        Me.SL2.BackColor = System.Drawing.SystemColors.Window
        Me.SL2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SL2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SL2.Location = New System.Drawing.Point(566, 249)
        Me.SL2.MaxLength = 0
        Me.SL2.Name = "SL2"
        Me.SL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SL2.Size = New System.Drawing.Size(33, 20)
        Me.SL2.TabIndex = 35
        Me.SL2.Text = "55"
        Me.SL2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SL1
        '
        Me.SL1.AcceptsReturn = True
        Me.SL1.BackColor = System.Drawing.SystemColors.Window
        Me.SL1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SL1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SL1.Location = New System.Drawing.Point(566, 177)
        Me.SL1.MaxLength = 0
        Me.SL1.Name = "SL1"
        Me.SL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SL1.Size = New System.Drawing.Size(33, 20)
        Me.SL1.TabIndex = 34
        Me.SL1.Text = "50"
        Me.SL1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Einheit3lbl
        '
        Me.Einheit3lbl.BackColor = System.Drawing.SystemColors.Control
        Me.Einheit3lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Einheit3lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Einheit3lbl.Location = New System.Drawing.Point(605, 180)
        Me.Einheit3lbl.Name = "Einheit3lbl"
        Me.Einheit3lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Einheit3lbl.Size = New System.Drawing.Size(33, 17)
        Me.Einheit3lbl.TabIndex = 39
        Me.Einheit3lbl.Text = "km/h"
        '
        'Einheit4lbl
        '
        Me.Einheit4lbl.BackColor = System.Drawing.SystemColors.Control
        Me.Einheit4lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Einheit4lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Einheit4lbl.Location = New System.Drawing.Point(605, 252)
        Me.Einheit4lbl.Name = "Einheit4lbl"
        Me.Einheit4lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Einheit4lbl.Size = New System.Drawing.Size(33, 17)
        Me.Einheit4lbl.TabIndex = 38
        Me.Einheit4lbl.Text = "km/h"
        '
        'Schwelle2lbl
        '
        Me.Schwelle2lbl.BackColor = System.Drawing.SystemColors.Control
        Me.Schwelle2lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Schwelle2lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Schwelle2lbl.Location = New System.Drawing.Point(359, 252)
        Me.Schwelle2lbl.Name = "Schwelle2lbl"
        Me.Schwelle2lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Schwelle2lbl.Size = New System.Drawing.Size(181, 21)
        Me.Schwelle2lbl.TabIndex = 37
        Me.Schwelle2lbl.Text = "Schwelle 2:"
        '
        'Schwelle1lbl
        '
        Me.Schwelle1lbl.BackColor = System.Drawing.SystemColors.Control
        Me.Schwelle1lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Schwelle1lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Schwelle1lbl.Location = New System.Drawing.Point(359, 180)
        Me.Schwelle1lbl.Name = "Schwelle1lbl"
        Me.Schwelle1lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Schwelle1lbl.Size = New System.Drawing.Size(185, 21)
        Me.Schwelle1lbl.TabIndex = 36
        Me.Schwelle1lbl.Text = "Schwelle 1:"
        '
        'C1B
        '
        Me.C1B.Location = New System.Drawing.Point(539, 155)
        Me.C1B.Name = "C1B"
        Me.C1B.Size = New System.Drawing.Size(25, 13)
        Me.C1B.TabIndex = 49
        Me.C1B.Text = "000"
        Me.C1B.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Blue1lbl
        '
        Me.Blue1lbl.AutoSize = True
        Me.Blue1lbl.Location = New System.Drawing.Point(500, 155)
        Me.Blue1lbl.Name = "Blue1lbl"
        Me.Blue1lbl.Size = New System.Drawing.Size(31, 14)
        Me.Blue1lbl.TabIndex = 48
        Me.Blue1lbl.Text = "Blue:"
        '
        'C1G
        '
        Me.C1G.Location = New System.Drawing.Point(539, 141)
        Me.C1G.Name = "C1G"
        Me.C1G.Size = New System.Drawing.Size(25, 13)
        Me.C1G.TabIndex = 47
        Me.C1G.Text = "255"
        Me.C1G.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Green1lbl
        '
        Me.Green1lbl.AutoSize = True
        Me.Green1lbl.Location = New System.Drawing.Point(500, 141)
        Me.Green1lbl.Name = "Green1lbl"
        Me.Green1lbl.Size = New System.Drawing.Size(40, 14)
        Me.Green1lbl.TabIndex = 46
        Me.Green1lbl.Text = "Green:"
        '
        'C1R
        '
        Me.C1R.Location = New System.Drawing.Point(539, 127)
        Me.C1R.Name = "C1R"
        Me.C1R.Size = New System.Drawing.Size(25, 13)
        Me.C1R.TabIndex = 45
        Me.C1R.Text = "000"
        Me.C1R.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Red1lbl
        '
        Me.Red1lbl.AutoSize = True
        Me.Red1lbl.Location = New System.Drawing.Point(500, 127)
        Me.Red1lbl.Name = "Red1lbl"
        Me.Red1lbl.Size = New System.Drawing.Size(29, 14)
        Me.Red1lbl.TabIndex = 44
        Me.Red1lbl.Text = "Red:"
        '
        'Clicklbl
        '
        Me.Clicklbl.AutoSize = True
        Me.Clicklbl.Location = New System.Drawing.Point(500, 103)
        Me.Clicklbl.Name = "Clicklbl"
        Me.Clicklbl.Size = New System.Drawing.Size(131, 14)
        Me.Clicklbl.TabIndex = 43
        Me.Clicklbl.Text = "(Click on Color to change)"
        '
        'PicBoxC1
        '
        Me.PicBoxC1.BackColor = System.Drawing.Color.Lime
        Me.PicBoxC1.Location = New System.Drawing.Point(566, 132)
        Me.PicBoxC1.Name = "PicBoxC1"
        Me.PicBoxC1.Size = New System.Drawing.Size(33, 33)
        Me.PicBoxC1.TabIndex = 42
        Me.PicBoxC1.TabStop = False
        '
        'C1OK
        '
        Me.C1OK.BackColor = System.Drawing.SystemColors.Control
        Me.C1OK.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1OK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C1OK.Image = CType(resources.GetObject("C1OK.Image"), System.Drawing.Image)
        Me.C1OK.Location = New System.Drawing.Point(631, 132)
        Me.C1OK.Name = "C1OK"
        Me.C1OK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C1OK.Size = New System.Drawing.Size(33, 33)
        Me.C1OK.TabIndex = 53
        Me.C1OK.TabStop = False
        Me.C1OK.Visible = False
        '
        'C1lbl
        '
        Me.C1lbl.BackColor = System.Drawing.SystemColors.Control
        Me.C1lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C1lbl.Location = New System.Drawing.Point(359, 132)
        Me.C1lbl.Name = "C1lbl"
        Me.C1lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C1lbl.Size = New System.Drawing.Size(134, 33)
        Me.C1lbl.TabIndex = 51
        Me.C1lbl.Text = "Farbe bis Schwelle 1:"
        Me.C1lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C2OK
        '
        Me.C2OK.BackColor = System.Drawing.SystemColors.Control
        Me.C2OK.Cursor = System.Windows.Forms.Cursors.Default
        Me.C2OK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C2OK.Image = CType(resources.GetObject("C2OK.Image"), System.Drawing.Image)
        Me.C2OK.Location = New System.Drawing.Point(631, 204)
        Me.C2OK.Name = "C2OK"
        Me.C2OK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C2OK.Size = New System.Drawing.Size(33, 33)
        Me.C2OK.TabIndex = 62
        Me.C2OK.TabStop = False
        Me.C2OK.Visible = False
        '
        'C2lbl
        '
        Me.C2lbl.BackColor = System.Drawing.SystemColors.Control
        Me.C2lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.C2lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C2lbl.Location = New System.Drawing.Point(359, 199)
        Me.C2lbl.Name = "C2lbl"
        Me.C2lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C2lbl.Size = New System.Drawing.Size(122, 42)
        Me.C2lbl.TabIndex = 61
        Me.C2lbl.Text = "Farbe über Schwelle 1 bis Schwelle 2:"
        Me.C2lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C2B
        '
        Me.C2B.Location = New System.Drawing.Point(539, 227)
        Me.C2B.Name = "C2B"
        Me.C2B.Size = New System.Drawing.Size(25, 14)
        Me.C2B.TabIndex = 60
        Me.C2B.Text = "000"
        Me.C2B.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Blue2lbl
        '
        Me.Blue2lbl.AutoSize = True
        Me.Blue2lbl.Location = New System.Drawing.Point(500, 227)
        Me.Blue2lbl.Name = "Blue2lbl"
        Me.Blue2lbl.Size = New System.Drawing.Size(31, 14)
        Me.Blue2lbl.TabIndex = 59
        Me.Blue2lbl.Text = "Blue:"
        '
        'C2G
        '
        Me.C2G.Location = New System.Drawing.Point(539, 213)
        Me.C2G.Name = "C2G"
        Me.C2G.Size = New System.Drawing.Size(25, 14)
        Me.C2G.TabIndex = 58
        Me.C2G.Text = "255"
        Me.C2G.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Green2lbl
        '
        Me.Green2lbl.AutoSize = True
        Me.Green2lbl.Location = New System.Drawing.Point(500, 213)
        Me.Green2lbl.Name = "Green2lbl"
        Me.Green2lbl.Size = New System.Drawing.Size(40, 14)
        Me.Green2lbl.TabIndex = 57
        Me.Green2lbl.Text = "Green:"
        '
        'C2R
        '
        Me.C2R.Location = New System.Drawing.Point(539, 199)
        Me.C2R.Name = "C2R"
        Me.C2R.Size = New System.Drawing.Size(25, 14)
        Me.C2R.TabIndex = 56
        Me.C2R.Text = "255"
        Me.C2R.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Red2lbl
        '
        Me.Red2lbl.AutoSize = True
        Me.Red2lbl.Location = New System.Drawing.Point(500, 199)
        Me.Red2lbl.Name = "Red2lbl"
        Me.Red2lbl.Size = New System.Drawing.Size(29, 14)
        Me.Red2lbl.TabIndex = 55
        Me.Red2lbl.Text = "Red:"
        '
        'PicBoxC2
        '
        Me.PicBoxC2.BackColor = System.Drawing.Color.Yellow
        Me.PicBoxC2.Location = New System.Drawing.Point(566, 204)
        Me.PicBoxC2.Name = "PicBoxC2"
        Me.PicBoxC2.Size = New System.Drawing.Size(33, 33)
        Me.PicBoxC2.TabIndex = 54
        Me.PicBoxC2.TabStop = False
        '
        'C3OK
        '
        Me.C3OK.BackColor = System.Drawing.SystemColors.Control
        Me.C3OK.Cursor = System.Windows.Forms.Cursors.Default
        Me.C3OK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C3OK.Image = CType(resources.GetObject("C3OK.Image"), System.Drawing.Image)
        Me.C3OK.Location = New System.Drawing.Point(631, 276)
        Me.C3OK.Name = "C3OK"
        Me.C3OK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C3OK.Size = New System.Drawing.Size(33, 33)
        Me.C3OK.TabIndex = 71
        Me.C3OK.TabStop = False
        Me.C3OK.Visible = False
        '
        'C3lbl
        '
        Me.C3lbl.BackColor = System.Drawing.SystemColors.Control
        Me.C3lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.C3lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C3lbl.Location = New System.Drawing.Point(359, 276)
        Me.C3lbl.Name = "C3lbl"
        Me.C3lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C3lbl.Size = New System.Drawing.Size(134, 33)
        Me.C3lbl.TabIndex = 70
        Me.C3lbl.Text = "Farbe über Schwelle 2:"
        Me.C3lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C3B
        '
        Me.C3B.Location = New System.Drawing.Point(539, 299)
        Me.C3B.Name = "C3B"
        Me.C3B.Size = New System.Drawing.Size(25, 14)
        Me.C3B.TabIndex = 69
        Me.C3B.Text = "000"
        Me.C3B.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Blue3lbl
        '
        Me.Blue3lbl.AutoSize = True
        Me.Blue3lbl.Location = New System.Drawing.Point(500, 299)
        Me.Blue3lbl.Name = "Blue3lbl"
        Me.Blue3lbl.Size = New System.Drawing.Size(31, 14)
        Me.Blue3lbl.TabIndex = 68
        Me.Blue3lbl.Text = "Blue:"
        '
        'C3G
        '
        Me.C3G.Location = New System.Drawing.Point(539, 285)
        Me.C3G.Name = "C3G"
        Me.C3G.Size = New System.Drawing.Size(25, 14)
        Me.C3G.TabIndex = 67
        Me.C3G.Text = "000"
        Me.C3G.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Green3lbl
        '
        Me.Green3lbl.AutoSize = True
        Me.Green3lbl.Location = New System.Drawing.Point(500, 285)
        Me.Green3lbl.Name = "Green3lbl"
        Me.Green3lbl.Size = New System.Drawing.Size(40, 14)
        Me.Green3lbl.TabIndex = 66
        Me.Green3lbl.Text = "Green:"
        '
        'C3R
        '
        Me.C3R.Location = New System.Drawing.Point(539, 271)
        Me.C3R.Name = "C3R"
        Me.C3R.Size = New System.Drawing.Size(25, 14)
        Me.C3R.TabIndex = 65
        Me.C3R.Text = "255"
        Me.C3R.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Red3lbl
        '
        Me.Red3lbl.AutoSize = True
        Me.Red3lbl.Location = New System.Drawing.Point(500, 271)
        Me.Red3lbl.Name = "Red3lbl"
        Me.Red3lbl.Size = New System.Drawing.Size(29, 14)
        Me.Red3lbl.TabIndex = 64
        Me.Red3lbl.Text = "Red:"
        '
        'PicBoxC3
        '
        Me.PicBoxC3.BackColor = System.Drawing.Color.Red
        Me.PicBoxC3.Location = New System.Drawing.Point(566, 276)
        Me.PicBoxC3.Name = "PicBoxC3"
        Me.PicBoxC3.Size = New System.Drawing.Size(33, 33)
        Me.PicBoxC3.TabIndex = 63
        Me.PicBoxC3.TabStop = False
        '
        'Farbeinstellungenlbl
        '
        Me.Farbeinstellungenlbl.AutoSize = True
        Me.Farbeinstellungenlbl.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Farbeinstellungenlbl.Location = New System.Drawing.Point(358, 65)
        Me.Farbeinstellungenlbl.Name = "Farbeinstellungenlbl"
        Me.Farbeinstellungenlbl.Size = New System.Drawing.Size(165, 22)
        Me.Farbeinstellungenlbl.TabIndex = 72
        Me.Farbeinstellungenlbl.Text = "Farbeinstellungen:"
        '
        'blsl2ok
        '
        Me.blsl2ok.BackColor = System.Drawing.SystemColors.Control
        Me.blsl2ok.Cursor = System.Windows.Forms.Cursors.Default
        Me.blsl2ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.blsl2ok.Image = CType(resources.GetObject("blsl2ok.Image"), System.Drawing.Image)
        Me.blsl2ok.Location = New System.Drawing.Point(280, 312)
        Me.blsl2ok.Name = "blsl2ok"
        Me.blsl2ok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.blsl2ok.Size = New System.Drawing.Size(33, 33)
        Me.blsl2ok.TabIndex = 74
        Me.blsl2ok.TabStop = False
        Me.blsl2ok.Visible = False
        '
        'Blinken_SL2_CheckBox
        '
        Me.Blinken_SL2_CheckBox.BackColor = System.Drawing.SystemColors.Control
        Me.Blinken_SL2_CheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Blinken_SL2_CheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.Blinken_SL2_CheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Blinken_SL2_CheckBox.Location = New System.Drawing.Point(8, 316)
        Me.Blinken_SL2_CheckBox.Name = "Blinken_SL2_CheckBox"
        Me.Blinken_SL2_CheckBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Blinken_SL2_CheckBox.Size = New System.Drawing.Size(240, 21)
        Me.Blinken_SL2_CheckBox.TabIndex = 73
        Me.Blinken_SL2_CheckBox.Text = "Blinken nur über Schwelle 2"
        Me.Blinken_SL2_CheckBox.UseVisualStyleBackColor = False
        Me.Blinken_SL2_CheckBox.Visible = False
        '
        'GR_FC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(698, 557)
        Me.Controls.Add(Me.blsl2ok)
        Me.Controls.Add(Me.Blinken_SL2_CheckBox)
        Me.Controls.Add(Me.Farbeinstellungenlbl)
        Me.Controls.Add(Me.C3OK)
        Me.Controls.Add(Me.C3lbl)
        Me.Controls.Add(Me.C3B)
        Me.Controls.Add(Me.Blue3lbl)
        Me.Controls.Add(Me.C3G)
        Me.Controls.Add(Me.Green3lbl)
        Me.Controls.Add(Me.C3R)
        Me.Controls.Add(Me.Red3lbl)
        Me.Controls.Add(Me.PicBoxC3)
        Me.Controls.Add(Me.C2OK)
        Me.Controls.Add(Me.C2lbl)
        Me.Controls.Add(Me.C2B)
        Me.Controls.Add(Me.Blue2lbl)
        Me.Controls.Add(Me.C2G)
        Me.Controls.Add(Me.Green2lbl)
        Me.Controls.Add(Me.C2R)
        Me.Controls.Add(Me.Red2lbl)
        Me.Controls.Add(Me.PicBoxC2)
        Me.Controls.Add(Me.C1OK)
        Me.Controls.Add(Me.C1lbl)
        Me.Controls.Add(Me.C1B)
        Me.Controls.Add(Me.Blue1lbl)
        Me.Controls.Add(Me.C1G)
        Me.Controls.Add(Me.Green1lbl)
        Me.Controls.Add(Me.C1R)
        Me.Controls.Add(Me.Red1lbl)
        Me.Controls.Add(Me.Clicklbl)
        Me.Controls.Add(Me.PicBoxC1)
        Me.Controls.Add(Me.SL1OK)
        Me.Controls.Add(Me.SL2OK)
        Me.Controls.Add(Me.SL2)
        Me.Controls.Add(Me.SL1)
        Me.Controls.Add(Me.Einheit3lbl)
        Me.Controls.Add(Me.Einheit4lbl)
        Me.Controls.Add(Me.Schwelle2lbl)
        Me.Controls.Add(Me.Schwelle1lbl)
        Me.Controls.Add(Me.ComNrBox)
        Me.Controls.Add(Me.SHok)
        Me.Controls.Add(Me.SH100)
        Me.Controls.Add(Me.SH75)
        Me.Controls.Add(Me.SHauto)
        Me.Controls.Add(Me.Speicher_löschen)
        Me.Controls.Add(Me.DUEProgressBar)
        Me.Controls.Add(Me.SNok)
        Me.Controls.Add(Me.Bidirekt_CheckBox)
        Me.Controls.Add(Me.DUE_überspringen)
        Me.Controls.Add(Me.suok)
        Me.Controls.Add(Me.sbok)
        Me.Controls.Add(Me.sook)
        Me.Controls.Add(Me.SO)
        Me.Controls.Add(Me.SU)
        Me.Controls.Add(Me.memoryok)
        Me.Controls.Add(Me.dateok)
        Me.Controls.Add(Me.Timeok)
        Me.Controls.Add(Me.StopButton)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.blinkend)
        Me.Controls.Add(Me.HelligkeitHinweislbl)
        Me.Controls.Add(Me.LEDHelligkeitlbl)
        Me.Controls.Add(Me.Einheit1lbl)
        Me.Controls.Add(Me.Einheit2lbl)
        Me.Controls.Add(Me.SOlbl)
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
        Me.MaximumSize = New System.Drawing.Size(714, 595)
        Me.Name = "GR_FC"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bluetooth Datenübertragung für GR32FC / GR42FC"
        CType(Me.SHok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SNok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.suok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoryok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Timeok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SL1OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SL2OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C2OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C3OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBoxC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.blsl2ok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Public WithEvents SL1OK As System.Windows.Forms.PictureBox
    Public WithEvents SL2OK As System.Windows.Forms.PictureBox
    Public WithEvents SL2 As System.Windows.Forms.TextBox
    Public WithEvents SL1 As System.Windows.Forms.TextBox
    Public WithEvents Einheit3lbl As System.Windows.Forms.Label
    Public WithEvents Einheit4lbl As System.Windows.Forms.Label
    Public WithEvents Schwelle2lbl As System.Windows.Forms.Label
    Public WithEvents Schwelle1lbl As System.Windows.Forms.Label
    Friend WithEvents C1B As System.Windows.Forms.Label
    Friend WithEvents Blue1lbl As System.Windows.Forms.Label
    Friend WithEvents C1G As System.Windows.Forms.Label
    Friend WithEvents Green1lbl As System.Windows.Forms.Label
    Friend WithEvents C1R As System.Windows.Forms.Label
    Friend WithEvents Red1lbl As System.Windows.Forms.Label
    Friend WithEvents Clicklbl As System.Windows.Forms.Label
    Friend WithEvents PicBoxC1 As System.Windows.Forms.PictureBox
    Public WithEvents C1OK As System.Windows.Forms.PictureBox
    Public WithEvents C1lbl As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Public WithEvents C2OK As System.Windows.Forms.PictureBox
    Public WithEvents C2lbl As System.Windows.Forms.Label
    Friend WithEvents C2B As System.Windows.Forms.Label
    Friend WithEvents Blue2lbl As System.Windows.Forms.Label
    Friend WithEvents C2G As System.Windows.Forms.Label
    Friend WithEvents Green2lbl As System.Windows.Forms.Label
    Friend WithEvents C2R As System.Windows.Forms.Label
    Friend WithEvents Red2lbl As System.Windows.Forms.Label
    Friend WithEvents PicBoxC2 As System.Windows.Forms.PictureBox
    Public WithEvents C3OK As System.Windows.Forms.PictureBox
    Public WithEvents C3lbl As System.Windows.Forms.Label
    Friend WithEvents C3B As System.Windows.Forms.Label
    Friend WithEvents Blue3lbl As System.Windows.Forms.Label
    Friend WithEvents C3G As System.Windows.Forms.Label
    Friend WithEvents Green3lbl As System.Windows.Forms.Label
    Friend WithEvents C3R As System.Windows.Forms.Label
    Friend WithEvents Red3lbl As System.Windows.Forms.Label
    Friend WithEvents PicBoxC3 As System.Windows.Forms.PictureBox
    Friend WithEvents Farbeinstellungenlbl As System.Windows.Forms.Label
    Public WithEvents blsl2ok As System.Windows.Forms.PictureBox
    Public WithEvents Blinken_SL2_CheckBox As System.Windows.Forms.CheckBox
#End Region
End Class
