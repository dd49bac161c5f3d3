<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectDevice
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectDevice))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.GR_FC_Rbutton = New System.Windows.Forms.RadioButton()
        Me.GR_Matrix4545_Rbutton = New System.Windows.Forms.RadioButton()
        Me.SR4_Rbutton = New System.Windows.Forms.RadioButton()
        Me.SP_Flash_Rbutton = New System.Windows.Forms.RadioButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SP2390FC_Rbutton = New System.Windows.Forms.RadioButton()
        Me.SP2390C_Rbutton = New System.Windows.Forms.RadioButton()
        Me.SP2390S_Rbutton = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SP4568FC_Rbutton = New System.Windows.Forms.RadioButton()
        Me.SP4568C_Rbutton = New System.Windows.Forms.RadioButton()
        Me.GR33C_RButton = New System.Windows.Forms.RadioButton()
        Me.SP4568S_Rbutton = New System.Windows.Forms.RadioButton()
        Me.GR33S_RButton = New System.Windows.Forms.RadioButton()
        Me.GR_C_Rbutton = New System.Windows.Forms.RadioButton()
        Me.GR_S_Rbutton = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SP2368FC_Rbutton = New System.Windows.Forms.RadioButton()
        Me.SP2368C_Rbutton = New System.Windows.Forms.RadioButton()
        Me.SP2368S_Rbutton = New System.Windows.Forms.RadioButton()
        Me.SP1168FC_Rbutton = New System.Windows.Forms.RadioButton()
        Me.SP1168C_Rbutton = New System.Windows.Forms.RadioButton()
        Me.SP1168S_Rbutton = New System.Windows.Forms.RadioButton()
        Me.GR_Matrix4590_Rbutton = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.USButton = New System.Windows.Forms.RadioButton()
        Me.mphButton = New System.Windows.Forms.RadioButton()
        Me.kmhButton = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.SE = New System.Windows.Forms.RadioButton()
        Me.NL = New System.Windows.Forms.RadioButton()
        Me.HU = New System.Windows.Forms.RadioButton()
        Me.IT = New System.Windows.Forms.RadioButton()
        Me.FR = New System.Windows.Forms.RadioButton()
        Me.ES = New System.Windows.Forms.RadioButton()
        Me.EN = New System.Windows.Forms.RadioButton()
        Me.DE = New System.Windows.Forms.RadioButton()
        Me.CZ = New System.Windows.Forms.RadioButton()
        Me.ComNrBox = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Autodetect = New System.Windows.Forms.CheckBox()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(198, 326)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(118, 44)
        Me.OK_Button.TabIndex = 1
        Me.OK_Button.Text = "Connect"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'GR_FC_Rbutton
        '
        Me.GR_FC_Rbutton.AutoSize = True
        Me.GR_FC_Rbutton.Enabled = False
        Me.GR_FC_Rbutton.Location = New System.Drawing.Point(216, 52)
        Me.GR_FC_Rbutton.Name = "GR_FC_Rbutton"
        Me.GR_FC_Rbutton.Size = New System.Drawing.Size(38, 17)
        Me.GR_FC_Rbutton.TabIndex = 2
        Me.GR_FC_Rbutton.Text = "FC"
        Me.GR_FC_Rbutton.UseVisualStyleBackColor = True
        '
        'GR_Matrix4545_Rbutton
        '
        Me.GR_Matrix4545_Rbutton.AutoSize = True
        Me.GR_Matrix4545_Rbutton.Enabled = False
        Me.GR_Matrix4545_Rbutton.Location = New System.Drawing.Point(6, 213)
        Me.GR_Matrix4545_Rbutton.Name = "GR_Matrix4545_Rbutton"
        Me.GR_Matrix4545_Rbutton.Size = New System.Drawing.Size(99, 17)
        Me.GR_Matrix4545_Rbutton.TabIndex = 4
        Me.GR_Matrix4545_Rbutton.Text = "GR Matrix 4545"
        Me.GR_Matrix4545_Rbutton.UseVisualStyleBackColor = True
        '
        'SR4_Rbutton
        '
        Me.SR4_Rbutton.AutoSize = True
        Me.SR4_Rbutton.Enabled = False
        Me.SR4_Rbutton.Location = New System.Drawing.Point(6, 29)
        Me.SR4_Rbutton.Name = "SR4_Rbutton"
        Me.SR4_Rbutton.Size = New System.Drawing.Size(46, 17)
        Me.SR4_Rbutton.TabIndex = 5
        Me.SR4_Rbutton.Text = "SR4"
        Me.SR4_Rbutton.UseVisualStyleBackColor = True
        '
        'SP_Flash_Rbutton
        '
        Me.SP_Flash_Rbutton.AutoSize = True
        Me.SP_Flash_Rbutton.Enabled = False
        Me.SP_Flash_Rbutton.Location = New System.Drawing.Point(6, 98)
        Me.SP_Flash_Rbutton.Name = "SP_Flash_Rbutton"
        Me.SP_Flash_Rbutton.Size = New System.Drawing.Size(111, 17)
        Me.SP_Flash_Rbutton.TabIndex = 6
        Me.SP_Flash_Rbutton.Text = "Speedpacer Flash"
        Me.SP_Flash_Rbutton.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(304, 308)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.SP2390FC_Rbutton)
        Me.TabPage1.Controls.Add(Me.SP2390C_Rbutton)
        Me.TabPage1.Controls.Add(Me.SP2390S_Rbutton)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.SP4568FC_Rbutton)
        Me.TabPage1.Controls.Add(Me.SP4568C_Rbutton)
        Me.TabPage1.Controls.Add(Me.GR33C_RButton)
        Me.TabPage1.Controls.Add(Me.SP4568S_Rbutton)
        Me.TabPage1.Controls.Add(Me.GR33S_RButton)
        Me.TabPage1.Controls.Add(Me.GR_C_Rbutton)
        Me.TabPage1.Controls.Add(Me.GR_S_Rbutton)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.SP2368FC_Rbutton)
        Me.TabPage1.Controls.Add(Me.SP2368C_Rbutton)
        Me.TabPage1.Controls.Add(Me.SP2368S_Rbutton)
        Me.TabPage1.Controls.Add(Me.SP1168FC_Rbutton)
        Me.TabPage1.Controls.Add(Me.SP1168C_Rbutton)
        Me.TabPage1.Controls.Add(Me.SP1168S_Rbutton)
        Me.TabPage1.Controls.Add(Me.GR_Matrix4590_Rbutton)
        Me.TabPage1.Controls.Add(Me.GR_Matrix4545_Rbutton)
        Me.TabPage1.Controls.Add(Me.SP_Flash_Rbutton)
        Me.TabPage1.Controls.Add(Me.SR4_Rbutton)
        Me.TabPage1.Controls.Add(Me.GR_FC_Rbutton)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(296, 282)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Device - Gerät"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Location = New System.Drawing.Point(22, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Speedpacer 2390"
        '
        'SP2390FC_Rbutton
        '
        Me.SP2390FC_Rbutton.AutoSize = True
        Me.SP2390FC_Rbutton.Enabled = False
        Me.SP2390FC_Rbutton.Location = New System.Drawing.Point(216, 167)
        Me.SP2390FC_Rbutton.Name = "SP2390FC_Rbutton"
        Me.SP2390FC_Rbutton.Size = New System.Drawing.Size(38, 17)
        Me.SP2390FC_Rbutton.TabIndex = 29
        Me.SP2390FC_Rbutton.TabStop = True
        Me.SP2390FC_Rbutton.Text = "FC"
        Me.SP2390FC_Rbutton.UseVisualStyleBackColor = True
        '
        'SP2390C_Rbutton
        '
        Me.SP2390C_Rbutton.AutoSize = True
        Me.SP2390C_Rbutton.Enabled = False
        Me.SP2390C_Rbutton.Location = New System.Drawing.Point(178, 167)
        Me.SP2390C_Rbutton.Name = "SP2390C_Rbutton"
        Me.SP2390C_Rbutton.Size = New System.Drawing.Size(32, 17)
        Me.SP2390C_Rbutton.TabIndex = 28
        Me.SP2390C_Rbutton.TabStop = True
        Me.SP2390C_Rbutton.Text = "C"
        Me.SP2390C_Rbutton.UseVisualStyleBackColor = True
        '
        'SP2390S_Rbutton
        '
        Me.SP2390S_Rbutton.AutoSize = True
        Me.SP2390S_Rbutton.Enabled = False
        Me.SP2390S_Rbutton.Location = New System.Drawing.Point(140, 167)
        Me.SP2390S_Rbutton.Name = "SP2390S_Rbutton"
        Me.SP2390S_Rbutton.Size = New System.Drawing.Size(32, 17)
        Me.SP2390S_Rbutton.TabIndex = 27
        Me.SP2390S_Rbutton.TabStop = True
        Me.SP2390S_Rbutton.Text = "S"
        Me.SP2390S_Rbutton.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Enabled = False
        Me.Label7.Location = New System.Drawing.Point(22, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "GR33"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(22, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "GR32 / GR42"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(22, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Speedpacer 4568"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(22, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Speedpacer 2368"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(22, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Speedpacer 1168"
        '
        'SP4568FC_Rbutton
        '
        Me.SP4568FC_Rbutton.AutoSize = True
        Me.SP4568FC_Rbutton.Enabled = False
        Me.SP4568FC_Rbutton.Location = New System.Drawing.Point(216, 190)
        Me.SP4568FC_Rbutton.Name = "SP4568FC_Rbutton"
        Me.SP4568FC_Rbutton.Size = New System.Drawing.Size(38, 17)
        Me.SP4568FC_Rbutton.TabIndex = 22
        Me.SP4568FC_Rbutton.TabStop = True
        Me.SP4568FC_Rbutton.Text = "FC"
        Me.SP4568FC_Rbutton.UseVisualStyleBackColor = True
        '
        'SP4568C_Rbutton
        '
        Me.SP4568C_Rbutton.AutoSize = True
        Me.SP4568C_Rbutton.Enabled = False
        Me.SP4568C_Rbutton.Location = New System.Drawing.Point(178, 190)
        Me.SP4568C_Rbutton.Name = "SP4568C_Rbutton"
        Me.SP4568C_Rbutton.Size = New System.Drawing.Size(32, 17)
        Me.SP4568C_Rbutton.TabIndex = 21
        Me.SP4568C_Rbutton.TabStop = True
        Me.SP4568C_Rbutton.Text = "C"
        Me.SP4568C_Rbutton.UseVisualStyleBackColor = True
        '
        'GR33C_RButton
        '
        Me.GR33C_RButton.AutoSize = True
        Me.GR33C_RButton.Enabled = False
        Me.GR33C_RButton.Location = New System.Drawing.Point(178, 75)
        Me.GR33C_RButton.Name = "GR33C_RButton"
        Me.GR33C_RButton.Size = New System.Drawing.Size(32, 17)
        Me.GR33C_RButton.TabIndex = 19
        Me.GR33C_RButton.TabStop = True
        Me.GR33C_RButton.Text = "C"
        Me.GR33C_RButton.UseVisualStyleBackColor = True
        '
        'SP4568S_Rbutton
        '
        Me.SP4568S_Rbutton.AutoSize = True
        Me.SP4568S_Rbutton.Enabled = False
        Me.SP4568S_Rbutton.Location = New System.Drawing.Point(140, 190)
        Me.SP4568S_Rbutton.Name = "SP4568S_Rbutton"
        Me.SP4568S_Rbutton.Size = New System.Drawing.Size(32, 17)
        Me.SP4568S_Rbutton.TabIndex = 20
        Me.SP4568S_Rbutton.TabStop = True
        Me.SP4568S_Rbutton.Text = "S"
        Me.SP4568S_Rbutton.UseVisualStyleBackColor = True
        '
        'GR33S_RButton
        '
        Me.GR33S_RButton.AutoSize = True
        Me.GR33S_RButton.Enabled = False
        Me.GR33S_RButton.Location = New System.Drawing.Point(140, 75)
        Me.GR33S_RButton.Name = "GR33S_RButton"
        Me.GR33S_RButton.Size = New System.Drawing.Size(32, 17)
        Me.GR33S_RButton.TabIndex = 18
        Me.GR33S_RButton.TabStop = True
        Me.GR33S_RButton.Text = "S"
        Me.GR33S_RButton.UseVisualStyleBackColor = True
        '
        'GR_C_Rbutton
        '
        Me.GR_C_Rbutton.AutoSize = True
        Me.GR_C_Rbutton.Enabled = False
        Me.GR_C_Rbutton.Location = New System.Drawing.Point(178, 52)
        Me.GR_C_Rbutton.Name = "GR_C_Rbutton"
        Me.GR_C_Rbutton.Size = New System.Drawing.Size(32, 17)
        Me.GR_C_Rbutton.TabIndex = 19
        Me.GR_C_Rbutton.TabStop = True
        Me.GR_C_Rbutton.Text = "C"
        Me.GR_C_Rbutton.UseVisualStyleBackColor = True
        '
        'GR_S_Rbutton
        '
        Me.GR_S_Rbutton.AutoSize = True
        Me.GR_S_Rbutton.Enabled = False
        Me.GR_S_Rbutton.Location = New System.Drawing.Point(140, 52)
        Me.GR_S_Rbutton.Name = "GR_S_Rbutton"
        Me.GR_S_Rbutton.Size = New System.Drawing.Size(32, 17)
        Me.GR_S_Rbutton.TabIndex = 18
        Me.GR_S_Rbutton.TabStop = True
        Me.GR_S_Rbutton.Text = "S"
        Me.GR_S_Rbutton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(137, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Option"
        '
        'SP2368FC_Rbutton
        '
        Me.SP2368FC_Rbutton.AutoSize = True
        Me.SP2368FC_Rbutton.Enabled = False
        Me.SP2368FC_Rbutton.Location = New System.Drawing.Point(216, 144)
        Me.SP2368FC_Rbutton.Name = "SP2368FC_Rbutton"
        Me.SP2368FC_Rbutton.Size = New System.Drawing.Size(38, 17)
        Me.SP2368FC_Rbutton.TabIndex = 16
        Me.SP2368FC_Rbutton.TabStop = True
        Me.SP2368FC_Rbutton.Text = "FC"
        Me.SP2368FC_Rbutton.UseVisualStyleBackColor = True
        '
        'SP2368C_Rbutton
        '
        Me.SP2368C_Rbutton.AutoSize = True
        Me.SP2368C_Rbutton.Enabled = False
        Me.SP2368C_Rbutton.Location = New System.Drawing.Point(178, 144)
        Me.SP2368C_Rbutton.Name = "SP2368C_Rbutton"
        Me.SP2368C_Rbutton.Size = New System.Drawing.Size(32, 17)
        Me.SP2368C_Rbutton.TabIndex = 15
        Me.SP2368C_Rbutton.TabStop = True
        Me.SP2368C_Rbutton.Text = "C"
        Me.SP2368C_Rbutton.UseVisualStyleBackColor = True
        '
        'SP2368S_Rbutton
        '
        Me.SP2368S_Rbutton.AutoSize = True
        Me.SP2368S_Rbutton.Enabled = False
        Me.SP2368S_Rbutton.Location = New System.Drawing.Point(140, 144)
        Me.SP2368S_Rbutton.Name = "SP2368S_Rbutton"
        Me.SP2368S_Rbutton.Size = New System.Drawing.Size(32, 17)
        Me.SP2368S_Rbutton.TabIndex = 14
        Me.SP2368S_Rbutton.TabStop = True
        Me.SP2368S_Rbutton.Text = "S"
        Me.SP2368S_Rbutton.UseVisualStyleBackColor = True
        '
        'SP1168FC_Rbutton
        '
        Me.SP1168FC_Rbutton.AutoSize = True
        Me.SP1168FC_Rbutton.Enabled = False
        Me.SP1168FC_Rbutton.Location = New System.Drawing.Point(216, 121)
        Me.SP1168FC_Rbutton.Name = "SP1168FC_Rbutton"
        Me.SP1168FC_Rbutton.Size = New System.Drawing.Size(38, 17)
        Me.SP1168FC_Rbutton.TabIndex = 13
        Me.SP1168FC_Rbutton.TabStop = True
        Me.SP1168FC_Rbutton.Text = "FC"
        Me.SP1168FC_Rbutton.UseVisualStyleBackColor = True
        '
        'SP1168C_Rbutton
        '
        Me.SP1168C_Rbutton.AutoSize = True
        Me.SP1168C_Rbutton.Enabled = False
        Me.SP1168C_Rbutton.Location = New System.Drawing.Point(178, 121)
        Me.SP1168C_Rbutton.Name = "SP1168C_Rbutton"
        Me.SP1168C_Rbutton.Size = New System.Drawing.Size(32, 17)
        Me.SP1168C_Rbutton.TabIndex = 12
        Me.SP1168C_Rbutton.TabStop = True
        Me.SP1168C_Rbutton.Text = "C"
        Me.SP1168C_Rbutton.UseVisualStyleBackColor = True
        '
        'SP1168S_Rbutton
        '
        Me.SP1168S_Rbutton.AutoSize = True
        Me.SP1168S_Rbutton.Enabled = False
        Me.SP1168S_Rbutton.Location = New System.Drawing.Point(140, 121)
        Me.SP1168S_Rbutton.Name = "SP1168S_Rbutton"
        Me.SP1168S_Rbutton.Size = New System.Drawing.Size(32, 17)
        Me.SP1168S_Rbutton.TabIndex = 11
        Me.SP1168S_Rbutton.TabStop = True
        Me.SP1168S_Rbutton.Text = "S"
        Me.SP1168S_Rbutton.UseVisualStyleBackColor = True
        '
        'GR_Matrix4590_Rbutton
        '
        Me.GR_Matrix4590_Rbutton.AutoSize = True
        Me.GR_Matrix4590_Rbutton.Enabled = False
        Me.GR_Matrix4590_Rbutton.Location = New System.Drawing.Point(6, 236)
        Me.GR_Matrix4590_Rbutton.Name = "GR_Matrix4590_Rbutton"
        Me.GR_Matrix4590_Rbutton.Size = New System.Drawing.Size(99, 17)
        Me.GR_Matrix4590_Rbutton.TabIndex = 7
        Me.GR_Matrix4590_Rbutton.TabStop = True
        Me.GR_Matrix4590_Rbutton.Text = "GR Matrix 4590"
        Me.GR_Matrix4590_Rbutton.UseVisualStyleBackColor = True
        Me.GR_Matrix4590_Rbutton.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.USButton)
        Me.TabPage2.Controls.Add(Me.mphButton)
        Me.TabPage2.Controls.Add(Me.kmhButton)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(296, 282)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Units - Einheiten"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'USButton
        '
        Me.USButton.AutoSize = True
        Me.USButton.Location = New System.Drawing.Point(6, 52)
        Me.USButton.Name = "USButton"
        Me.USButton.Size = New System.Drawing.Size(125, 17)
        Me.USButton.TabIndex = 2
        Me.USButton.Text = "US units: mph inches"
        Me.USButton.UseVisualStyleBackColor = True
        '
        'mphButton
        '
        Me.mphButton.AutoSize = True
        Me.mphButton.Location = New System.Drawing.Point(6, 29)
        Me.mphButton.Name = "mphButton"
        Me.mphButton.Size = New System.Drawing.Size(120, 17)
        Me.mphButton.TabIndex = 1
        Me.mphButton.Text = "UK units: mph meter"
        Me.mphButton.UseVisualStyleBackColor = True
        '
        'kmhButton
        '
        Me.kmhButton.AutoSize = True
        Me.kmhButton.Checked = True
        Me.kmhButton.Location = New System.Drawing.Point(6, 6)
        Me.kmhButton.Name = "kmhButton"
        Me.kmhButton.Size = New System.Drawing.Size(128, 17)
        Me.kmhButton.TabIndex = 0
        Me.kmhButton.TabStop = True
        Me.kmhButton.Text = "Standard: km/h meter"
        Me.kmhButton.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.SE)
        Me.TabPage3.Controls.Add(Me.NL)
        Me.TabPage3.Controls.Add(Me.HU)
        Me.TabPage3.Controls.Add(Me.IT)
        Me.TabPage3.Controls.Add(Me.FR)
        Me.TabPage3.Controls.Add(Me.ES)
        Me.TabPage3.Controls.Add(Me.EN)
        Me.TabPage3.Controls.Add(Me.DE)
        Me.TabPage3.Controls.Add(Me.CZ)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(296, 282)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Language - Sprache"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'SE
        '
        Me.SE.AutoSize = True
        Me.SE.Location = New System.Drawing.Point(6, 190)
        Me.SE.Name = "SE"
        Me.SE.Size = New System.Drawing.Size(67, 17)
        Me.SE.TabIndex = 8
        Me.SE.Text = "Svenska"
        Me.SE.UseVisualStyleBackColor = True
        Me.SE.Visible = False
        '
        'NL
        '
        Me.NL.AutoSize = True
        Me.NL.Location = New System.Drawing.Point(6, 167)
        Me.NL.Name = "NL"
        Me.NL.Size = New System.Drawing.Size(79, 17)
        Me.NL.TabIndex = 7
        Me.NL.Text = "Nederlands"
        Me.NL.UseVisualStyleBackColor = True
        Me.NL.Visible = False
        '
        'HU
        '
        Me.HU.AutoSize = True
        Me.HU.Location = New System.Drawing.Point(6, 144)
        Me.HU.Name = "HU"
        Me.HU.Size = New System.Drawing.Size(60, 17)
        Me.HU.TabIndex = 6
        Me.HU.Text = "Magyar"
        Me.HU.UseVisualStyleBackColor = True
        Me.HU.Visible = False
        '
        'IT
        '
        Me.IT.AutoSize = True
        Me.IT.Location = New System.Drawing.Point(6, 121)
        Me.IT.Name = "IT"
        Me.IT.Size = New System.Drawing.Size(59, 17)
        Me.IT.TabIndex = 5
        Me.IT.Text = "Italiano"
        Me.IT.UseVisualStyleBackColor = True
        '
        'FR
        '
        Me.FR.AutoSize = True
        Me.FR.Location = New System.Drawing.Point(6, 98)
        Me.FR.Name = "FR"
        Me.FR.Size = New System.Drawing.Size(65, 17)
        Me.FR.TabIndex = 4
        Me.FR.Text = "Français"
        Me.FR.UseVisualStyleBackColor = True
        '
        'ES
        '
        Me.ES.AutoSize = True
        Me.ES.Location = New System.Drawing.Point(6, 75)
        Me.ES.Name = "ES"
        Me.ES.Size = New System.Drawing.Size(63, 17)
        Me.ES.TabIndex = 3
        Me.ES.Text = "Español"
        Me.ES.UseVisualStyleBackColor = True
        '
        'EN
        '
        Me.EN.AutoSize = True
        Me.EN.Checked = True
        Me.EN.Location = New System.Drawing.Point(6, 52)
        Me.EN.Name = "EN"
        Me.EN.Size = New System.Drawing.Size(59, 17)
        Me.EN.TabIndex = 2
        Me.EN.TabStop = True
        Me.EN.Text = "English"
        Me.EN.UseVisualStyleBackColor = True
        '
        'DE
        '
        Me.DE.AutoSize = True
        Me.DE.Location = New System.Drawing.Point(6, 29)
        Me.DE.Name = "DE"
        Me.DE.Size = New System.Drawing.Size(65, 17)
        Me.DE.TabIndex = 1
        Me.DE.Text = "Deutsch"
        Me.DE.UseVisualStyleBackColor = True
        '
        'CZ
        '
        Me.CZ.AutoSize = True
        Me.CZ.Location = New System.Drawing.Point(6, 6)
        Me.CZ.Name = "CZ"
        Me.CZ.Size = New System.Drawing.Size(54, 17)
        Me.CZ.TabIndex = 0
        Me.CZ.Text = "Český"
        Me.CZ.UseVisualStyleBackColor = True
        '
        'ComNrBox
        '
        Me.ComNrBox.BackColor = System.Drawing.SystemColors.Window
        Me.ComNrBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComNrBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComNrBox.Location = New System.Drawing.Point(95, 349)
        Me.ComNrBox.Name = "ComNrBox"
        Me.ComNrBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComNrBox.Size = New System.Drawing.Size(81, 21)
        Me.ComNrBox.TabIndex = 34
        Me.ComNrBox.Text = "Combo1"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 352)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "COM-Port:"
        '
        'Autodetect
        '
        Me.Autodetect.AutoSize = True
        Me.Autodetect.Checked = True
        Me.Autodetect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Autodetect.Location = New System.Drawing.Point(12, 326)
        Me.Autodetect.Name = "Autodetect"
        Me.Autodetect.Size = New System.Drawing.Size(140, 17)
        Me.Autodetect.TabIndex = 36
        Me.Autodetect.Text = "Autodetect product type"
        Me.Autodetect.UseVisualStyleBackColor = True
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
        'SelectDevice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 377)
        Me.Controls.Add(Me.Autodetect)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ComNrBox)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.OK_Button)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(335, 375)
        Me.Name = "SelectDevice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select your device:"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents GR_FC_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents GR_Matrix4545_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents SR4_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents SP_Flash_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents USButton As System.Windows.Forms.RadioButton
    Friend WithEvents mphButton As System.Windows.Forms.RadioButton
    Friend WithEvents kmhButton As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents NL As System.Windows.Forms.RadioButton
    Friend WithEvents HU As System.Windows.Forms.RadioButton
    Friend WithEvents IT As System.Windows.Forms.RadioButton
    Friend WithEvents FR As System.Windows.Forms.RadioButton
    Friend WithEvents ES As System.Windows.Forms.RadioButton
    Friend WithEvents EN As System.Windows.Forms.RadioButton
    Friend WithEvents DE As System.Windows.Forms.RadioButton
    Friend WithEvents CZ As System.Windows.Forms.RadioButton
    Friend WithEvents SE As System.Windows.Forms.RadioButton
    Friend WithEvents GR_Matrix4590_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SP2368FC_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents SP2368C_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents SP2368S_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents SP1168FC_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents SP1168C_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents SP1168S_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents GR_C_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents GR_S_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents SP4568FC_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents SP4568C_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents SP4568S_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SP2390FC_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents SP2390C_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents SP2390S_Rbutton As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GR33C_RButton As System.Windows.Forms.RadioButton
    Friend WithEvents GR33S_RButton As System.Windows.Forms.RadioButton
    Public WithEvents ComNrBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Autodetect As System.Windows.Forms.CheckBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
