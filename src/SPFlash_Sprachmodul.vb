''' <summary>
''' Holds the language-dependent texts of the SP_Flash window. Captions are written straight onto
''' its controls, and message texts are kept in the public fields of this module.
''' </summary>
Module SPFlash_Sprachmodul

    ''' <summary>
    ''' In VB.NET, every name in a declaration list that comes before As String takes that type, so
    ''' all fields on these lines are Strings. They start as Nothing and get a value only when
    ''' SP_Flash_Sprache_laden runs with a code that matches.
    ''' </summary>
    Public SPFlashtxtSchwellen1, SPFlashtxtSchwellen2 As String
    ''' <summary>
    ''' Going by the texts that every branch assigns, Com1 holds the full sentence and Com2 a short
    ''' heading. That is the reverse of the four-field groups below, where field 1 is the heading.
    ''' So the digit at the end of a name does not by itself tell which field is the title. The
    ''' Schwellen pair above uses the same order as this one.
    ''' </summary>
    Public SPFlashtxtCom1, SPFlashtxtCom2 As String
    ''' <summary>
    ''' Same order as the Com pair: Schnittstelle1 is the sentence saying the port cannot be used,
    ''' and Schnittstelle2 is the heading about opening it. Each branch sets both fields one after
    ''' the other, so after a matching call they always come from the same language and never mix.
    ''' </summary>
    Public SPFlashtxtSchnittstelle1, SPFlashtxtSchnittstelle2 As String
    ''' <summary>
    ''' Each numbered group follows the same pattern in every language. Field 1 is the dialog title,
    ''' 2 is the text for no reaction from the device, 3 is for a wrong answer, and 4 is for a
    ''' general failure.
    ''' </summary>
    Public SPFlashtxtVerbindungsaufbau1, SPFlashtxtVerbindungsaufbau2, SPFlashtxtVerbindungsaufbau3, SPFlashtxtVerbindungsaufbau4 As String
    ''' <summary>
    ''' AnzDS uses the four-field layout of Verbindungsaufbau but has its own title in field 1.
    ''' Because the fields are separate, a language may word the record-count errors differently
    ''' from the connection errors. The Swedish branch does so in field 2, so folding both groups
    ''' into one would change what Swedish users see.
    ''' </summary>
    Public SPFlashtxtAnzDS1, SPFlashtxtAnzDS2, SPFlashtxtAnzDS3, SPFlashtxtAnzDS4 As String
    ''' <summary>
    ''' SPFlashtxtneu is a file name ending in .GRS, and SPFlashtxtDateien filters on *.GRS. A
    ''' change of extension has to go into both fields and into all nine languages.
    ''' </summary>
    Public SPFlashtxtneu, SPFlashtxtDateien As String
    ''' <summary>
    ''' Zeit is the first of the eight four-field action groups. Nothing in this module links a
    ''' group to the command it reports on. Adding an action means declaring four new fields here
    ''' and assigning all four in each of the nine branches, thirty-six assignment lines in all. Any
    ''' field left out stays Nothing.
    ''' </summary>
    Public SPFlashtxtZeit1, SPFlashtxtZeit2, SPFlashtxtZeit3, SPFlashtxtZeit4 As String
    ''' <summary>
    ''' Datum mirrors Zeit line for line, naming the date where Zeit names the time. Both groups
    ''' carry their own specific title in field 1. The threshold and switch groups that follow share
    ''' one general settings title in most branches.
    ''' </summary>
    Public SPFlashtxtDatum1, SPFlashtxtDatum2, SPFlashtxtDatum3, SPFlashtxtDatum4 As String
    ''' <summary>
    ''' SU and SO are the lower and upper threshold groups. The out-of-range text for thresholds
    ''' lives in SPFlashtxtSchwellen1, not here. These eight fields only cover the device not
    ''' reacting, answering wrongly or failing while a threshold value is being set.
    ''' </summary>
    Public SPFlashtxtSU1, SPFlashtxtSU2, SPFlashtxtSU3, SPFlashtxtSU4 As String
    Public SPFlashtxtSO1, SPFlashtxtSO2, SPFlashtxtSO3, SPFlashtxtSO4 As String
    ''' <summary>
    ''' SB is the blink-mode group. As with SU and SO, its title field holds the shared general
    ''' settings heading in most branches, so only fields 2 to 4 tell the user which setting went
    ''' wrong.
    ''' </summary>
    Public SPFlashtxtSB1, SPFlashtxtSB2, SPFlashtxtSB3, SPFlashtxtSB4 As String
    ''' <summary>
    ''' LL is the memory-clearing group. In several branches, German, Italian, Czech, Hungarian and
    ''' French among them, its title repeats the caption set on Speicher_löschen. So rewording that
    ''' button caption in one of these languages may call for the same change in LL1 to keep the
    ''' window and the message heading consistent.
    ''' </summary>
    Public SPFlashtxtLL1, SPFlashtxtLL2, SPFlashtxtLL3, SPFlashtxtLL4 As String
    ''' <summary>
    ''' SN belongs to the bidirectional setting whose caption goes on Bidirekt_CheckBox. In German,
    ''' Italian, Czech, Swedish and Hungarian the checkbox caption and SN2 to SN4 use the same term.
    ''' In those languages, rewording one means rewording the other, or the error texts name the
    ''' setting differently from the window.
    ''' </summary>
    Public SPFlashtxtSN1, SPFlashtxtSN2, SPFlashtxtSN3, SPFlashtxtSN4 As String
    ''' <summary>
    ''' SH covers LED brightness. No control caption for brightness is set anywhere in this method,
    ''' so the wording of the SH texts only has to agree across the four SH fields of each branch.
    ''' </summary>
    Public SPFlashtxtSH1, SPFlashtxtSH2, SPFlashtxtSH3, SPFlashtxtSH4 As String
    ''' <summary>
    ''' This text is stored in a field instead of being written straight onto a control. Code that
    ''' reads it later gets the language of the last matching call, not whatever Sprache holds at
    ''' the moment it reads. So a reload has to run before such a reader after a language switch.
    ''' </summary>
    Public SPFlashtxtschliessen As String
    ''' <summary>
    ''' The two parts are used around a file name, so neither one is a full sentence by itself.
    ''' </summary>
    Public SPFlashtxtersetzen1, SPFlashtxtersetzen2 As String
    ''' <summary>
    ''' The digit suggests a group, but DUE1 is the only field of its name and no title field is
    ''' declared for it. Any heading shown with this text has to come from another field. Every
    ''' branch assigns it, so after a matching call it is never left from an earlier language.
    ''' </summary>
    Public SPFlashtxtDUE1 As String
    Public SPFlashtxtStop1 As String

    ''' <summary>
    ''' Sets the window captions and fills the message fields for the language code held in Sprache.
    ''' The texts are copied when this runs, and nothing here reacts to later changes. So it must be
    ''' called again after Sprache or Einheiten changes, or the old language or unit stays on screen
    ''' and in the messages.
    ''' </summary>
    Public Sub SP_Flash_Sprache_laden()

        ' Only the nine codes listed below match. Any other value of Sprache changes nothing: an
        ' empty value, a lower-case code or an ISO code all count. The controls keep their current
        ' captions, and every field keeps its last value, or Nothing if no code has matched yet.
        ' Under Option Compare Binary, the VB default, "de" does not match "DE".
        Select Case Sprache

            ' Every branch assigns the same controls and fields. A new caption or message needs a
            ' line in all nine branches. Otherwise, after a language switch, that text keeps the
            ' language chosen before, or stays Nothing if it was never set.
            Case "DE"    'Deutsch-------------------------------------------------------

                ' The lines below reach the window's controls by their designer names. Renaming a
                ' control means changing it in all nine branches, or the project no longer
                ' compiles.
                SP_Flash.Text = "Bluetooth Datenübertragung"
                ' The identifier contains ü. Visual Basic accepts Unicode letters in names, but
                ' the source file has to be saved in an encoding that keeps the character.
                ' Otherwise the compiler sees a different name from the one the designer
                ' generated, and this line stops building.
                SP_Flash.DUE_überspringen.Text = "Datenübertragung überspringen"
                ' Assigning Text only replaces the caption. Nothing here measures, wraps or
                ' resizes the control. Whether a longer translation fits is decided by the
                ' control's size and AutoSize settings in the window's design, not by this method.
                SP_Flash.dut1.Text = "Serieller Bluetooth Anschluß an COM:"
                SP_Flash.dut2.Text = "Datensätze im Speicher:"
                ' Apart from Einheit1lbl, which gets the unit, every control line in a branch sets
                ' a fixed caption. So reloading the language does not overwrite any time, date or
                ' other value the window already shows.
                SP_Flash.Uhrzeitlbl.Text = "Uhrzeit:"
                SP_Flash.Datumlbl.Text = "Datum:"
                SP_Flash.SUlbl.Text = "Untere Geschwindigkeitsschwelle:"
                ' The unit label takes Einheiten unchanged in every language. It is not translated
                ' here.
                SP_Flash.Einheit1lbl.Text = Einheiten
                SP_Flash.Speicher_löschen.Text = "Speicher löschen"
                ' Setting Text on a CheckBox does not change its Checked state, so switching
                ' language keeps whatever choice the box already shows for bidirectional
                ' recording.
                SP_Flash.Bidirekt_CheckBox.Text = "Bidirektionale Datenerfassung"
                ' The start caption is "START" in every language except Spanish, which sets
                ' "INICIO".
                SP_Flash.StartButton.Text = "START"
                ' Only the caption changes. The button's handlers and its Enabled state are not
                ' touched, so a language switch while the window is open leaves the button working
                ' as before.
                SP_Flash.StopButton.Text = "Abbrechen"

                ' Einheiten is joined into the text at the moment this line runs. With Einheiten =
                ' "km/h", the message ends "(0 bis 200 km/h)". The range 0 to 200 is only text,
                ' and nothing in this module checks a threshold value. A different limit therefore
                ' has to be written into this message in every language.
                SPFlashtxtSchwellen1 = "Die untere oder obere Schwelle liegt ausserhalb des vorgegebenen Bereichs (0 bis 200 " + Einheiten + ")"
                ' Schwellen2 is the heading that goes with the sentence above. Unlike Schwellen1
                ' it has no Einheiten in it, so when the unit changes without a reload, only the
                ' sentence keeps showing the old unit.
                SPFlashtxtSchwellen2 = "Schwelleneinstellung"

                ' As with the threshold message, the 0 to 16 range is plain text. This module does
                ' not check a port number against it.
                SPFlashtxtCom1 = "COM-Schnittstellennummer liegt ausserhalb des vorgegebenen Bereichs (0 bis 16)"
                SPFlashtxtCom2 = "COM-Schnittstelle"

                ' Both port texts are fixed sentences with no port number joined in. A message
                ' built from them names the port only if something else adds the number.
                SPFlashtxtSchnittstelle1 = "Diese Schnittstelle ist nicht verfügbar!"
                SPFlashtxtSchnittstelle2 = "Öffnen der Schnittstelle"

                ' The Verbindungsaufbau and AnzDS groups carry the same texts in fields 2 to 4.
                ' Only field 1, the title, differs between them.
                SPFlashtxtVerbindungsaufbau1 = "Verbindungsaufbau"
                ' Field 2 is for no reply at all, and field 3 is for a reply that arrived but did
                ' not fit. Every branch keeps that split in its translation, since the two texts
                ' point a user to different causes.
                SPFlashtxtVerbindungsaufbau2 = "Keine Reaktion des Radargerätes!"
                SPFlashtxtVerbindungsaufbau3 = "Falsche Antwort des Radargerätes!"
                SPFlashtxtVerbindungsaufbau4 = "Fehler bei der Abfrage!"

                ' AnzDS1 is the heading for the record-count messages. It speaks of the same
                ' records as the dut2 caption set near the top of this branch, but the wording
                ' differs, so one cannot stand in for the other.
                SPFlashtxtAnzDS1 = "Anzahl der Datensätze"
                SPFlashtxtAnzDS2 = "Keine Reaktion des Radargerätes!"
                SPFlashtxtAnzDS3 = "Falsche Antwort des Radargerätes!"
                SPFlashtxtAnzDS4 = "Fehler bei der Abfrage!"

                ' Keep the .GRS ending in line with the *.GRS pattern of SPFlashtxtDateien, so a
                ' file under this name matches the first filter entry.
                SPFlashtxtneu = "Neu.GRS"
                ' This string follows the FileDialog.Filter layout, with pairs of description and
                ' pattern separated by "|". Filter rejects a string with an odd number of parts.
                ' So a translation must keep both pairs and must not put a "|" inside a
                ' description.
                SPFlashtxtDateien = "Verkehrsstatistikdateien (*.GRS)|*.GRS|alle Dateien (*.*)|*.*"

                ' Zeit, Datum, SU, SO, SB, LL, SN and SH each hold one title and three error texts
                ' for one action on the device. The actions are, in order: time, date, lower
                ' threshold, upper threshold, blink mode, clearing memory, bidirectional recording
                ' and LED brightness.
                SPFlashtxtZeit1 = "Speedpacer Flash Uhrzeiteinstellung"
                ' Field 2 of each action group names the action in the sentence itself. The
                ' message therefore stays clear even when its title is one of the shared general
                ' headings.
                SPFlashtxtZeit2 = "Keine Reaktion beim Einstellen der Uhrzeit!"
                SPFlashtxtZeit3 = "Falsche Antwort des Radargerätes beim Einstellen der Uhrzeit!"
                SPFlashtxtZeit4 = "Fehler beim Einstellen der Uhrzeit!"

                SPFlashtxtDatum1 = "Speedpacer Flash Datumseinstellung"
                SPFlashtxtDatum2 = "Keine Reaktion beim Einstellen des Datums!"
                SPFlashtxtDatum3 = "Falsche Antwort des Radargerätes beim Einstellen des Datums!"
                SPFlashtxtDatum4 = "Fehler beim Einstellen des Datums!"

                ' Several groups use the same title text. They are still separate fields, so each
                ' one must be assigned on its own.
                SPFlashtxtSU1 = "Speedpacer Flash Einstellung"
                ' SU2 to SU4 name the lower threshold, and SO2 to SO4 below name the upper one.
                ' The shared title text in SU1 and SO1 cannot tell the two apart, so the
                ' distinction rests on fields 2 to 4 alone.
                SPFlashtxtSU2 = "Keine Reaktion beim Einstellen der unteren Schwelle!"
                SPFlashtxtSU3 = "Falsche Antwort des Radargerätes beim Einstellen der unteren Schwelle!"
                SPFlashtxtSU4 = "Fehler beim Einstellen der unteren Schwelle!"

                SPFlashtxtSO1 = "Speedpacer Flash Einstellung"
                SPFlashtxtSO2 = "Keine Reaktion beim Einstellen der oberen Schwelle!"
                SPFlashtxtSO3 = "Falsche Antwort des Radargerätes beim Einstellen der oberen Schwelle!"
                SPFlashtxtSO4 = "Fehler beim Einstellen der oberen Schwelle!"

                SPFlashtxtSB1 = "Speedpacer Flash Einstellung"
                SPFlashtxtSB2 = "Keine Reaktion beim Einstellen des Blinkmodus!"
                SPFlashtxtSB3 = "Falsche Antwort des Radargerätes beim Einstellen des Blinkmodus!"
                SPFlashtxtSB4 = "Fehler beim Einstellen des Blinkmodus!"

                ' In this branch the memory-clearing title names the action, while SU, SO, SB, SN
                ' and SH all share one general settings title.
                SPFlashtxtLL1 = "Speedpacer Flash Speicher löschen"
                SPFlashtxtLL2 = "Keine Reaktion beim Löschen des Speichers!"
                SPFlashtxtLL3 = "Falsche Antwort des Radargerätes beim Löschen des Speichers!"
                SPFlashtxtLL4 = "Fehler beim Löschen des Speichers!"

                SPFlashtxtSN1 = "Speedpacer Flash Einstellung"
                SPFlashtxtSN2 = "Keine Reaktion beim Einstellen der bidirektionalen Datenerfassung!"
                SPFlashtxtSN3 = "Falsche Antwort des Radargerätes beim Einstellen der bidirektionalen Datenerfassung!"
                SPFlashtxtSN4 = "Fehler beim Einstellen der bidirektionalen Datenerfassung!"

                SPFlashtxtSH1 = "Speedpacer Flash Einstellung"
                SPFlashtxtSH2 = "Keine Reaktion beim Einstellen der LED-Helligkeit!"
                SPFlashtxtSH3 = "Falsche Antwort des Radargerätes beim Einstellen der LED-Helligkeit!"
                SPFlashtxtSH4 = "Fehler beim Einstellen der LED-Helligkeit!"

                ' The word is assigned bare, with no "&" before a letter. If it ends up as a
                ' Windows Forms caption, it defines no keyboard mnemonic. Adding one would mean an
                ' "&" in every branch's text.
                SPFlashtxtschliessen = "Schließen"

                ' The two halves go around a file name: ersetzen1, then the name, then ersetzen2.
                ' German puts its verb after the name, so its second half holds words. Every other
                ' language puts only "?" there. Keep the trailing space in ersetzen1 so the name
                ' does not run into the text before it.
                SPFlashtxtersetzen1 = "Soll die bereits existierende Datei "
                ' Worked through: ersetzen1, then "Neu.GRS", then ersetzen2 gives "Soll die
                ' bereits existierende Datei Neu.GRS ersetzt werden?". The leading space here
                ' matters as much as the trailing one in ersetzen1, or the name runs straight into
                ' "ersetzt".
                SPFlashtxtersetzen2 = " ersetzt werden?"

                ' Single message text for a broken Bluetooth link. It has no title or numbered
                ' variants.
                SPFlashtxtDUE1 = "Bluetooth Verbindung unterbrochen!"

            ' The English branch assigns the same controls and fields in the same order as the
            ' German one. To add a language, copy a whole branch, change the Case value and
            ' replace the strings. This is the least error-prone way, since any line left out
            ' keeps the previous language's text after a switch.
            Case "EN"    'English------------------------------------------------------------

                SP_Flash.Text = "Bluetooth data transfer"
                SP_Flash.DUE_überspringen.Text = "Skip file transfer"
                SP_Flash.dut1.Text = "Serial Bluetooth Port COM:"
                SP_Flash.dut2.Text = "Records in memory:"
                SP_Flash.Uhrzeitlbl.Text = "Time:"
                SP_Flash.Datumlbl.Text = "Date:"
                SP_Flash.SUlbl.Text = "Lower speed threshold:"
                ' If Einheiten is still Nothing when this runs, the label shows an empty caption,
                ' because Windows Forms treats a Nothing Text as an empty string. The method does
                ' not wait for a unit, so a call made before the unit is known leaves this label
                ' blank until the next call.
                SP_Flash.Einheit1lbl.Text = Einheiten
                SP_Flash.Speicher_löschen.Text = "Clear memory"
                SP_Flash.Bidirekt_CheckBox.Text = "Activate bidirectional recording"
                SP_Flash.StartButton.Text = "START"
                SP_Flash.StopButton.Text = "Cancel"

                ' The + operator on two Strings joins them with Nothing counted as an empty
                ' string. With Einheiten = Nothing this message ends "(0 to 200 )", keeping the
                ' space before the bracket. With "km/h" it ends "(0 to 200 km/h)".
                SPFlashtxtSchwellen1 = "The lower or upper speed threshold is out of the valid range (0 to 200 " + Einheiten + ")"
                SPFlashtxtSchwellen2 = "Invalid speed threshold"

                SPFlashtxtCom1 = "The COM-Port number is out of the valid range (0 bis 16)"
                SPFlashtxtCom2 = "COM-Port"

                SPFlashtxtSchnittstelle1 = "This COM-Port is not available!"
                SPFlashtxtSchnittstelle2 = "Opening the COM-Port"

                SPFlashtxtVerbindungsaufbau1 = "Communication error"
                SPFlashtxtVerbindungsaufbau2 = "No reaction from Radar-device!"
                SPFlashtxtVerbindungsaufbau3 = "Wrong answer from Radar-device!"
                SPFlashtxtVerbindungsaufbau4 = "Error during transmission!"

                SPFlashtxtAnzDS1 = "Number of records"
                SPFlashtxtAnzDS2 = "No reaction from Radar-device!"
                SPFlashtxtAnzDS3 = "Wrong answer from Radar-device!"
                SPFlashtxtAnzDS4 = "Error during transmission!"

                ' Each branch supplies its own word before the shared .GRS ending, so the default
                ' name follows the language of the last matching call. After "EN" it is "New.GRS",
                ' and after "DE" it is "Neu.GRS".
                SPFlashtxtneu = "New.GRS"
                ' The filter has the same four parts as the German one, with only the two
                ' descriptions translated. Both patterns, *.GRS and *.*, must stay identical
                ' across branches so the dialog filters the same files whatever the language.
                SPFlashtxtDateien = "Traffic Data Files (*.GRS)|*.GRS|All Files (*.*)|*.*"

                SPFlashtxtZeit1 = "Speedpacer Flash time settings"
                SPFlashtxtZeit2 = "No reaction at setting time!"
                SPFlashtxtZeit3 = "Wrong answer from Radar-device at setting time!"
                SPFlashtxtZeit4 = "Error at setting time!"

                SPFlashtxtDatum1 = "Speedpacer Flash date settings"
                SPFlashtxtDatum2 = "No reaction at setting date!"
                SPFlashtxtDatum3 = "Wrong answer from Radar-device at setting date!"
                SPFlashtxtDatum4 = "Error at setting date!"

                SPFlashtxtSU1 = "Speedpacer Flash settings"
                SPFlashtxtSU2 = "No reaction at setting the lower threshold!"
                SPFlashtxtSU3 = "Wrong answer from Radar-device at setting the lower threshold!"
                SPFlashtxtSU4 = "Error at setting the lower threshold!"

                SPFlashtxtSO1 = "Speedpacer Flash settings"
                SPFlashtxtSO2 = "No reaction at setting the upper threshold!"
                SPFlashtxtSO3 = "Wrong answer from Radar-device at setting the upper threshold!"
                SPFlashtxtSO4 = "Error at setting the upper threshold!"

                SPFlashtxtSB1 = "Speedpacer Flash settings"
                SPFlashtxtSB2 = "No reaction at setting the blinkmode!"
                SPFlashtxtSB3 = "Wrong answer from Radar-device at setting the blinkmode!"
                SPFlashtxtSB4 = "Error at setting the blinkmode!"

                SPFlashtxtLL1 = "Speedpacer Flash Speicher löschen"
                SPFlashtxtLL2 = "No reaction at clearing the memory!"
                SPFlashtxtLL3 = "Wrong answer at clearing the memory!"
                SPFlashtxtLL4 = "Error at clearing the memory!"

                SPFlashtxtSN1 = "Speedpacer Flash settings"
                SPFlashtxtSN2 = "No reaction at setting bidirectional detection!"
                SPFlashtxtSN3 = "Wrong answer from Radar-device at setting bidirectional detection!"
                SPFlashtxtSN4 = "Error at setting bidirectional detection!"

                SPFlashtxtSH1 = "Speedpacer Flash settings"
                SPFlashtxtSH2 = "No reaction at setting LED brightness!"
                SPFlashtxtSH3 = "Wrong answer at setting LED brightness!"
                SPFlashtxtSH4 = "Error at setting LED brightness!"

                SPFlashtxtschliessen = "Close"

                SPFlashtxtersetzen1 = "Do you want to replace the existing file "
                SPFlashtxtersetzen2 = "?"

                SPFlashtxtDUE1 = "Bluetooth connection interrupted!"

            ' The Italian branch assigns the same controls and fields as the others. Its command
            ' words, such as the StopButton caption and the close word further down, are verbs in
            ' the infinitive, a form that new Italian command texts can follow for consistency.
            Case "IT"    'Italiano-----------------------------------------------------------

                SP_Flash.Text = "Trasferta dati Bluetooth"
                SP_Flash.DUE_überspringen.Text = "Saltare trasferta dati"
                SP_Flash.dut1.Text = "Bluetooth Seriale Port COM:"
                SP_Flash.dut2.Text = "Dati memorizzati:"
                SP_Flash.Uhrzeitlbl.Text = "Orario:"
                SP_Flash.Datumlbl.Text = "Data:"
                SP_Flash.SUlbl.Text = "Velocita minima predisponibile:"
                SP_Flash.Einheit1lbl.Text = Einheiten
                SP_Flash.Speicher_löschen.Text = "Cancellare contenuto memorizzatore"
                SP_Flash.Bidirekt_CheckBox.Text = "Rilevazione dati bidirezionale"
                SP_Flash.StartButton.Text = "START"
                SP_Flash.StopButton.Text = "Interrompere"

                ' As in German, Einheiten is joined in just before the closing bracket, so a
                ' change of unit reaches this sentence only through a new call. With Einheiten =
                ' "km/h" it ends "(0 fino 200 km/h)".
                SPFlashtxtSchwellen1 = "La velocita minima o massima predisponobile e`al di fuori dei limiti  (0 fino 200 " + Einheiten + ")"
                SPFlashtxtSchwellen2 = "Regolare velocita predisponibile"

                SPFlashtxtCom1 = "Il numero della COM-Port e`al di fuori die limiti (0 fino 16)"
                SPFlashtxtCom2 = "COM-Port"

                SPFlashtxtSchnittstelle1 = "Questa interfaccia non e`disponibile!"
                SPFlashtxtSchnittstelle2 = "Aprire l' interfaccia"

                SPFlashtxtVerbindungsaufbau1 = "Erigere comunicazione"
                SPFlashtxtVerbindungsaufbau2 = "Nessuna reazione del radar!"
                SPFlashtxtVerbindungsaufbau3 = "Risposta errata del radar!"
                SPFlashtxtVerbindungsaufbau4 = "Errore nella richiesta dati!"

                SPFlashtxtAnzDS1 = "Quantita dati"
                SPFlashtxtAnzDS2 = "Nessuna reazione del radar!"
                SPFlashtxtAnzDS3 = "Risposta errata del radar!"
                SPFlashtxtAnzDS4 = "Errore nella richiesta dati!"

                SPFlashtxtneu = "Nuovo.GRS"
                ' The Italian filter keeps the same two pairs and four "|"-separated parts. Only
                ' the descriptions are translated, and the patterns *.GRS and *.* are unchanged.
                SPFlashtxtDateien = "Files dati del traffico (*.GRS)|*.GRS|Tutti i Files (*.*)|*.*"

                SPFlashtxtZeit1 = "Impostazione orario SPFlash"
                SPFlashtxtZeit2 = "Nessuna reazione nell' impostare l' orario!"
                SPFlashtxtZeit3 = "Risposta errata del radar nell' impostare l' orario!"
                SPFlashtxtZeit4 = "Errore nell' impostare l' orario!"

                SPFlashtxtDatum1 = "Impostazione data SPFlash"
                SPFlashtxtDatum2 = "Nessuna reazione nell' impostare la data!"
                SPFlashtxtDatum3 = "Risposta errata del radar nell' impostare la data!"
                SPFlashtxtDatum4 = "Errore nell' impostare la data!"

                SPFlashtxtSU1 = "Impostazioni SPFlash"
                SPFlashtxtSU2 = "Nessuna reazione nell' impostare la velocita minima predisponibile!"
                SPFlashtxtSU3 = "Risposta errata del radar nell' impostare la velocita minima predisponibile!"
                SPFlashtxtSU4 = "Errore nell' impostare la velocita minima predisponibile!"

                SPFlashtxtSO1 = "Impostazioni SPFlash"
                SPFlashtxtSO2 = "Nessuna reazione nell' impostare la velocita massima predisponibile!"
                SPFlashtxtSO3 = "Risposta errata del radar nell' impostare la velocita massima predisponibile!"
                SPFlashtxtSO4 = "Errore nell' impostare la velocita massima predisponibile!"

                SPFlashtxtSB1 = "Impostazioni SPFlash"
                SPFlashtxtSB2 = "Nessuna reazione nell' impostare il modo lampeggiante!"
                SPFlashtxtSB3 = "Risposta errata del radar nell' impostare il modo lampeggiante!"
                SPFlashtxtSB4 = "Errore nell' impostare il modo lampeggiante!"

                SPFlashtxtLL1 = "Cancellare contenuto memorizzatore SPFlash"
                SPFlashtxtLL2 = "Nessuna reazione cancellando contenuto memorizzatore!"
                SPFlashtxtLL3 = "Risposta errata del radar cancellando contenuto memorizzatore!"
                SPFlashtxtLL4 = "Errore cancellando contenuto memorizzatore!"

                SPFlashtxtSN1 = "Impostazioni SPFlash"
                SPFlashtxtSN2 = "Nessuna reazione nell' impostare rilevazione dati bidirezionale!"
                SPFlashtxtSN3 = "Risposta errata del radar nell' impostare rilevazione dati bidirezionale!"
                SPFlashtxtSN4 = "Errore nell' impostare rilevazione dati bidirezionale!"

                SPFlashtxtSH1 = "Impostazioni SPFlash"
                SPFlashtxtSH2 = "Nessuna reazione nell' impostare la luminosita dei LED!"
                SPFlashtxtSH3 = "Risposta errata del radar nell' impostare la luminosita dei LED!"
                SPFlashtxtSH4 = "Errore nell' impostare la luminosita dei LED!"

                SPFlashtxtschliessen = "Chiudere"

                ' Worked through with the Italian default name: ersetzen1, then "Nuovo.GRS", then
                ' ersetzen2 gives "Vuole sostituire il file esistente Nuovo.GRS?". Here the second
                ' half is only "?", so the name sits directly before the question mark.
                SPFlashtxtersetzen1 = "Vuole sostituire il file esistente "
                SPFlashtxtersetzen2 = "?"

                SPFlashtxtDUE1 = "Connessione Bluetooth interrotto!"

            ' This branch assigns English texts.
            Case "NL"     'Dutch----------------------------------------------------------------

                ' Since this branch holds English text, a Dutch translation can replace these
                ' strings one for one without touching any other code. The Case value "NL" and the
                ' order of assignments stay as they are.
                SP_Flash.Text = "Bluetooth data transfer"
                SP_Flash.DUE_überspringen.Text = "Skip file transfer"
                SP_Flash.dut1.Text = "Serial Bluetooth Port COM:"
                SP_Flash.dut2.Text = "Records in memory:"
                SP_Flash.Uhrzeitlbl.Text = "Time:"
                SP_Flash.Datumlbl.Text = "Date:"
                SP_Flash.SUlbl.Text = "Lower speed threshold:"
                SP_Flash.Einheit1lbl.Text = Einheiten
                SP_Flash.Speicher_löschen.Text = "Clear memory"
                SP_Flash.Bidirekt_CheckBox.Text = "Activate bidirectional recording"
                SP_Flash.StartButton.Text = "START"
                SP_Flash.StopButton.Text = "Cancel"

                SPFlashtxtSchwellen1 = "The lower or upper speed threshold is out of the valid range (0 to 200 " + Einheiten + ")"
                SPFlashtxtSchwellen2 = "Invalid speed threshold"

                SPFlashtxtCom1 = "The COM-Port number is out of the valid range (0 bis 16)"
                SPFlashtxtCom2 = "COM-Port"

                SPFlashtxtSchnittstelle1 = "This COM-Port is not available!"
                SPFlashtxtSchnittstelle2 = "Opening the COM-Port"

                SPFlashtxtVerbindungsaufbau1 = "Communication error"
                SPFlashtxtVerbindungsaufbau2 = "No reaction from Radar-device!"
                SPFlashtxtVerbindungsaufbau3 = "Wrong answer from Radar-device!"
                SPFlashtxtVerbindungsaufbau4 = "Error during transmission!"

                SPFlashtxtAnzDS1 = "Number of records"
                SPFlashtxtAnzDS2 = "No reaction from Radar-device!"
                SPFlashtxtAnzDS3 = "Wrong answer from Radar-device!"
                SPFlashtxtAnzDS4 = "Error during transmission!"

                SPFlashtxtneu = "New.GRS"
                SPFlashtxtDateien = "Traffic Data Files (*.GRS)|*.GRS|All Files (*.*)|*.*"

                SPFlashtxtZeit1 = "Speedpacer Flash time settings"
                SPFlashtxtZeit2 = "No reaction at setting time!"
                SPFlashtxtZeit3 = "Wrong answer from Radar-device at setting time!"
                SPFlashtxtZeit4 = "Error at setting time!"

                ' This title differs from its English counterpart only in the capital D. A
                ' case-sensitive search for the English text across branches will not find both.
                SPFlashtxtDatum1 = "Speedpacer Flash Date settings"
                SPFlashtxtDatum2 = "No reaction at setting date!"
                SPFlashtxtDatum3 = "Wrong answer from Radar-device at setting date!"
                SPFlashtxtDatum4 = "Error at setting date!"

                SPFlashtxtSU1 = "Speedpacer Flash settings"
                SPFlashtxtSU2 = "No reaction at setting the lower threshold!"
                SPFlashtxtSU3 = "Wrong answer from Radar-device at setting the lower threshold!"
                SPFlashtxtSU4 = "Error at setting the lower threshold!"

                SPFlashtxtSO1 = "Speedpacer Flash settings"
                SPFlashtxtSO2 = "No reaction at setting the upper threshold!"
                SPFlashtxtSO3 = "Wrong answer from Radar-device at setting the upper threshold!"
                SPFlashtxtSO4 = "Error at setting the upper threshold!"

                SPFlashtxtSB1 = "Speedpacer Flash settings"
                SPFlashtxtSB2 = "No reaction at setting the blinkmode!"
                SPFlashtxtSB3 = "Wrong answer from Radar-device at setting the blinkmode!"
                SPFlashtxtSB4 = "Error at setting the blinkmode!"

                SPFlashtxtLL1 = "Speedpacer Flash Speicher löschen"
                SPFlashtxtLL2 = "No reaction at clearing the memory!"
                SPFlashtxtLL3 = "Wrong answer at clearing the memory!"
                SPFlashtxtLL4 = "Error at clearing the memory!"

                SPFlashtxtSN1 = "Speedpacer Flash settings"
                SPFlashtxtSN2 = "No reaction at setting bidirectional detection!"
                SPFlashtxtSN3 = "Wrong answer from Radar-device at setting bidirectional detection!"
                SPFlashtxtSN4 = "Error at setting bidirectional detection!"

                SPFlashtxtSH1 = "Speedpacer Flash settings"
                SPFlashtxtSH2 = "No reaction at setting LED brightness!"
                SPFlashtxtSH3 = "Wrong answer at setting LED brightness!"
                SPFlashtxtSH4 = "Error at setting LED brightness!"

                SPFlashtxtschliessen = "Close"

                SPFlashtxtersetzen1 = "Do you want to replace the existing file "
                SPFlashtxtersetzen2 = "?"

                SPFlashtxtDUE1 = "Bluetooth connection interrupted!"

            ' The code for Czech is "CZ", not the ISO 639 code "cs". Sprache must hold exactly
            ' this value.
            Case "CZ"     'Czech------------------------------------------------------------

                ' The Czech branch covers the same controls and fields as every other branch.
                ' After a call with "CZ", none of the texts a branch assigns is left over from an
                ' earlier language.
                SP_Flash.Text = "Prenos dat pres Bluetooth"
                SP_Flash.DUE_überspringen.Text = "Preskocit prenos dat"
                SP_Flash.dut1.Text = "Sériový Bluetooth port na COM:"
                SP_Flash.dut2.Text = "Záznamy v pameti:"
                SP_Flash.Uhrzeitlbl.Text = "Cas:"
                SP_Flash.Datumlbl.Text = "Datum:"
                SP_Flash.SUlbl.Text = "Dolní omezení rychlosti:"
                SP_Flash.Einheit1lbl.Text = Einheiten
                SP_Flash.Speicher_löschen.Text = "Vymazat pamet"
                SP_Flash.Bidirekt_CheckBox.Text = "Obousmerné zaznamenávání"
                SP_Flash.StartButton.Text = "START"
                SP_Flash.StopButton.Text = "Zrušit"

                SPFlashtxtSchwellen1 = "Dolní nebo horní omezení rychlosti je mimo platný rozsah (0 až 200 " + Einheiten + ")"
                SPFlashtxtSchwellen2 = "Nastavení omezení"

                SPFlashtxtCom1 = "Císlo portu je mimo rozsah (0 až 16)"
                SPFlashtxtCom2 = "COM-Port"

                SPFlashtxtSchnittstelle1 = "Tento COM-Port nelze použít!"
                SPFlashtxtSchnittstelle2 = "Otevírání COM-Portu"

                SPFlashtxtVerbindungsaufbau1 = "Chyba komunikace"
                SPFlashtxtVerbindungsaufbau2 = "Žádná reakce prístroje!"
                SPFlashtxtVerbindungsaufbau3 = "Špatná odpoved prístroje!"
                SPFlashtxtVerbindungsaufbau4 = "Chyba pri prenosu!"

                SPFlashtxtAnzDS1 = "Pocet záznamu"
                SPFlashtxtAnzDS2 = "Žádná reakce prístroje!"
                SPFlashtxtAnzDS3 = "Špatná odpoved prístroje!"
                SPFlashtxtAnzDS4 = "Chyba pri prenosu!"

                SPFlashtxtneu = "Nový.GRS"
                SPFlashtxtDateien = "Soubory statistiky provozu (*.GRS)|*.GRS|Všechny soubory (*.*)|*.*"

                SPFlashtxtZeit1 = "Speedpacer Flash Nastavení casu"
                SPFlashtxtZeit2 = "Žádná reakce pri nastavení casu!"
                SPFlashtxtZeit3 = "Špatná odpoved prístroje pri nastavení casu!"
                SPFlashtxtZeit4 = "Chyba pri nastavení casu!"

                SPFlashtxtDatum1 = "Speedpacer Flash Nastavení data"
                SPFlashtxtDatum2 = "Žádná reakce pri nastavení data!"
                SPFlashtxtDatum3 = "Špatná odpoved prístroje pri nastavení data!"
                SPFlashtxtDatum4 = "Chyba pri nastavení data!"

                SPFlashtxtSU1 = "Speedpacer Flash Nastavení"
                SPFlashtxtSU2 = "Žádná reakce pri nastavení dolního omezení!"
                SPFlashtxtSU3 = "Špatná odpoved prístroje pri nastavení dolního omezení!"
                SPFlashtxtSU4 = "Chyba pri nastavení dolního omezení!"

                SPFlashtxtSO1 = "Speedpacer Flash Nastavení"
                SPFlashtxtSO2 = "Žádná reakce pri nastavení horního omezení!"
                SPFlashtxtSO3 = "Špatná odpoved prístroje pri nastavení horního omezení!"
                SPFlashtxtSO4 = "Chyba pri nastavení horního omezení!"

                SPFlashtxtSB1 = "Speedpacer Flash Nastavení"
                SPFlashtxtSB2 = "Žádná reakce pri nastavení blikajícího ukazatele!"
                SPFlashtxtSB3 = "Špatná odpoved prístroje pri nastavení blikajícího ukazatele!"
                SPFlashtxtSB4 = "Chyba pri nastavení blikajícího ukazatele!"

                SPFlashtxtLL1 = "Vymazat pamet SPFlash"
                SPFlashtxtLL2 = "Žádná reakce pri mazání pameti!"
                SPFlashtxtLL3 = "Špatná odpoved prístroje pri mazání pameti!"
                SPFlashtxtLL4 = "Chyba pri mazání pameti!"

                SPFlashtxtSN1 = "Speedpacer Flash Nastavení"
                SPFlashtxtSN2 = "Žádná reakce pri nastavení obousmerného zaznamenávání!"
                SPFlashtxtSN3 = "Špatná odpoved prístroje pri nastavení obousmerného zaznamenávání!"
                SPFlashtxtSN4 = "Chyba pri nastavení obousmerného zaznamenávání!"

                SPFlashtxtSH1 = "Speedpacer Flash Nastavení"
                SPFlashtxtSH2 = "Žádná reakce pri nastavení svítivosti LED!"
                SPFlashtxtSH3 = "Špatná odpoved prístroje pri nastavení svítivosti LED!"
                SPFlashtxtSH4 = "Chyba pri nastavení svítivosti LED!"

                SPFlashtxtschliessen = "Zavrít"

                SPFlashtxtersetzen1 = "Opravdu chcete nahradit existující soubor "
                SPFlashtxtersetzen2 = "?"

                ' This literal contains characters outside the Latin-1 range. The source file must
                ' be saved in an encoding such as UTF-8 that keeps them, since a single-byte save
                ' would turn them into other characters in the message.
                SPFlashtxtDUE1 = "Přerušeno spojení Bluetooth!"

            ' The code for Swedish is "SE", not the ISO 639 code "sv". Sprache must hold exactly
            ' this value.
            Case "SE"     'Swedish------------------------------------------------------------

                SP_Flash.Text = "Bluetooth Dataöveröring"
                SP_Flash.DUE_überspringen.Text = "Avbryt dataöverföring"
                SP_Flash.dut1.Text = "Seriel Bluetooth port COM"
                SP_Flash.dut2.Text = "Registreringar i minnet:"
                SP_Flash.Uhrzeitlbl.Text = "Tid:"
                SP_Flash.Datumlbl.Text = "Datum:"
                SP_Flash.SUlbl.Text = "Nedre hastighetsgräns:"
                SP_Flash.Einheit1lbl.Text = Einheiten
                SP_Flash.Speicher_löschen.Text = "Rensa minnet"
                ' Swedish uses its own term, "mötande trafik", for the bidirectional setting, both
                ' in this caption and in SN2 to SN4. A change of that term touches both places in
                ' this branch.
                SP_Flash.Bidirekt_CheckBox.Text = "Aktivera räkning  för mötande trafik"
                SP_Flash.StartButton.Text = "START"
                SP_Flash.StopButton.Text = "Ångra"

                SPFlashtxtSchwellen1 = "Övre eller nedre hastighetsgräns är utanför tillåtet område (0 - 200 " + Einheiten + ")"
                SPFlashtxtSchwellen2 = "Ogiltig hastighetsgräns"

                SPFlashtxtCom1 = "COM porten är utanför giltigt område (0 - 16)"
                SPFlashtxtCom2 = "COM-Port"

                SPFlashtxtSchnittstelle1 = "Denna COM-port är ej tillgänglig!"
                SPFlashtxtSchnittstelle2 = "Öppnar COM-Porten"

                SPFlashtxtVerbindungsaufbau1 = "Komunikations fel"
                SPFlashtxtVerbindungsaufbau2 = "Ingen kontakt med Radarenheten!"
                SPFlashtxtVerbindungsaufbau3 = "Fel svar från Radarenheten!"
                SPFlashtxtVerbindungsaufbau4 = "Fel vid överföring!"

                SPFlashtxtAnzDS1 = "Antal registreringar"
                SPFlashtxtAnzDS2 = "Inget svar från Radarenheten!"
                SPFlashtxtAnzDS3 = "Fel svar från Radarenheten!"
                SPFlashtxtAnzDS4 = "Fel vid överföring!"

                ' Each branch picks its own default name, and all nine end in .GRS. A file saved
                ' under the default name in any language therefore still matches the first filter
                ' entry of any other language.
                SPFlashtxtneu = "Ny.GRS"
                SPFlashtxtDateien = "Trafik data filer (*.GRS)|*.GRS|All Files (*.*)|*.*"

                SPFlashtxtZeit1 = "Speedpacer Flash tids inställningar"
                SPFlashtxtZeit2 = "Inget svar vid tidsinställning!"
                SPFlashtxtZeit3 = "Fel vid inställning av tid i Radarenheten!"
                SPFlashtxtZeit4 = "Fel vid tidsinställning!"

                SPFlashtxtDatum1 = "Speedpacer Flash datuminställningar"
                SPFlashtxtDatum2 = "Ingen reaktion vid inställning av datum!"
                SPFlashtxtDatum3 = "Fel vid inställning av datum i Radarenheten!"
                SPFlashtxtDatum4 = "Fel vid datuminställning!"

                SPFlashtxtSU1 = "Speedpacer Flash inställningar"
                SPFlashtxtSU2 = "Fel vid inställning av nedre hastighetsgräns!"
                SPFlashtxtSU3 = "Fel svar från Radarenheten vid nedre hastighetsgräns!"
                SPFlashtxtSU4 = "Fel vid inställning av undre hastighetsgräns!"

                SPFlashtxtSO1 = "Speedpacer Flash inställningar"
                SPFlashtxtSO2 = "Ingen reaktion vid inställning av övre hastighetsgräns!"
                SPFlashtxtSO3 = "Fel svar från Radarenheten vid övre hastighetsgräns!"
                SPFlashtxtSO4 = "Fel vid inställning av övre hastighetsgräns!"

                SPFlashtxtSB1 = "Speedpacer Flash inställningar"
                SPFlashtxtSB2 = "Fel vid inställning av blinkning!"
                SPFlashtxtSB3 = "Fel svar från Radarenheten vid blinknings inställning!"
                SPFlashtxtSB4 = "Fel vid blinknings inställning!"

                ' Here LL1 holds the same general settings title as SU1, SO1, SB1, SN1 and SH1. In
                ' this branch the memory-clearing heading does not name the action, and only LL2
                ' to LL4 do.
                SPFlashtxtLL1 = "Speedpacer Flash inställningar"
                SPFlashtxtLL2 = "Fel vid tömning av minnet!"
                SPFlashtxtLL3 = "Fel svar när minnet raderades!"
                SPFlashtxtLL4 = "Fel vid minnesradering!"

                SPFlashtxtSN1 = "Speedpacer Flash inställningar"
                SPFlashtxtSN2 = "Ingen reaktion vid inställning av mötande trafik!"
                SPFlashtxtSN3 = "Fel svar från Radarenheten vid mötande trafik inställning!"
                SPFlashtxtSN4 = "Fel vid inställning av mötande trafik!"

                SPFlashtxtSH1 = "Speedpacer Flash inställningar"
                SPFlashtxtSH2 = "Ingen reaktion vid inställning av LED ljusinställning!"
                SPFlashtxtSH3 = "Fel svar från Radarenheten vid LED ljusinställning!"
                SPFlashtxtSH4 = "Fel vid LED ljusinställning!"

                SPFlashtxtschliessen = "Stäng"

                ' In this branch, the replace question and the connection message are assigned in
                ' English.
                SPFlashtxtersetzen1 = "Do you want to replace the existing file "
                SPFlashtxtersetzen2 = "?"

                SPFlashtxtDUE1 = "Bluetooth connection interrupted!"

            Case "HU"    'Hungarian-------------------------------------------------------------

                SP_Flash.Text = "Bluetooth adatátvitel"
                SP_Flash.DUE_überspringen.Text = "Adatletöltés átugrása"
                SP_Flash.dut1.Text = "Soros Bluetooth kapcsolat COM:"
                SP_Flash.dut2.Text = "Adatok a memóriában:"
                SP_Flash.Uhrzeitlbl.Text = "Idõpont:"
                SP_Flash.Datumlbl.Text = "Dátum:"
                SP_Flash.SUlbl.Text = "Alsó sebességhatár:"
                SP_Flash.Einheit1lbl.Text = Einheiten
                SP_Flash.Speicher_löschen.Text = "Memória törlése"
                SP_Flash.Bidirekt_CheckBox.Text = "Kétirányú érzékelés"
                SP_Flash.StartButton.Text = "START"
                SP_Flash.StopButton.Text = "Megszakítás"

                ' The Hungarian range is written "0-200" with no spaces, and Einheiten follows
                ' after one space. With "km/h" the text ends "(0-200 km/h)".
                SPFlashtxtSchwellen1 = "Az alsó vagy felsõ sebességhatár a megadható tartományon kívûlre esik (0-200 " + Einheiten + ")"
                SPFlashtxtSchwellen2 = "Határbeállítások"

                SPFlashtxtCom1 = "A COM-soros port száma a megadható tartományon kívûlre esik (0-16)"
                SPFlashtxtCom2 = "COM-soros port"

                SPFlashtxtSchnittstelle1 = "Ez a csatlakozó nem elérhetö!"
                SPFlashtxtSchnittstelle2 = "A csatlakozó megnyitása"

                SPFlashtxtVerbindungsaufbau1 = "Kapcsolatlétesítés"
                SPFlashtxtVerbindungsaufbau2 = "A radarberendezés nem reagál!"
                SPFlashtxtVerbindungsaufbau3 = "Hibásan válaszolt a radarberendezés!"
                SPFlashtxtVerbindungsaufbau4 = "Hiba a lekérdezéskor!"

                SPFlashtxtAnzDS1 = "Adatok száma"
                SPFlashtxtAnzDS2 = "A radarberendezés nem reagál!"
                SPFlashtxtAnzDS3 = "Hibásan válaszolt a radarberendezés!"
                SPFlashtxtAnzDS4 = "Hiba a lekérdezéskor!"

                SPFlashtxtneu = "Új.GRS"
                ' The Hungarian filter keeps the four "|"-separated parts, with translated
                ' descriptions and the unchanged patterns *.GRS and *.*, so the dialog offers the
                ' same two choices as in every other language.
                SPFlashtxtDateien = "Forgalomstatisztikai könyvtárak (*.GRS)|*.GRS|minden könyvtár (*.*)|*.*"

                SPFlashtxtZeit1 = "Speedpacer Flash Idõbeállítás"
                SPFlashtxtZeit2 = "Nincs reakció az idõ beállításánál!"
                SPFlashtxtZeit3 = "Hibásan válaszolt a radarberendezés az idõ beállításnál!"
                SPFlashtxtZeit4 = "Hiba az idõ beállításánál!"

                SPFlashtxtDatum1 = "Speedpacer Flash Dátumbeállítás"
                SPFlashtxtDatum2 = "Nincs reakció a dátum beállításánál!"
                SPFlashtxtDatum3 = "Hibásan válaszolt a radarberendezés a dátum beállításnál!"
                SPFlashtxtDatum4 = "Hiba a dátum beállításánál!"

                SPFlashtxtSU1 = "Speedpacer Flash Beállítás"
                SPFlashtxtSU2 = "Nincs reakció az alsó érték beállításánál!"
                SPFlashtxtSU3 = "Hibásan válaszolt a radarberendezés az alsó sebességhatár beállításánál!"
                SPFlashtxtSU4 = "Hiba az alsó érték beállíátásánál!"

                SPFlashtxtSO1 = "Speedpacer Flash Beállítás"
                SPFlashtxtSO2 = "Nincs reakció a felsõ érték beállításánál!"
                SPFlashtxtSO3 = "Hibásan válaszolt a radarberendezés a felsõ sebességhatár beállításánál!"
                SPFlashtxtSO4 = "Hiba a felsõ érték beállításánál!"

                SPFlashtxtSB1 = "Speedpacer Flash Beállítás"
                SPFlashtxtSB2 = "Nincs reakció a villogó módusz beállításánál!"
                SPFlashtxtSB3 = "Hibásan válaszolt a radarberendezés a villogó módusz beállításánál!"
                SPFlashtxtSB4 = "Hiba a villogó módusz beállításánál!"

                SPFlashtxtLL1 = "Speedpacer Flash Memória törlése"
                SPFlashtxtLL2 = "Nincs reakció a memória törlésénél!"
                SPFlashtxtLL3 = "Hibásan válaszolt a radarberendezés a memória törlésénél!"
                SPFlashtxtLL4 = "Hiba a memória törlésénél!"

                SPFlashtxtSN1 = "Speedpacer Flash Beállítás"
                SPFlashtxtSN2 = "Nincs reakció a kétirányú érzékelés beállíátásánál!"
                SPFlashtxtSN3 = "Hibásan válaszolt a radarberendezés a kétirányú érzékelés beállításánál!"
                SPFlashtxtSN4 = "Hiba a kétirányú érzékelés beállításánál!"

                SPFlashtxtSH1 = "Speedpacer Flash Beállítás"
                SPFlashtxtSH2 = "Nincs reakció a LED-fényerõsség beállításánál!"
                SPFlashtxtSH3 = "Hibásan válaszolt a radarberendezés a LED-fényerõsség beállításánál!"
                SPFlashtxtSH4 = "Hiba a LED-fényerõsség beállításánál!"

                SPFlashtxtschliessen = "Bezár"

                ' In this branch, the replace question and the connection message are assigned in
                ' English.
                SPFlashtxtersetzen1 = "Do you want to replace the existing file "
                SPFlashtxtersetzen2 = "?"

                SPFlashtxtDUE1 = "Bluetooth connection interrupted!"

            ' The Spanish branch is the only one that changes the START caption, and its titles
            ' use a different name prefix from the other branches. A search for the common title
            ' text across languages therefore skips this branch.
            Case "ES"    'Spanish-------------------------------------------------------

                SP_Flash.Text = "Transferencia de datos Bluetooth"
                SP_Flash.DUE_überspringen.Text = "Saltar transferencia de archivos"
                SP_Flash.dut1.Text = "Puerto COM Bluetooth serie"
                SP_Flash.dut2.Text = "Registros en memoria:"
                SP_Flash.Uhrzeitlbl.Text = "Hora:"
                SP_Flash.Datumlbl.Text = "Fecha:"
                SP_Flash.SUlbl.Text = "Velocidad mínima:"
                SP_Flash.Einheit1lbl.Text = Einheiten
                SP_Flash.Speicher_löschen.Text = "Limpiar memoria"
                SP_Flash.Bidirekt_CheckBox.Text = "Activar la grabación bidireccional"
                SP_Flash.StartButton.Text = "INICIO"
                SP_Flash.StopButton.Text = "Cancelar"

                ' With Einheiten = "km/h" this ends "(0 a 200 km/h)". The unit again sits just
                ' inside the closing bracket, as in every branch.
                SPFlashtxtSchwellen1 = "El limite superior e inferior están fuera del rángo válido (0 a 200 " + Einheiten + ")"
                SPFlashtxtSchwellen2 = "Límite de velocidad no válido"

                SPFlashtxtCom1 = "El número de Puerto COM esta fuera del rango permitido (0 bis 16)"
                SPFlashtxtCom2 = "Puerto COM"

                SPFlashtxtSchnittstelle1 = "Este Puerto Com no está disponible"
                SPFlashtxtSchnittstelle2 = "Abriendo el Puerto Com"

                SPFlashtxtVerbindungsaufbau1 = "Error de comunicación"
                SPFlashtxtVerbindungsaufbau2 = "No hay respuesta del dispositivo radar"
                SPFlashtxtVerbindungsaufbau3 = "Respuesta erronea del dispositivo radar"
                SPFlashtxtVerbindungsaufbau4 = "Error durante la transmisión"

                SPFlashtxtAnzDS1 = "Número de registros"
                SPFlashtxtAnzDS2 = "No hay respuesta del dispositivo radar"
                SPFlashtxtAnzDS3 = "Respuesta erronea del dispositivo radar"
                SPFlashtxtAnzDS4 = "Error durante la transmisión"

                SPFlashtxtneu = "Nuevo.GRS"
                SPFlashtxtDateien = "Ficheros datos trafico (*.GRS)|*.GRS|Todos los ficheros (*.*)|*.*"

                SPFlashtxtZeit1 = "Ajustes de hora en BT Comm"
                SPFlashtxtZeit2 = "No hay respuesta al ajuste de hora"
                SPFlashtxtZeit3 = "Respuesta erronea al ajuste de hora"
                SPFlashtxtZeit4 = "Error al ajuste de hora."

                SPFlashtxtDatum1 = "BT Comm Ajustes de fecha"
                SPFlashtxtDatum2 = "No hay respuesta al ajuste de fecha"
                SPFlashtxtDatum3 = "Respuesta erronea al ajuste de fecha"
                SPFlashtxtDatum4 = "Error al ajuste de fecha."

                SPFlashtxtSU1 = "Ajustes BT Comm"
                SPFlashtxtSU2 = "No hay respuesta al ajuste del limite inferior"
                SPFlashtxtSU3 = "Respuesta erronea del dispositvo radar al ajuste del limite inferior"
                SPFlashtxtSU4 = "Error al ajustar el limite inferior"

                SPFlashtxtSO1 = "Ajustes BT Comm"
                SPFlashtxtSO2 = "No hay respuesta al ajustar el limite superior"
                SPFlashtxtSO3 = "Respuesta erronea del dispositivo radar al ajustar el limite superior"
                SPFlashtxtSO4 = "Error al ajustar el limite superior"

                SPFlashtxtSB1 = "Ajustes BT Comm"
                SPFlashtxtSB2 = "No hay respuesta al ajustar el modo parpadeo"
                SPFlashtxtSB3 = "Respuesta erronea del dispositivo radar al ajustar el modo parpadeo"
                SPFlashtxtSB4 = "Error al ajustar el modo parpadeo"

                SPFlashtxtLL1 = "Borrar memoria BT Comm"
                SPFlashtxtLL2 = "No hay respuesta al borrar la memoria"
                SPFlashtxtLL3 = "Error de respuesta al limpiar la memoria"
                SPFlashtxtLL4 = "Error al borrar la memoria"

                SPFlashtxtSN1 = "Ajustes BT Comm"
                SPFlashtxtSN2 = "No hay respuesta al ajuste de detección bidireccional"
                SPFlashtxtSN3 = "Respuesta erronea del dispositvo radar al ajuste de la detección bidireccional"
                SPFlashtxtSN4 = "Error de ajuste en la detección bidireccional"

                SPFlashtxtSH1 = "Ajustes BT Comm"
                SPFlashtxtSH2 = "No hay respuesta al ajuste de luminosidad de los LED"
                SPFlashtxtSH3 = "Respuesta erronea al ajuste de luminosidad de los LED"
                SPFlashtxtSH4 = "Error en el ajuste de luminosidad de los LED"

                SPFlashtxtschliessen = "Cerrar"

                ' Worked through: ersetzen1, then "Nuevo.GRS", then ersetzen2 gives "Desea
                ' reemplazar el archivo existente Nuevo.GRS?", with the trailing space in the
                ' first half keeping the name apart from the text before it.
                SPFlashtxtersetzen1 = "Desea reemplazar el archivo existente "
                SPFlashtxtersetzen2 = "?"

                SPFlashtxtDUE1 = "Conexión Bluetooth interrumpida!"

            ' The French branch is the last Case, but the order of Case clauses has no effect
            ' here. The nine codes are distinct, and Select Case runs only the first clause that
            ' matches.
            Case "FR"    'Francais-----------------------------------------------------

                SP_Flash.Text = "Transfert de données Bluetooth"
                SP_Flash.DUE_überspringen.Text = "Sauter le transfert de données"
                SP_Flash.dut1.Text = "Connexion sérielle Bluetooth sur COM:"
                SP_Flash.dut2.Text = "Enregistrements dans la mémoire:"
                SP_Flash.Uhrzeitlbl.Text = "Heure:"
                SP_Flash.Datumlbl.Text = "Date:"
                SP_Flash.SUlbl.Text = "Seuil de vitesse inférieur:"
                SP_Flash.Einheit1lbl.Text = Einheiten
                SP_Flash.Speicher_löschen.Text = "Effacer mémoire"
                SP_Flash.Bidirekt_CheckBox.Text = "Enregistrement de vitesse bidirectionnelle"
                SP_Flash.StartButton.Text = "START"
                SP_Flash.StopButton.Text = "Annulé"

                ' With Einheiten = "km/h" this ends "(0 à 200 km/h)". Like every branch, it holds
                ' the unit only as of this call.
                SPFlashtxtSchwellen1 = "Le seuil inférieur ou supérieur se situe sous la zone alléguée (0 à 200 " + Einheiten + ")"
                SPFlashtxtSchwellen2 = "Réglage de seuil"

                SPFlashtxtCom1 = "Le numéro d'interface COM se trouve à l'extérieur de la zone alléguée (0 -16)"
                SPFlashtxtCom2 = "Interface COM"

                SPFlashtxtSchnittstelle1 = "Cette interface n'est pas disponible !"
                SPFlashtxtSchnittstelle2 = "Ouvrir l'interface"

                SPFlashtxtVerbindungsaufbau1 = "Etablissement de la communication"
                SPFlashtxtVerbindungsaufbau2 = "Pas de réaction du radar"
                SPFlashtxtVerbindungsaufbau3 = "Mauvaise réponse du radar"
                SPFlashtxtVerbindungsaufbau4 = "Erreur de transmission"

                SPFlashtxtAnzDS1 = "Nombre d'enregistrements"
                SPFlashtxtAnzDS2 = "Pas de réaction du radar"
                SPFlashtxtAnzDS3 = "Mauvaise réponse du radar"
                SPFlashtxtAnzDS4 = "Erreur de transmission"

                SPFlashtxtneu = "Nouveau.GRS"
                ' The French filter has the longest description of the nine, yet it still has
                ' exactly four parts. A description may be any length as long as it holds no "|".
                SPFlashtxtDateien = "Fichiers de statistiques de circulation (*.GRS)|*.GRS|tous les fichiers (*.*)|*.*"

                SPFlashtxtZeit1 = "Speedpacer Flash réglage de l'heure"
                SPFlashtxtZeit2 = "Aucune réaction lors du réglage de l'heure!"
                SPFlashtxtZeit3 = "Mauvaise réponse du radar lors du réglage de l'heure!"
                SPFlashtxtZeit4 = "Erreur lors du réglage de l'heure!"

                SPFlashtxtDatum1 = "Speedpacer Flash Réglage de la date"
                SPFlashtxtDatum2 = "Aucune réaction lors du réglage de la date!"
                SPFlashtxtDatum3 = "Mauvaise réponse du radar lors du réglage de la date!"
                SPFlashtxtDatum4 = "Erreur lors du réglage de la date!"

                SPFlashtxtSU1 = "Paramètre SPFlash"
                SPFlashtxtSU2 = "Aucune réaction lors du réglage du seuil inférieur!"
                SPFlashtxtSU3 = "Mauvaise réponse du radar lors du réglage du seuil inférieur!"
                SPFlashtxtSU4 = "Erreur lors du réglage du seuil inférieur!"

                SPFlashtxtSO1 = "Paramètre SPFlash"
                SPFlashtxtSO2 = "Aucune réaction lors du réglage du seuil supérieur!"
                SPFlashtxtSO3 = "Mauvaise réponse du radar lors du réglage du seuil supérieur!"
                SPFlashtxtSO4 = "Erreur lors du réglage du seuil supérieur!"

                SPFlashtxtSB1 = "Paramètre SPFlash"
                SPFlashtxtSB2 = "Aucune réaction lors du réglage du mode clignotant!"
                SPFlashtxtSB3 = "Mauvaise réponse du radar lors du réglage du mode clignotant!"
                SPFlashtxtSB4 = "Erreur lors du réglage du mode clignotant!"

                SPFlashtxtLL1 = "Speedpacer Flash effacer mémoire"
                SPFlashtxtLL2 = "Aucune réaction lors de l'effacement de la mémoire!"
                SPFlashtxtLL3 = "Mauvaise réponse du radar lors de l'effacement de la mémoire!"
                SPFlashtxtLL4 = "Erreur lors de l'effacement de la mémoire!"

                SPFlashtxtSN1 = "Speedpacer Flash réglage"
                SPFlashtxtSN2 = "Aucune réaction lors du réglage de la saisie des données bidirectionnelle!"
                SPFlashtxtSN3 = "Mauvaise réponse du radar lors du réglage de la saisie des données bidirectionnelle!"
                SPFlashtxtSN4 = "Erreur lors du réglage de la saisie des données bidirectionnelle!"

                SPFlashtxtSH1 = "Speedpacer Flash réglage"
                SPFlashtxtSH2 = "Aucune réaction lors du réglage de la luminosité LED!"
                SPFlashtxtSH3 = "Mauvaise réponse du radar lors du réglage de la luminosité LED!"
                SPFlashtxtSH4 = "Erreur lors du réglage de la luminosité LED!"

                SPFlashtxtschliessen = "Fermer"

                SPFlashtxtersetzen1 = "Voulez-vous remplacer le dossier existant "
                SPFlashtxtersetzen2 = "?"

                ' After the matched branch finishes, End Select leaves every field at its new
                ' value until the next call. Nothing here saves the previous language, so
                ' switching back means calling again with the old code.
                SPFlashtxtDUE1 = "Connexion Bluetooth interrompue"


        End Select

    End Sub


End Module
