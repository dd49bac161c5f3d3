' Lets the user pick a language, a speed unit, a serial port and a device type, then opens the
' matching device form and saves the choices to btcomm.ini beside the executable. On load, the INI
' file and the system's serial port list fill the controls. On OK, the device is either detected
' by querying it over SerialPort1 (Version_abfragen, timed by Timer1) or taken from the manual
' radio buttons. Either way the shared settings in GlobalVariables (Devicename, Optionen, Spalten,
' Zeilen, COMPort, Version, SG_Typ) are filled in before the target form is shown. The INI file is
' written last, in the same four-line order that the load handler reads.
Imports System.IO.Ports
Imports System.Threading


Public Class SelectDevice

    ''' <summary>
    ''' Restores the saved settings into GlobalVariables and the controls, then fills ComNrBox with
    ''' the ports currently present. It must run before OK_Button_Click, which reads ComNrBox.Text
    ''' and the globals set here.
    ''' </summary>
    Private Sub SelectDevice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim INIPath As String
        Dim MainPath As String
        Dim INIFile As System.IO.StreamReader
        Dim INIdatei As System.IO.FileStream

        MainPath = My.Application.Info.DirectoryPath
        INIPath = MainPath & "\btcomm.ini"

        ' Without the INI file, the globals keep whatever values they already hold, and only the
        ' empty-value defaults below apply.
        If (System.IO.File.Exists(INIPath)) Then

            INIdatei = System.IO.File.OpenRead(INIPath)
            INIFile = New System.IO.StreamReader(INIdatei)

            ' Line order is fixed: language code, unit string, port name, autodetect check state.
            ' OK_Button_Click writes the lines in the same order, so the two methods must be
            ' changed together.
            GlobalVariables.Sprache = INIFile.ReadLine
            GlobalVariables.Einheiten = INIFile.ReadLine()
            GlobalVariables.COMPort = INIFile.ReadLine()
            ' The stored line is the CheckState name, for example "Checked". It only ever clears
            ' the box: if the text differs from the designer's current state, including a missing
            ' line, the box is set to Unchecked. Otherwise it keeps its design-time state.
            If Autodetect.CheckState.ToString <> INIFile.ReadLine Then Autodetect.CheckState = CheckState.Unchecked

            INIFile.Close()

            ' Only these nine codes select a radio button. Any other stored text checks none of
            ' them but is still kept in Sprache.
            If GlobalVariables.Sprache = "CZ" Then CZ.Checked = True
            If GlobalVariables.Sprache = "DE" Then DE.Checked = True
            If GlobalVariables.Sprache = "EN" Then EN.Checked = True
            If GlobalVariables.Sprache = "ES" Then ES.Checked = True
            If GlobalVariables.Sprache = "FR" Then FR.Checked = True
            If GlobalVariables.Sprache = "IT" Then IT.Checked = True
            If GlobalVariables.Sprache = "HU" Then HU.Checked = True
            If GlobalVariables.Sprache = "NL" Then NL.Checked = True
            If GlobalVariables.Sprache = "SE" Then SE.Checked = True

            ' "mph" and "MPH" are separate settings told apart only by case. The US button stores
            ' the upper-case form, so the comparisons must stay case-sensitive.
            If GlobalVariables.Einheiten = "km/h" Then kmhButton.Checked = True
            If GlobalVariables.Einheiten = "mph" Then mphButton.Checked = True
            If GlobalVariables.Einheiten = "MPH" Then USButton.Checked = True
        End If

        ' REM: Sprache als Kürzel global

        If GlobalVariables.Sprache = "" Then TabControl1.SelectedIndex = 2 Else TabControl1.SelectedIndex = 0
        ' The speed unit falls back to km/h when nothing was stored. An empty language instead
        ' selects tab 2 on the line above, so the user is led to choose one.
        If GlobalVariables.Einheiten = "" Then GlobalVariables.Einheiten = "km/h"

        ' REM: Comboboxvorbelegung


        Dim PortName As String
        Dim PortChars As Char()
        Dim sval As Char
        ' Each port name loses its first three characters and keeps only the digits that follow,
        ' with "COM" placed in front again. For example "COM12" stays "COM12", and a name with
        ' trailing non-digit characters after "COM7" becomes "COM7".
        For Each sp As String In My.Computer.Ports.SerialPortNames
            PortName = sp
            PortChars = PortName.Substring(3).ToCharArray

            PortName = "COM"
            For Each sval In PortChars
                If Char.IsDigit(sval) Then PortName = PortName + sval.ToString
            Next
            ComNrBox.Items.Add(PortName)
        Next sp

        ' A saved port is restored only if the same normalized name is present now. Otherwise the
        ' combo box text stays as the designer left it.
        If GlobalVariables.COMPort <> "" Then
            If ComNrBox.Items.Contains(GlobalVariables.COMPort) Then
                SerialPort1.PortName = GlobalVariables.COMPort
                ComNrBox.Text = GlobalVariables.COMPort
            End If
        Else
            ' With no saved port, the first listed port is preselected.
            ComNrBox.SelectedIndex = 0


        End If

        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Decides which device form to show, either by asking the device itself or from the manual
    ''' radio buttons. It then saves the settings and hides this dialog. Every early Exit Sub leaves
    ''' the dialog open and the INI file unwritten.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim oRead As System.IO.StreamWriter
        Dim oWrite As System.IO.FileStream
        Dim INIPath As String
        Dim MainPath As String
        Dim connected As Boolean


        ' Sprache laden
        SelDev_Sprachmodul.SelDev_Sprache_laden()

        ' Autodetect path: the port is opened only for the version query and closed again before
        ' any device form is shown.
        If Autodetect.Checked Then      ' automatische Erkennung des Gerätetyps

            Try

                Me.Cursor = Cursors.WaitCursor

                ' If the port is already open, the query is skipped and the SG_Typ and Version
                ' left by an earlier call decide the form.
                If Not SerialPort1.IsOpen Then                  ' Schnittstelle öffnen
                    SerialPort1.PortName = ComNrBox.Text
                    SerialPort1.Open()
                    Try
                        ' Finally closes the port even when the query throws, so the exception
                        ' reaches the outer Catch with the port released.
                        connected = Version_abfragen()              ' Version abfragen und parameter festlegen (Variable GlobalVariables.SG_Typ)
                    Finally
                        SerialPort1.Close()
                    End Try
                    ' The port name is stored even when the query returned False.
                    GlobalVariables.COMPort = ComNrBox.Text

                    ' Version_abfragen has already shown its own message, so this only stops.
                    If Not connected Then Exit Sub      ' verbindung gescheitert
                End If
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                ' Covers failures to open the port as well as exceptions from the query, for
                ' example a port that is busy or no longer present.
                MessageBox.Show(SelDev_Sprachmodul.SelDevtxtSchnittstelle1, SelDev_Sprachmodul.SelDevtxtSchnittstelle2, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Finally
                Me.Cursor = Cursors.Default
            End Try

            ' SG_Typ 1000 is set only when the reply names SR4. Every other type is dispatched on
            ' the firmware version parsed from the reply.
            Select Case GlobalVariables.SG_Typ

                Case 1000
                    SR4.Show()
                Case Else                   ' ältere Steuergeräte

                    Select Case GlobalVariables.Version
                        ' Version is a Double, so single values such as 3.6 match only exactly.
                        ' The parse takes three characters, so a version like "3.6" compares equal
                        ' to the literal 3.6. Ranges are inclusive, and the first matching Case
                        ' wins.
                        Case 1 To 3.5        ' altes Softwaresystem	
                            GR_S.Show()

                        Case 3.6
                            GR_FC.Show()

                        Case 3.7
                            GR_S.Show()

                        ' Versions from 4 to 4.2 pick the form by type: SG_Typ 3, 7, 10 or 14
                        ' opens GR_FC, and any other type opens GR_S.
                        Case 4 To 4.2   ' aktuelles Softwaresystem, mit Konfiguration
                            If GlobalVariables.SG_Typ = 3 Or GlobalVariables.SG_Typ = 7 Or GlobalVariables.SG_Typ = 10 Or GlobalVariables.SG_Typ = 14 Then GR_FC.Show() Else GR_S.Show()

                        Case 4.8, 5.1, 5.2, 5.6, 5.9
                            If GlobalVariables.SG_Typ = 3 Or GlobalVariables.SG_Typ = 7 Or GlobalVariables.SG_Typ = 10 Or GlobalVariables.SG_Typ = 14 Then GR_FC.Show() Else GR_S.Show()

                        ' For 4.3 the type cannot be used. Unchecking Autodetect re-enables the
                        ' manual buttons through Autodetect_CheckedChanged, and the dialog stays
                        ' open.
                        Case 4.3
                            MessageBox.Show("Cannot detect the type of device for this firmware! Please choose manually.", "BT Comm", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                            Autodetect.CheckState = CheckState.Unchecked
                            Exit Sub

                        Case 4.5 To 4.7
                            ' Between 4.5 and 4.7 only SG_Typ 2 is accepted, with a 32 by 32 grid
                            ' and options "FC". Any other type gets the same manual-choice message
                            ' and exit as 4.3.
                            If GlobalVariables.SG_Typ = 2 Then GlobalVariables.Devicename = "GR Matrix 4545" : GlobalVariables.Optionen = "FC" : GlobalVariables.Spalten = 32 : GlobalVariables.Zeilen = 32 : SPuni.Show() Else MessageBox.Show("Cannot detect the type of device for this firmware! Please choose manually.", "BT Comm", MessageBoxButtons.OK, MessageBoxIcon.Hand) : Autodetect.CheckState = CheckState.Unchecked : Exit Sub ' Programm soll abbrechen.

                        ' Version 4.9, 5, 5.3 to 5.5, 5.7, 5.8 and everything from 6 upward go to
                        ' SPuni, with the device described by the four globals set below.
                        Case 4.9, 5, 5.3 To 5.5, 5.7, 5.8, Is >= 6
                            ' Each SG_Typ sets a name, an option string and a grid size. For
                            ' example 146 gives options "S" with 48 columns and 16 rows. A type
                            ' not listed here, such as the default 6, leaves the four values as
                            ' they were before, and SPuni is still shown.
                            Select Case GlobalVariables.SG_Typ

                                Case 2
                                    GlobalVariables.Devicename = "GR Matrix 4545" : GlobalVariables.Optionen = "FC" : GlobalVariables.Spalten = 32 : GlobalVariables.Zeilen = 32
                                Case 82
                                    GlobalVariables.Devicename = "Speedpacer 1168" : GlobalVariables.Optionen = "S" : GlobalVariables.Spalten = 48 : GlobalVariables.Zeilen = 8
                                Case 114
                                    GlobalVariables.Devicename = "Speedpacer 1168" : GlobalVariables.Optionen = "C" : GlobalVariables.Spalten = 48 : GlobalVariables.Zeilen = 8
                                Case 83
                                    GlobalVariables.Devicename = "Speedpacer 1168" : GlobalVariables.Optionen = "FC" : GlobalVariables.Spalten = 48 : GlobalVariables.Zeilen = 8
                                Case 146
                                    GlobalVariables.Devicename = "Speedpacer 2368" : GlobalVariables.Optionen = "S" : GlobalVariables.Spalten = 48 : GlobalVariables.Zeilen = 16
                                Case 178
                                    GlobalVariables.Devicename = "Speedpacer 2368" : GlobalVariables.Optionen = "C" : GlobalVariables.Spalten = 48 : GlobalVariables.Zeilen = 16
                                Case 147
                                    GlobalVariables.Devicename = "Speedpacer 2368" : GlobalVariables.Optionen = "FC" : GlobalVariables.Spalten = 48 : GlobalVariables.Zeilen = 16
                                Case 198
                                    GlobalVariables.Devicename = "Speedpacer 2390" : GlobalVariables.Optionen = "S" : GlobalVariables.Spalten = 64 : GlobalVariables.Zeilen = 16
                                Case 230
                                    GlobalVariables.Devicename = "Speedpacer 2390" : GlobalVariables.Optionen = "C" : GlobalVariables.Spalten = 64 : GlobalVariables.Zeilen = 16
                                Case 199
                                    GlobalVariables.Devicename = "Speedpacer 2390" : GlobalVariables.Optionen = "FC" : GlobalVariables.Spalten = 64 : GlobalVariables.Zeilen = 16
                                Case 210
                                    GlobalVariables.Devicename = "Speedpacer 4568" : GlobalVariables.Optionen = "S" : GlobalVariables.Spalten = 48 : GlobalVariables.Zeilen = 32
                                Case 242
                                    GlobalVariables.Devicename = "Speedpacer 4568" : GlobalVariables.Optionen = "C" : GlobalVariables.Spalten = 48 : GlobalVariables.Zeilen = 32
                                Case 211
                                    GlobalVariables.Devicename = "Speedpacer 4568" : GlobalVariables.Optionen = "FC" : GlobalVariables.Spalten = 48 : GlobalVariables.Zeilen = 32
                                Case 132, 134
                                    GlobalVariables.Devicename = "GR33" : GlobalVariables.Optionen = "S" : GlobalVariables.Spalten = 20 : GlobalVariables.Zeilen = 16
                                Case 166
                                    GlobalVariables.Devicename = "GR33" : GlobalVariables.Optionen = "C" : GlobalVariables.Spalten = 20 : GlobalVariables.Zeilen = 16

                            End Select
                            ' SPuni reads Devicename, Optionen, Spalten and Zeilen, so these must
                            ' be set before Show.
                            SPuni.Show()

                        ' Also reached when the version could not be parsed, because TryParse then
                        ' leaves Version at 0.
                        Case Else
                            MessageBox.Show("Cannot detect the type of device! Please choose manually.", "BT Comm", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                            Autodetect.CheckState = CheckState.Unchecked
                            Exit Sub

                    End Select
            End Select
        Else                            ' KEINE automatische Erkennung des Gerätetyps
            ' Manual path: the port name is only stored. The chosen form opens the connection
            ' itself.
            GlobalVariables.COMPort = ComNrBox.Text
            ' In diesem Fall übernimmt die Form selbst den Verbindungsaufbau
            If SR4_Rbutton.Checked Then SR4.Show()
            ' The checks are separate Ifs, not ElseIf, so every checked button in this list is
            ' acted on. The GR_C and GR_FC buttons both open GR_FC.
            If GR_S_Rbutton.Checked Then GR_S.Show()
            If GR_C_Rbutton.Checked Then GR_FC.Show()
            If GR_FC_Rbutton.Checked Then GR_FC.Show()
            If SP_Flash_Rbutton.Checked Then SP_Flash.Show()
            ' For the SPuni buttons, the four globals must be assigned before Show. The values
            ' match the autodetect table above, for example 48 by 8 for the 1168 entries.
            If GR33S_RButton.Checked Then
                GlobalVariables.Devicename = "GR33"
                GlobalVariables.Optionen = "S"
                GlobalVariables.Spalten = 20
                GlobalVariables.Zeilen = 16
                SPuni.Show()
            End If
            If GR33C_RButton.Checked Then
                GlobalVariables.Devicename = "GR33"
                GlobalVariables.Optionen = "C"
                GlobalVariables.Spalten = 20
                GlobalVariables.Zeilen = 16
                SPuni.Show()
            End If
            If SP1168S_Rbutton.Checked Then
                GlobalVariables.Devicename = "Speedpacer 1168"
                GlobalVariables.Optionen = "S"
                GlobalVariables.Spalten = 48
                GlobalVariables.Zeilen = 8
                SPuni.Show()
            End If
            If SP1168C_Rbutton.Checked Then
                GlobalVariables.Devicename = "Speedpacer 1168"
                GlobalVariables.Optionen = "C"
                GlobalVariables.Spalten = 48
                GlobalVariables.Zeilen = 8
                SPuni.Show()
            End If
            If SP1168FC_Rbutton.Checked Then
                GlobalVariables.Devicename = "Speedpacer 1168"
                GlobalVariables.Optionen = "FC"
                GlobalVariables.Spalten = 48
                GlobalVariables.Zeilen = 8
                SPuni.Show()
            End If
            If SP2368S_Rbutton.Checked Then
                GlobalVariables.Devicename = "Speedpacer 2368"
                GlobalVariables.Optionen = "S"
                GlobalVariables.Spalten = 48
                GlobalVariables.Zeilen = 16
                SPuni.Show()
            End If
            If SP2368C_Rbutton.Checked Then
                GlobalVariables.Devicename = "Speedpacer 2368"
                GlobalVariables.Optionen = "C"
                GlobalVariables.Spalten = 48
                GlobalVariables.Zeilen = 16
                SPuni.Show()
            End If
            If SP2368FC_Rbutton.Checked Then
                GlobalVariables.Devicename = "Speedpacer 2368"
                GlobalVariables.Optionen = "FC"
                GlobalVariables.Spalten = 48
                GlobalVariables.Zeilen = 16
                SPuni.Show()
            End If
            If SP2390S_Rbutton.Checked Then
                GlobalVariables.Devicename = "Speedpacer 2390"
                GlobalVariables.Optionen = "S"
                GlobalVariables.Spalten = 64
                GlobalVariables.Zeilen = 16
                SPuni.Show()
            End If
            If SP2390C_Rbutton.Checked Then
                GlobalVariables.Devicename = "Speedpacer 2390"
                GlobalVariables.Optionen = "C"
                GlobalVariables.Spalten = 64
                GlobalVariables.Zeilen = 16
                SPuni.Show()
            End If
            If SP2390FC_Rbutton.Checked Then
                GlobalVariables.Devicename = "Speedpacer 2390"
                GlobalVariables.Optionen = "FC"
                GlobalVariables.Spalten = 64
                GlobalVariables.Zeilen = 16
                SPuni.Show()
            End If
            If SP4568S_Rbutton.Checked Then
                GlobalVariables.Devicename = "Speedpacer 4568"
                GlobalVariables.Optionen = "S"
                GlobalVariables.Spalten = 48
                GlobalVariables.Zeilen = 32
                SPuni.Show()
            End If
            If SP4568C_Rbutton.Checked Then
                GlobalVariables.Devicename = "Speedpacer 4568"
                GlobalVariables.Optionen = "C"
                GlobalVariables.Spalten = 48
                GlobalVariables.Zeilen = 32
                SPuni.Show()
            End If
            If SP4568FC_Rbutton.Checked Then
                GlobalVariables.Devicename = "Speedpacer 4568"
                GlobalVariables.Optionen = "FC"
                GlobalVariables.Spalten = 48
                GlobalVariables.Zeilen = 32
                SPuni.Show()
            End If
            If GR_Matrix4545_Rbutton.Checked Then
                GlobalVariables.Devicename = "GR Matrix 4545"
                GlobalVariables.Optionen = "FC"
                GlobalVariables.Spalten = 32
                GlobalVariables.Zeilen = 32
                SPuni.Show()
            End If

            ' If none of the buttons handled above is checked, no form was opened. The sub then
            ' returns without saving the settings or hiding the dialog.
            If SR4_Rbutton.Checked = False And GR_S_Rbutton.Checked = False And _
                GR_C_Rbutton.Checked = False And GR_FC_Rbutton.Checked = False And _
                GR33S_RButton.Checked = False And GR33C_RButton.Checked = False And _
                SP_Flash_Rbutton.Checked = False And _
                SP1168S_Rbutton.Checked = False And SP1168C_Rbutton.Checked = False And SP1168FC_Rbutton.Checked = False And _
                SP2368S_Rbutton.Checked = False And SP2368C_Rbutton.Checked = False And SP2368FC_Rbutton.Checked = False And _
                SP2390S_Rbutton.Checked = False And SP2390C_Rbutton.Checked = False And SP2390FC_Rbutton.Checked = False And _
                SP4568S_Rbutton.Checked = False And SP4568C_Rbutton.Checked = False And SP4568FC_Rbutton.Checked = False And _
                GR_Matrix4545_Rbutton.Checked = False Then Exit Sub
        End If

        ' The settings are saved only after a form was shown. The four lines are written in the
        ' order SelectDevice_Load reads them.
        MainPath = My.Application.Info.DirectoryPath
        INIPath = MainPath & "\btcomm.ini"

        oWrite = System.IO.File.OpenWrite(INIPath)
        oRead = New System.IO.StreamWriter(oWrite)
        oRead.WriteLine(GlobalVariables.Sprache)
        oRead.WriteLine(GlobalVariables.Einheiten)
        oRead.WriteLine(GlobalVariables.COMPort)
        oRead.WriteLine(Autodetect.CheckState.ToString)
        oRead.Close()

        ' Hidden, not closed, so the form object and its controls keep their state for a later
        ' Show.
        Me.Hide()
    End Sub


    ''' <summary>
    ''' Sprache
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CZ_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CZ.MouseClick
        ' Each language button only records its two-letter code. The code is written to line one
        ' of the INI file on OK and mapped back to a button on load.
        GlobalVariables.Sprache = "CZ"
    End Sub

    Private Sub DE_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DE.MouseClick
        GlobalVariables.Sprache = "DE"
    End Sub

    Private Sub EN_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EN.MouseClick
        GlobalVariables.Sprache = "EN"
    End Sub


    Private Sub ES_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ES.MouseClick
        GlobalVariables.Sprache = "ES"
    End Sub

    Private Sub FR_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FR.MouseClick
        GlobalVariables.Sprache = "FR"
    End Sub


    Private Sub IT_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles IT.MouseClick
        GlobalVariables.Sprache = "IT"
    End Sub


    Private Sub HU_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HU.MouseClick
        GlobalVariables.Sprache = "HU"
    End Sub

    Private Sub NL_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NL.MouseClick
        GlobalVariables.Sprache = "NL"
    End Sub


    Private Sub SE_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SE.MouseClick
        GlobalVariables.Sprache = "SE"
    End Sub

    'Maßeinheiten
    Private Sub kmhButton_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles kmhButton.MouseClick
        ' The three unit buttons store the exact strings that SelectDevice_Load compares against.
        GlobalVariables.Einheiten = "km/h"
    End Sub

    Private Sub mphButton_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mphButton.MouseClick
        GlobalVariables.Einheiten = "mph"
    End Sub

    Private Sub USButton_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles USButton.MouseClick
        ' The upper-case form keeps this choice apart from the plain "mph" button.
        GlobalVariables.Einheiten = "MPH"
    End Sub

    ''' <summary>
    ''' Disables every manual device choice and its labels while autodetection is on, and enables
    ''' them again when it is off. Unchecking the box in code, as OK_Button_Click does after a
    ''' failed detection, also runs this handler.
    ''' </summary>
    Private Sub Autodetect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Autodetect.CheckedChanged
        If Autodetect.Checked Then

            SR4_Rbutton.Enabled = False
            GR_S_Rbutton.Enabled = False
            GR_C_Rbutton.Enabled = False
            GR_FC_Rbutton.Enabled = False
            GR33S_RButton.Enabled = False
            GR33C_RButton.Enabled = False
            SP_Flash_Rbutton.Enabled = False
            SP1168S_Rbutton.Enabled = False
            SP1168C_Rbutton.Enabled = False
            SP1168FC_Rbutton.Enabled = False
            SP2368S_Rbutton.Enabled = False
            SP2368C_Rbutton.Enabled = False
            SP2368FC_Rbutton.Enabled = False
            SP2390S_Rbutton.Enabled = False
            SP2390C_Rbutton.Enabled = False
            SP2390FC_Rbutton.Enabled = False
            SP4568S_Rbutton.Enabled = False
            SP4568C_Rbutton.Enabled = False
            SP4568FC_Rbutton.Enabled = False
            GR_Matrix4545_Rbutton.Enabled = False
            ' This button is toggled with the others, although OK_Button_Click acts on no
            ' GR_Matrix4590 button.
            GR_Matrix4590_Rbutton.Enabled = False
            Label1.Enabled = False
            Label2.Enabled = False
            Label3.Enabled = False
            Label4.Enabled = False
            Label5.Enabled = False
            Label6.Enabled = False
            Label7.Enabled = False
        Else
            SR4_Rbutton.Enabled = True
            GR_S_Rbutton.Enabled = True
            GR_C_Rbutton.Enabled = True
            GR_FC_Rbutton.Enabled = True
            GR33S_RButton.Enabled = True
            GR33C_RButton.Enabled = True
            SP_Flash_Rbutton.Enabled = True
            SP1168S_Rbutton.Enabled = True
            SP1168C_Rbutton.Enabled = True
            SP1168FC_Rbutton.Enabled = True
            SP2368S_Rbutton.Enabled = True
            SP2368C_Rbutton.Enabled = True
            SP2368FC_Rbutton.Enabled = True
            SP2390S_Rbutton.Enabled = True
            SP2390C_Rbutton.Enabled = True
            SP2390FC_Rbutton.Enabled = True
            SP4568S_Rbutton.Enabled = True
            SP4568C_Rbutton.Enabled = True
            SP4568FC_Rbutton.Enabled = True
            GR_Matrix4545_Rbutton.Enabled = True
            GR_Matrix4590_Rbutton.Enabled = True
            Label1.Enabled = True
            Label2.Enabled = True
            Label3.Enabled = True
            Label4.Enabled = True
            Label5.Enabled = True
            Label6.Enabled = True
            Label7.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Sends "v" and then "e" over the already open SerialPort1 and collects the reply for up to
    ''' three seconds. It then checks for a device it knows, parses the firmware version and the
    ''' SG_Typ from it, and returns True only when all of this succeeds. The caller opens and closes
    ''' the port around this call.
    ''' </summary>
    Private Function Version_abfragen() As Boolean
        Dim VE As String = ""
        Dim start As Integer


        ' Old bytes are dropped so the reply buffer holds only the answer to this request.
        SerialPort1.DiscardInBuffer()           ' Empfangspuffer leeren
        SerialPort1.Write("v")
        ' The two characters are sent 100 ms apart and never as one write.
        System.Threading.Thread.Sleep(100)
        SerialPort1.Write("e")

        ' Disabling and then enabling the timer restarts the 3000 ms countdown. Timer1_Tick turns
        ' Enabled off, which is what ends the wait below.
        Timer1.Enabled = False
        Timer1.Interval = 3000
        Timer1.Enabled = True

        ' Reading ends once "H=" or "S- " has arrived, or when the timer has ticked. DoEvents is
        ' needed because the Tick handler runs on this same UI thread and could not fire during a
        ' busy loop.
        While Not VE.Contains("H=") And Not VE.Contains("S- ") And Timer1.Enabled
            Application.DoEvents()
            If SerialPort1.BytesToRead > 0 Then VE += SerialPort1.ReadExisting()
        End While

        ' A disabled timer here means the three seconds ran out before either marker arrived.
        If Not Timer1.Enabled Then
            ' Keine Antwort innerhalb der Wartezeit
            MessageBox.Show(SelDev_Sprachmodul.SelDevtxtAnzDS2, "VE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If VE.Contains("H=") Or VE.Contains("S- ") Then
            ' Mid is 1-based, so characters 5 to 7 are checked, the same as VE.Substring(4, 3).
            ' Only "GRM" or "SR4" in that position is accepted.
            If Mid(VE, 5, 3) <> "GRM" And Mid(VE, 5, 3) <> "SR4" Then
                MessageBox.Show(SelDev_Sprachmodul.SelDevtxtAnzDS3, "VE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Das gefundene Gerät ist nicht kompatibel
                Return False
            End If
            ' Steuergerät auslesen
        Else
            MessageBox.Show(SelDev_Sprachmodul.SelDevtxtAnzDS4, "VE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' The full raw reply is kept globally for use elsewhere.
        GlobalVariables.VE = VE

        Try
            ' en-us culture and AllowDecimalPoint make "." the decimal separator whatever the PC's
            ' regional settings are.
            Dim sysculture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("en-us")
            Dim style As System.Globalization.NumberStyles = System.Globalization.NumberStyles.AllowDecimalPoint
            ' The version is the three characters starting at index 9. For example, a reply with
            ' "5.1" there gives Version 5.1. If parsing fails, Version becomes 0. A reply shorter
            ' than 12 characters makes Substring throw, which the Catch turns into False.
            Double.TryParse(VE.Substring(9, 3), style, sysculture, GlobalVariables.Version)
            ' SG_Typ is 6 unless the reply names SR4 or carries a parsable "SG " field.
            GlobalVariables.SG_Typ = 6
            If Mid(VE, 5, 3) = "SR4" Then
                GlobalVariables.SG_Typ = 1000
            Else
                ' The type number is the three characters after "SG ". For example "SG 146" gives
                ' 146.
                start = VE.IndexOf("SG ")
                If start > 0 Then
                    ' A failed parse sets SG_Typ to 0, which matches no entry in the type table in
                    ' OK_Button_Click.
                    Int32.TryParse(VE.Substring(start + 3, 3), style, sysculture, GlobalVariables.SG_Typ)
                End If
            End If
        Catch ex As Exception
            ' Any parsing exception counts as a failed connection, and no message is shown here.
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Only switches the timer off. Version_abfragen treats a disabled timer as its timeout signal,
    ''' and a single tick is enough.
    ''' </summary>
    Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
    End Sub
End Class
