''' <summary>
''' Shared texts for the Bluetooth setup window, kept as public module fields so any code in the
''' project can read them without qualification. They hold Nothing until SPuni_Sprache_laden has run
''' once. After that, they keep the texts of the last language loaded until the next call.
''' </summary>
Module SPuni_Sprachmodul

    'SPuni---------------------------------------------------------

    'Allgemein
    Public SPunitxtSchwellen1 As String
    ''' <summary>
    ''' Heading paired with the SPunitxtSchwellen1 body. Schwellen1 has Einheiten joined in at load
    ''' time, so both fields reflect the language and unit current at the last SPuni_Sprache_laden
    ''' call. With Einheiten holding km/h, for example, the German body ends in (0 bis 200 km/h),
    ''' and a later unit change leaves that text as it is until the method runs again.
    ''' </summary>
    Public SPunitxtSchwellen2 As String
    ''' <summary>
    ''' The COM message pair follows the same layout as the threshold pair above it: the first field
    ''' holds the message body and the second a short heading.
    ''' </summary>
    Public SPunitxtCom1 As String
    ''' <summary>
    ''' Heading for SPunitxtCom1. EN, IT, NL, CZ and SE all assign the same word COM-Port here, so
    ''' this heading does not change on every switch of language; only DE, HU, ES and FR use their
    ''' own wording.
    ''' </summary>
    Public SPunitxtCom2 As String
    ''' <summary>
    ''' Schnittstelle1 holds the body and Schnittstelle2 the heading, the same body-then-heading
    ''' order as the Schwellen and Com pairs. The numbered groups further down reverse this and put
    ''' the heading in slot 1, so slot 1 means heading only inside those groups, not across the
    ''' whole module.
    ''' </summary>
    Public SPunitxtSchnittstelle1 As String
    ''' <summary>
    ''' A module keeps a single copy of each field for the whole application, so every reader sees
    ''' the texts of the most recent SPuni_Sprache_laden call. Two windows cannot hold two languages
    ''' at once through these fields, and a call running while other code builds a message can
    ''' change a text between two reads.
    ''' </summary>
    Public SPunitxtSchnittstelle2 As String
    ''' <summary>
    ''' Each numbered group below uses one layout: 1 is a short heading, 2 is the message for no
    ''' reply from the device, 3 for a wrong reply, and 4 for a general error. Every language branch
    ''' fills the same slots in this order, so a caller can pick a slot by its number alone.
    ''' </summary>
    Public SPunitxtVerbindungsaufbau1 As String
    Public SPunitxtVerbindungsaufbau2 As String
    Public SPunitxtVerbindungsaufbau3 As String
    Public SPunitxtVerbindungsaufbau4 As String
    ''' <summary>
    ''' AnzDS uses the same four-slot layout as Verbindungsaufbau. In every branch except SE, AnzDS2
    ''' to AnzDS4 hold the same three strings as Verbindungsaufbau2 to 4. In SE slot 2 differs, so
    ''' the two groups cannot be merged into one without changing that text.
    ''' </summary>
    Public SPunitxtAnzDS1 As String
    Public SPunitxtAnzDS2 As String
    Public SPunitxtAnzDS3 As String
    Public SPunitxtAnzDS4 As String

    ''' <summary>
    ''' SPunitxtneu and SPunitxtDateien belong together: one is a file name ending in .GRS, the
    ''' other a filter list that offers *.GRS first.
    ''' </summary>
    Public SPunitxtneu As String
    ''' <summary>
    ''' If a file dialog's Filter receives this string, its default FilterIndex of 1 selects the
    ''' first pair, so *.GRS is preselected and the second pair shows every file. The text in
    ''' parentheses inside each description is only shown to the user, and the pattern after the
    ''' pipe does the filtering. A description must not itself contain a pipe, since that would
    ''' shift every later pair by one part.
    ''' </summary>
    Public SPunitxtDateien As String

    'Zeit
    Public SPunitxtZeit1 As String
    ''' <summary>
    ''' The Zeit group extends the four-slot layout with a fifth slot. Zeit1 is the heading, and
    ''' Zeit2 to Zeit4 are the no-reply, wrong-reply and general-error messages. Zeit5 is a prefix
    ''' ending in a colon and a space, meant to have a value appended to it rather than be shown
    ''' alone.
    ''' </summary>
    Public SPunitxtZeit2 As String
    Public SPunitxtZeit3 As String
    Public SPunitxtZeit4 As String
    Public SPunitxtZeit5 As String

    'Datum
    Public SPunitxtDatum1 As String
    ''' <summary>
    ''' Datum mirrors Zeit slot for slot, including the fifth prefix slot, so code that picks a Zeit
    ''' text by its slot number can pick the matching Datum text by the same number.
    ''' </summary>
    Public SPunitxtDatum2 As String
    Public SPunitxtDatum3 As String
    Public SPunitxtDatum4 As String
    Public SPunitxtDatum5 As String

    'Schwelle unten
    Public SPunitxtSU1 As String
    ''' <summary>
    ''' SU and SO are the lower- and upper-limit groups, both in the four-slot layout without a
    ''' fifth slot. In each branch SU1 and SO1 hold the same heading text, so only slots 2 to 4 tell
    ''' the user whether the lower or the upper limit failed.
    ''' </summary>
    Public SPunitxtSU2 As String
    Public SPunitxtSU3 As String
    Public SPunitxtSU4 As String

    'Schwelle oben
    Public SPunitxtSO1 As String
    ''' <summary>
    ''' SU and SO each speak of a single limit, while SL further down speaks of the limits together.
    ''' Each branch fills all three groups on its own, so a change to the wording about limits may
    ''' need to touch SU, SO and SL in the same branch.
    ''' </summary>
    Public SPunitxtSO2 As String
    Public SPunitxtSO3 As String
    Public SPunitxtSO4 As String

    'Blinken
    Public SPunitxtSB1 As String
    ''' <summary>
    ''' SB, LL, SN and SH keep the four-slot layout. In the German branch LL1 names its action,
    ''' erasing memory. SB1, SN1 and SH1 hold the generic settings heading also used by SU1 and SO1,
    ''' so for those groups the heading alone does not say which setting was being written.
    ''' </summary>
    Public SPunitxtSB2 As String
    Public SPunitxtSB3 As String
    Public SPunitxtSB4 As String

    'Speicher löschen
    Public SPunitxtLL1 As String
    Public SPunitxtLL2 As String
    Public SPunitxtLL3 As String
    Public SPunitxtLL4 As String

    'bidirektionale Datenerfassung
    Public SPunitxtSN1 As String
    Public SPunitxtSN2 As String
    Public SPunitxtSN3 As String
    Public SPunitxtSN4 As String

    'LED-Helligkeit
    Public SPunitxtSH1 As String
    ''' <summary>
    ''' SH holds the LED brightness messages. No control caption set in this module mentions
    ''' brightness, so these four fields are the only language-dependent wording for that setting
    ''' that SPuni_Sprache_laden provides.
    ''' </summary>
    Public SPunitxtSH2 As String
    Public SPunitxtSH3 As String
    Public SPunitxtSH4 As String

    'Datei ersetzen
    Public SPunitxtschliessen As String
    ''' <summary>
    ''' SPunitxtersetzen1 and SPunitxtersetzen2 are the text before and after a file name, not whole
    ''' sentences.
    ''' </summary>
    Public SPunitxtersetzen1 As String
    ''' <summary>
    ''' In the German branch ersetzen2 carries the verb, " ersetzt werden?", while the other
    ''' branches set it to a bare question mark. Code that joins the parts therefore has to treat
    ''' ersetzen2 as text of any length and not as a punctuation mark it could drop or replace.
    ''' </summary>
    Public SPunitxtersetzen2 As String

    'Bluetooth-Verbindung unterbrochen
    Public SPunitxtDUE1 As String

    'Farben Display
    Public SPunitxtFarben1 As String
    ''' <summary>
    ''' Farben has no control caption in this module, so its four fields carry all the wording about
    ''' display colours. In the German branch eight groups share the heading BT Comm Einstellung:
    ''' SU, SO, SB, SN, SH, Farben, SL and SW. Only their message slots 2 to 4 set them apart.
    ''' </summary>
    Public SPunitxtFarben2 As String
    Public SPunitxtFarben3 As String
    Public SPunitxtFarben4 As String

    'Schwellen (Limits)
    Public SPunitxtSL1 As String
    Public SPunitxtSL2 As String
    Public SPunitxtSL3 As String
    Public SPunitxtSL4 As String


    'Allgemein
    Public SPunitxtSpannung As String

    'Einstellungen
    Public SPunitxtWerte1 As String
    ''' <summary>
    ''' Werte1 is a heading, Werte2 the speed-range message and Werte3 the clock-range message.
    ''' Unlike the device groups, none of these three speaks of the device. They describe a value
    ''' that falls outside a range, and the ranges exist in this module only as text.
    ''' </summary>
    Public SPunitxtWerte2 As String
    Public SPunitxtWerte3 As String

    'Bilder (Werbebilder) schreiben
    Public SPunitxtSW1 As String
    ''' <summary>
    ''' SW holds the failure messages for writing pictures, in the four-slot layout. Success and the
    ''' no-picture cases are not in this group but in the Erfolgreich and KeinBild fields below,
    ''' which have no heading of their own.
    ''' </summary>
    Public SPunitxtSW2 As String
    Public SPunitxtSW3 As String
    Public SPunitxtSW4 As String

    ''' <summary>
    ''' Erfolgreich is the singular form for one picture and Erfolgreich2 the plural form for
    ''' several. KeinBild1 and KeinBild2 follow the same one and many split.
    ''' </summary>
    Public SPunitxtErfolgreich As String
    Public SPunitxtErfolgreich2 As String
    Public SPunitxtKeinBild1 As String
    ''' <summary>
    ''' KeinBild2 is the last of the 74 message fields the module declares. The German branch
    ''' assigns each of them exactly once, so it serves as a checklist when looking for a field that
    ''' another branch leaves out.
    ''' </summary>
    Public SPunitxtKeinBild2 As String


    '---------------------------------------------------------------------------------------------------------------

    Public Sub SPuni_Sprache_laden()

        '-Lädt den SPuni in der Sprache laut Benutzereinstellung

        Select Case Sprache
            ' Each Case sets the window's control texts first and then the message fields. There
            ' is no Case Else, so a language code not listed here changes nothing: the controls
            ' keep their current text, and the fields keep the previous language's values, or
            ' Nothing on a first call. Setting control Text must happen on the thread that created
            ' those controls.
            Case "DE"
                '-Deutsch

                '---------

                'SPuni laden

                'Beschriftung laden------------------------------------------

                SPuni.Text = "Garlavo Bluetooth Setup für " + Devicename
                ' The title takes Devicename as it is at the moment of this call. A later change
                ' to Devicename does not reach the title until this method runs again.
                SPuni.dut1.Text = "Serieller Bluetooth Port"

                ' SUlbl and SOlbl carry no number. The range the two limits must fall in appears
                ' only in the SPunitxtSchwellen1 text below, so a new range has to be written into
                ' that message in each branch, while these two captions stay as they are.
                SPuni.SUlbl.Text = "Unteres Limit:"
                SPuni.SOlbl.Text = "Oberes Limit:"
                ' The 50% figure is part of the German caption only, and none of the other
                ' branches puts a percentage into this text. It can therefore change here without
                ' touching another branch. Nothing in this method ties the figure to a setting
                ' value.
                SPuni.blinkend.Text = "Anzeige blinkend (50% Stromersparnis)"
                ' Speicher_löschen contains ö. VB accepts such letters in identifiers, but each
                ' reference has to spell the name the same way, so renaming the control also means
                ' editing this line in every branch.
                SPuni.Speicher_löschen.Text = "Nach Datenübertragung Speicher löschen"
                ' This caption uses the same words as the SN message group further down
                ' (bidirektionale Datenerfassung). Changing the wording here leaves SPunitxtSN2 to
                ' SN4 with the old term unless they are changed in the same branch.
                SPuni.Bidirekt_CheckBox.Text = "Bidirektionale Datenerfassung"

                'Beschriftung laden
                SPuni.Schwelle1lbl.Text = "Schwelle 1:"
                ' Schwelle 2 comes back in the Blinken_SL2_CheckBox caption, Blinken nur über
                ' Schwelle 2. Renaming or renumbering the thresholds therefore has to update that
                ' caption in the same branch to keep both references in step.
                SPuni.Schwelle2lbl.Text = "Schwelle 2:"

                ' The six unit labels get the same Einheiten value in every branch, so only the
                ' other texts depend on the language. Like the title, they keep the unit that was
                ' current when this method ran.
                SPuni.Einheit1lbl.Text = Einheiten
                SPuni.Einheit2lbl.Text = Einheiten
                SPuni.Einheit3lbl.Text = Einheiten
                SPuni.Einheit4lbl.Text = Einheiten
                SPuni.Einheit5lbl.Text = Einheiten
                SPuni.Einheit6lbl.Text = Einheiten

                ' This method sets only Text, never size or layout, so a longer caption in another
                ' language depends on the control's own sizing settings. For example, the German
                ' download caption, at 26 characters, is longer than the English Download Traffic
                ' Data at 21.
                SPuni.DownloadButton.Text = "Download der Verkehrsdaten"
                ' Geschw. is the same abbreviation that the UploadSpeedPicsButton caption below
                ' uses, which keeps the speed column and the speed-picture button consistent in
                ' German.
                SPuni.Speedlbl.Text = "Geschw."
                ' In the German branch Timelbl reads Uhrzeit, the same word that SPunitxtZeit5
                ' uses as its prefix, so a change of term may have to be made in both places.
                SPuni.Timelbl.Text = "Uhrzeit"

                ' The capitalised LESE is part of the literal. The read button's caption is
                ' written in ordinary case in the other branches, so the capitals are a choice of
                ' this branch alone.
                SPuni.ReadSettingsButton.Text = "LESE aktuelle Einstellungen"
                SPuni.UploadSettingsButton.Text = "Upload Einstellungen"
                ' The picture number ranges appear in these button texts only. The same numbers
                ' are repeated in every branch, so a change to the ranges has to be made in all of
                ' them.
                SPuni.UploadPicsButton.Text = "Upload Bilder 1 .. 89"
                ' The speed pictures span 103 to 255, which is 255 - 103 + 1 = 153 pictures, while
                ' the first button covers 1 to 89, which is 89 pictures. The numbers 90 to 102
                ' fall in neither range. The top value 255 is also the top of the speed range
                ' written into SPunitxtWerte2.
                SPuni.UploadSpeedPicsButton.Text = "Upload Geschw.- Bilder 103 .. 255"
                ' The selected-picture caption speaks of a single picture. It matches
                ' SPunitxtErfolgreich and SPunitxtKeinBild1 rather than their plural partners
                ' Erfolgreich2 and KeinBild2.
                SPuni.UploadSelPicButton.Text = "Upload des selektierten Bildes"

                ' Each run of this method overwrites AktEinstlbl together with every other caption
                ' it sets. If other code writes a status into this label, a later call of
                ' SPuni_Sprache_laden replaces that status with this default text.
                SPuni.AktEinstlbl.Text = "Ohne Zeitsteuerung"
                ' The quotes around Drag and Drop are single quotes inside a VB string literal. A
                ' double quote would need to be doubled.
                SPuni.DragDropInfolbl.Text = "Ziehen Sie mittels 'Drag and Drop' die Bilder in die gewünschten Felder!"

                ' The five time checkboxes and the five Display AUS boxes are numbered 1 to 5 in
                ' step. Each branch sets all ten, so no box keeps text from another language.
                SPuni.Zeit1CheckBox.Text = "Zeitpunkt 1"
                SPuni.Zeit2CheckBox.Text = "Zeitpunkt 2"
                SPuni.Zeit3CheckBox.Text = "Zeitpunkt 3"
                SPuni.Zeit4CheckBox.Text = "Zeitpunkt 4"
                SPuni.Zeit5CheckBox.Text = "Zeitpunkt 5"
                ' Within a branch all five Display AUS boxes get the same literal, so only their
                ' position and number tell them apart. The .NET runtime interns string literals,
                ' so each repeated literal refers to one stored string rather than five copies.
                SPuni.Zeit1DisplayAUS.Text = "Display AUS"
                SPuni.Zeit2DisplayAUS.Text = "Display AUS"
                SPuni.Zeit3DisplayAUS.Text = "Display AUS"
                SPuni.Zeit4DisplayAUS.Text = "Display AUS"
                SPuni.Zeit5DisplayAUS.Text = "Display AUS"

                ' The leading "*)" matches a marker elsewhere on the window, so it stays in front
                ' in every translation.
                SPuni.SPModeInfolbl.Text = "*) Speed/Picture-Mode: Das Display zeigt abwechselnd die Geschwindigkeit und das ausgewählte Bild"

                ' No assignment in this method reads a value that another one writes; each takes a
                ' literal, Devicename or Einheiten. The order of the caption lines therefore has
                ' no effect on the result, and a caption can move within its branch without
                ' changing what the window shows.
                SPuni.Sommerzeit_CheckBox.Text = "Autom. Sommer-/Normalzeit-Umstellung"
                SPuni.Blinken_SL2_CheckBox.Text = "Blinken nur über Schwelle 2"

                '------------------------------------------------------------

                'Fehlermeldungen laden

                'Allgemein
                SPunitxtSchwellen1 = "Die untere oder obere Schwelle liegt ausserhalb des vorgegebenen Bereichs (0 bis 200 " + Einheiten + ")"
                ' Schwellen2 names only the setting, with no range and no unit. Unlike Schwellen1,
                ' it does not depend on Einheiten and stays correct if the unit changes after
                ' loading.
                SPunitxtSchwellen2 = "Schwelleneinstellung"
                ' The range 0 to 16 is text only and is checked nowhere in this module.
                SPunitxtCom1 = "COM-Schnittstellennummer liegt ausserhalb des vorgegebenen Bereichs (0 bis 16)"
                SPunitxtCom2 = "COM-Schnittstelle"
                SPunitxtSchnittstelle1 = "Diese Schnittstelle ist nicht verfügbar!"
                SPunitxtSchnittstelle2 = "Öffnen der Schnittstelle"
                ' Verbindungsaufbau 2 to 4 and AnzDS 2 to 4 carry the same three texts. Keeping
                ' them as separate fields lets either group change without affecting the other.
                SPunitxtVerbindungsaufbau1 = "Verbindungsaufbau"
                SPunitxtVerbindungsaufbau2 = "Keine Reaktion des Radargerätes!"
                SPunitxtVerbindungsaufbau3 = "Falsche Antwort des Radargerätes!"
                SPunitxtVerbindungsaufbau4 = "Fehler bei der Abfrage!"
                ' AnzDS1 names what was being asked for, the number of records, while
                ' Verbindungsaufbau1 names the step. Slots 2 to 4 are the same in both groups
                ' here, so the heading is the only part that tells the user which request failed.
                SPunitxtAnzDS1 = "Anzahl der Datensätze"
                SPunitxtAnzDS2 = "Keine Reaktion des Radargerätes!"
                SPunitxtAnzDS3 = "Falsche Antwort des Radargerätes!"
                SPunitxtAnzDS4 = "Fehler bei der Abfrage!"

                ' The default file name keeps the .GRS extension, so it agrees with the first
                ' filter entry in SPunitxtDateien.
                SPunitxtneu = "Neu.GRS"
                ' Laid out as description|pattern pairs separated by "|", the format of a Windows
                ' Forms file dialog Filter. Four parts make two pairs. If assigned to Filter, an
                ' odd number of parts throws an ArgumentException. Only the descriptions are
                ' translated; the patterns *.GRS and *.* stay the same in every language.
                SPunitxtDateien = "Verkehrsstatistikdateien (*.GRS)|*.GRS|alle Dateien (*.*)|*.*"

                'Zeit
                SPunitxtZeit1 = "BT Comm Uhrzeiteinstellung"
                ' Zeit2 to Zeit4 each name the clock setting inside the sentence, unlike
                ' Verbindungsaufbau2 to 4. These texts cannot be shared with the generic
                ' connection group without losing that detail.
                SPunitxtZeit2 = "Keine Reaktion beim Einstellen der Uhrzeit!"
                SPunitxtZeit3 = "Falsche Antwort des Radargerätes beim Einstellen der Uhrzeit!"
                SPunitxtZeit4 = "Fehler beim Einstellen der Uhrzeit!"
                ' The trailing space separates the prefix from the value put after it. For
                ' example, "Uhrzeit: " followed by 14:05 reads "Uhrzeit: 14:05".
                SPunitxtZeit5 = "Uhrzeit: "

                'Datum
                SPunitxtDatum1 = "BT Comm Datumseinstellung"
                SPunitxtDatum2 = "Keine Reaktion beim Einstellen des Datums!"
                SPunitxtDatum3 = "Falsche Antwort des Radargerätes beim Einstellen des Datums!"
                SPunitxtDatum4 = "Fehler beim Einstellen des Datums!"
                ' Datum5 follows the Zeit5 pattern, a colon and then a space. Without the space,
                ' the appended value would sit directly against the colon.
                SPunitxtDatum5 = "Datum: "

                'Schwelle unten
                SPunitxtSU1 = "BT Comm Einstellung"
                ' SU2 to SU4 and SO2 to SO4 differ only in the word for lower or upper. Keeping
                ' each as a whole sentence lets every language place that word where its grammar
                ' needs it, instead of inserting it into a shared template.
                SPunitxtSU2 = "Keine Reaktion beim Einstellen der unteren Schwelle!"
                SPunitxtSU3 = "Falsche Antwort des Radargerätes beim Einstellen der unteren Schwelle!"
                SPunitxtSU4 = "Fehler beim Einstellen der unteren Schwelle!"

                'Schwelle oben
                SPunitxtSO1 = "BT Comm Einstellung"
                SPunitxtSO2 = "Keine Reaktion beim Einstellen der oberen Schwelle!"
                SPunitxtSO3 = "Falsche Antwort des Radargerätes beim Einstellen der oberen Schwelle!"
                SPunitxtSO4 = "Fehler beim Einstellen der oberen Schwelle!"

                'Blinken
                SPunitxtSB1 = "BT Comm Einstellung"
                SPunitxtSB2 = "Keine Reaktion beim Einstellen des Blinkmodus!"
                SPunitxtSB3 = "Falsche Antwort des Radargerätes beim Einstellen des Blinkmodus!"
                SPunitxtSB4 = "Fehler beim Einstellen des Blinkmodus!"

                'Speicher löschen
                SPunitxtLL1 = "BT Comm Speicher löschen"
                SPunitxtLL2 = "Keine Reaktion beim Löschen des Speichers!"
                SPunitxtLL3 = "Falsche Antwort des Radargerätes beim Löschen des Speichers!"
                SPunitxtLL4 = "Fehler beim Löschen des Speichers!"

                'bidirektionale Datenerfassung
                SPunitxtSN1 = "BT Comm Einstellung"
                SPunitxtSN2 = "Keine Reaktion beim Einstellen der bidirektionalen Datenerfassung!"
                SPunitxtSN3 = "Falsche Antwort des Radargerätes beim Einstellen der bidirektionalen Datenerfassung!"
                SPunitxtSN4 = "Fehler beim Einstellen der bidirektionalen Datenerfassung!"

                'LED-Helligkeit
                SPunitxtSH1 = "BT Comm Einstellung"
                SPunitxtSH2 = "Keine Reaktion beim Einstellen der LED-Helligkeit!"
                SPunitxtSH3 = "Falsche Antwort des Radargerätes beim Einstellen der LED-Helligkeit!"
                SPunitxtSH4 = "Fehler beim Einstellen der LED-Helligkeit!"

                'Datei ersetzen
                SPunitxtschliessen = "Schließen"
                ' The question is built as ersetzen1 + file name + ersetzen2, so the trailing
                ' space in ersetzen1 is needed. For example, "Soll die bereits existierende Datei
                ' " + "Neu.GRS" + " ersetzt werden?". German puts the verb after the name, which
                ' is why the suffix here carries more than a question mark.
                SPunitxtersetzen1 = "Soll die bereits existierende Datei "
                SPunitxtersetzen2 = " ersetzt werden?"

                'Bluetooth-Verbindung unterbrochen
                SPunitxtDUE1 = "Bluetooth Verbindung unterbrochen!"

                'Farben Display
                SPunitxtFarben1 = "BT Comm Einstellung"
                SPunitxtFarben2 = "Keine Reaktion beim Einstellen der Farben!"
                SPunitxtFarben3 = "Falsche Antwort des Radargerätes beim Einstellen der Farben!"
                SPunitxtFarben4 = "Fehler beim Einstellen der Farben!"

                'Schwellen (Limits)
                SPunitxtSL1 = "BT Comm Einstellung"
                SPunitxtSL2 = "Keine Reaktion beim Einstellen der Schwellen!"
                SPunitxtSL3 = "Falsche Antwort des Radargerätes beim Einstellen der Schwellen!"
                SPunitxtSL4 = "Fehler beim Einstellen der Schwellen!"


                'Allgemein
                SPunitxtSpannung = "Batteriespannung"

                'Einstellungen
                SPunitxtWerte1 = "Einstellungen"
                ' This speed range of 0 to 255 is separate text from the threshold range of 0 to
                ' 200 in SPunitxtSchwellen1. Einheiten is joined in at call time, as it is there.
                SPunitxtWerte2 = "Ein angegebener Geschwindigkeitswert liegt ausserhalb des zuläßigen Bereiches (0 bis 255 " + Einheiten + ")!"
                ' The clock range 00:00 to 23:59 is text only and is checked nowhere in this
                ' module.
                SPunitxtWerte3 = "Eine angegebene Uhrzeit liegt ausserhalb des zuläßigen Bereiches (00:00 bis 23:59)!"

                'Bilder (Werbebilder) schreiben
                SPunitxtSW1 = "BT Comm Einstellung"
                SPunitxtSW2 = "Keine Reaktion beim Einstellen der Bilder!"
                SPunitxtSW3 = "Falsche Antwort des Radargerätes beim Einstellen der Bilder!"
                SPunitxtSW4 = "Fehler beim Einstellen der Bilder!"

                ' Singular text for one picture, plural text for several. Each branch sets both so
                ' that neither keeps a previous language's text.
                SPunitxtErfolgreich = "Das Bild wurde erfolgreich übertragen!"
                SPunitxtErfolgreich2 = "Die Bilder wurden erfolgreich übertragen!"
                SPunitxtKeinBild1 = "Kein Bild selektiert!"
                SPunitxtKeinBild2 = "Keine Bilder vorhanden!"


            ' Every branch must assign the full set of fields and control texts. Any field skipped
            ' in one branch would keep the text of the language loaded before it.
            Case "EN"

                'Englisch
                '-----------


                'SPuni laden


                'Beschriftung laden------------------------------------------

                SPuni.Text = "Garlavo Bluetooth Setup for " + Devicename
                ' Like the German branch, this one sets 38 captions in the same order. They are
                ' the title, dut1, five setting captions, two threshold labels, six unit labels,
                ' three data captions, five buttons, two info labels, ten time boxes, the mode
                ' info and two more checkboxes. Keeping the order identical across branches makes
                ' a side-by-side check for a skipped control straightforward.
                SPuni.dut1.Text = "Serial Bluetooth Port"

                SPuni.SUlbl.Text = "Lower limit:"
                SPuni.SOlbl.Text = "Upper limit:"
                SPuni.blinkend.Text = "Blinking display (Reduces power consumption)"
                SPuni.Speicher_löschen.Text = "Clear memory after download"
                SPuni.Bidirekt_CheckBox.Text = "Bidirectional recording of speeds"

                'Beschriftung laden
                SPuni.Schwelle1lbl.Text = "Threshold 1:"
                SPuni.Schwelle2lbl.Text = "Threshold 2:"

                SPuni.Einheit1lbl.Text = Einheiten
                SPuni.Einheit2lbl.Text = Einheiten
                SPuni.Einheit3lbl.Text = Einheiten
                SPuni.Einheit4lbl.Text = Einheiten
                SPuni.Einheit5lbl.Text = Einheiten
                SPuni.Einheit6lbl.Text = Einheiten

                SPuni.DownloadButton.Text = "Download Traffic Data"
                SPuni.Speedlbl.Text = "Speed"
                SPuni.Timelbl.Text = "Time"

                SPuni.ReadSettingsButton.Text = "Read Current Settings"
                SPuni.UploadSettingsButton.Text = "Upload Settings"
                SPuni.UploadPicsButton.Text = "Upload Pictures 1 .. 89"
                SPuni.UploadSpeedPicsButton.Text = "Upload Speed Pictures 103 .. 255"
                SPuni.UploadSelPicButton.Text = "Upload Selected Picture"

                SPuni.AktEinstlbl.Text = "No time trigger"
                SPuni.DragDropInfolbl.Text = "Drag and drop bitmaps into required fields!"

                ' In English the digit follows a space (Time trigger 1), while IT, CZ and FR write
                ' it directly after the word. Each caption is a separate literal, so this spacing
                ' can differ per branch.
                SPuni.Zeit1CheckBox.Text = "Time trigger 1"
                SPuni.Zeit2CheckBox.Text = "Time trigger 2"
                SPuni.Zeit3CheckBox.Text = "Time trigger 3"
                SPuni.Zeit4CheckBox.Text = "Time trigger 4"
                SPuni.Zeit5CheckBox.Text = "Time trigger 5"
                SPuni.Zeit1DisplayAUS.Text = "Display OFF"
                SPuni.Zeit2DisplayAUS.Text = "Display OFF"
                SPuni.Zeit3DisplayAUS.Text = "Display OFF"
                SPuni.Zeit4DisplayAUS.Text = "Display OFF"
                SPuni.Zeit5DisplayAUS.Text = "Display OFF"

                SPuni.SPModeInfolbl.Text = "*) Speed/Picture-Mode: The displays shows alternating the speed and the selected picture"

                SPuni.Sommerzeit_CheckBox.Text = "Autom. use European Daylight Saving Time"
                SPuni.Blinken_SL2_CheckBox.Text = "Blinking only above threshold 2"

                '------------------------------------------------------------


                'Fehlermeldungen laden

                'Allgemein
                SPunitxtSchwellen1 = "The lower or upper speed threshold is out of the valid range (0 to 200 " + Einheiten + ")!"
                ' The English heading describes the fault, Invalid speed threshold, while the
                ' German heading names the setting. Either form fits the heading slot, because the
                ' body in Schwellen1 carries the details.
                SPunitxtSchwellen2 = "Invalid speed threshold"
                SPunitxtCom1 = "The COM-Port number is out of the valid range (0 bis 16)"
                SPunitxtCom2 = "COM-Port"
                SPunitxtSchnittstelle1 = "This COM-Port is not available!"
                SPunitxtSchnittstelle2 = "Opening the COM-Port"
                SPunitxtVerbindungsaufbau1 = "Communication error"
                SPunitxtVerbindungsaufbau2 = "No reaction from Radar-device!"
                SPunitxtVerbindungsaufbau3 = "Wrong answer from Radar-device!"
                SPunitxtVerbindungsaufbau4 = "Error during transmission!"
                SPunitxtAnzDS1 = "Number of records"
                SPunitxtAnzDS2 = "No reaction from Radar-device!"
                SPunitxtAnzDS3 = "Wrong answer from Radar-device!"
                SPunitxtAnzDS4 = "Error during transmission!"

                ' The translated default name keeps the .GRS extension.
                SPunitxtneu = "New.GRS"
                ' Only the two descriptions are translated. The patterns *.GRS and *.* and the
                ' four-part pipe layout stay as in the German branch.
                SPunitxtDateien = "Traffic Data Files (*.GRS)|*.GRS|All Files (*.*)|*.*"

                'Zeit
                SPunitxtZeit1 = "BT Comm time settings"
                SPunitxtZeit2 = "No reaction at setting time!"
                SPunitxtZeit3 = "Wrong answer from Radar-device at setting time!"
                SPunitxtZeit4 = "Error at setting time!"
                ' A trailing space after the colon, as in the German prefix.
                SPunitxtZeit5 = "Time: "

                'Datum
                SPunitxtDatum1 = "BT Comm date settings"
                SPunitxtDatum2 = "No reaction at setting date!"
                SPunitxtDatum3 = "Wrong answer from Radar-device at setting date!"
                SPunitxtDatum4 = "Error at setting date!"
                SPunitxtDatum5 = "Date: "

                'Schwelle unten
                SPunitxtSU1 = "BT Comm settings"
                SPunitxtSU2 = "No reaction at setting the lower threshold!"
                SPunitxtSU3 = "Wrong answer from Radar-device at setting the lower threshold!"
                SPunitxtSU4 = "Error at setting the lower threshold!"

                'Schwelle oben
                SPunitxtSO1 = "BT Comm settings"
                SPunitxtSO2 = "No reaction at setting the upper threshold!"
                SPunitxtSO3 = "Wrong answer from Radar-device at setting the upper threshold!"
                SPunitxtSO4 = "Error at setting the upper threshold!"

                'Blinken
                SPunitxtSB1 = "BT Comm settings"
                SPunitxtSB2 = "No reaction at setting the blinkmode!"
                SPunitxtSB3 = "Wrong answer from Radar-device at setting the blinkmode!"
                SPunitxtSB4 = "Error at setting the blinkmode!"

                'Speicher löschen
                SPunitxtLL1 = "BT Comm Speicher löschen"
                SPunitxtLL2 = "No reaction at clearing the memory!"
                SPunitxtLL3 = "Wrong answer at clearing the memory!"
                SPunitxtLL4 = "Error at clearing the memory!"

                'bidirektionale Datenerfassung
                SPunitxtSN1 = "BT Comm settings"
                SPunitxtSN2 = "No reaction at setting bidirectional detection!"
                SPunitxtSN3 = "Wrong answer from Radar-device at setting bidirectional detection!"
                SPunitxtSN4 = "Error at setting bidirectional detection!"

                'LED-Helligkeit
                SPunitxtSH1 = "BT Comm settings"
                SPunitxtSH2 = "No reaction at setting LED brightness!"
                SPunitxtSH3 = "Wrong answer at setting LED brightness!"
                SPunitxtSH4 = "Error at setting LED brightness!"

                'Datei ersetzen
                SPunitxtschliessen = "Close"
                ' With the file name in the middle, this reads for example "Do you want to replace
                ' the existing file New.GRS?". English needs only the question mark after the
                ' name, so ersetzen2 is just "?".
                SPunitxtersetzen1 = "Do you want to replace the existing file "
                SPunitxtersetzen2 = "?"

                'Bluetooth-Verbindung unterbrochen
                SPunitxtDUE1 = "Bluetooth connection interrupted!"

                'Farben Display
                SPunitxtFarben1 = "BT Comm settings"
                SPunitxtFarben2 = "No reaction at setting display colours!"
                SPunitxtFarben3 = "Wrong answer at setting display colours!"
                SPunitxtFarben4 = "Error at setting display colours!"

                'Schwellen (Limits)
                SPunitxtSL1 = "BT Comm settings"
                SPunitxtSL2 = "No reaction at setting the speed thresholds!"
                SPunitxtSL3 = "Wrong answer from Radar-device at setting the speed thresholds!"
                SPunitxtSL4 = "Error at setting the speed thresholds!"


                'Allgemein
                SPunitxtSpannung = "Battery Voltage"

                'Einstellungen
                SPunitxtWerte1 = "Settings"
                ' Einheiten is joined in at call time, as in the German branch.
                SPunitxtWerte2 = "A speed value is outside of the valid range (0 to 255 " + Einheiten + ")!"
                ' The clock range 00:00 to 23:59 spans 24 × 60 = 1440 minute values, from minute 0
                ' to minute 1439 of the day. The same two end points are written into Werte3 in
                ' each branch, so changing them means editing nine literals.
                SPunitxtWerte3 = "A time value is outside of the valid range (00:00 to 23:59)!"

                'Bilder (Werbebilder) schreiben
                SPunitxtSW1 = "BT Comm settings"
                SPunitxtSW2 = "No reaction at setting the pictures!"
                SPunitxtSW3 = "Wrong answer from Radar-device at setting the pictures!"
                SPunitxtSW4 = "Error at setting the pictures!"

                SPunitxtErfolgreich = "The picture has been uploaded successfully!"
                SPunitxtErfolgreich2 = "The pictures have been uploaded successfully!"
                SPunitxtKeinBild1 = "No picture selected!"
                SPunitxtKeinBild2 = "No pictures available!"


            ' Select Case tests the Cases from top to bottom and runs only the first that matches.
            ' If a language code were listed in two Cases, the later one would never run, so a new
            ' language needs a code not used above.
            Case "IT"

                'Italienisch
                ' ---------


                'SPuni laden


                'Beschriftung laden------------------------------------------

                SPuni.Text = "Garlavo Bluetooth Setup per " + Devicename
                SPuni.dut1.Text = "Porta seriale Bluetooth"

                SPuni.SUlbl.Text = "Limite ridotto:"
                SPuni.SOlbl.Text = "Limite massimo:"
                SPuni.blinkend.Text = "Attivare modo lampeggiante (risparmio di energia)"
                SPuni.Speicher_löschen.Text = "Chiara memoria dopo il download"
                SPuni.Bidirekt_CheckBox.Text = "Registrazione di velocità bidirezionale"

                'Beschriftung laden
                SPuni.Schwelle1lbl.Text = "Soglia 1:"
                SPuni.Schwelle2lbl.Text = "Soglia 2:"

                ' Each branch reads Einheiten eight times: here in the six unit labels, and below
                ' in Schwellen1 and Werte2. All eight take the value current at this call, so they
                ' agree with each other until the unit changes and the method runs again.
                SPuni.Einheit1lbl.Text = Einheiten
                SPuni.Einheit2lbl.Text = Einheiten
                SPuni.Einheit3lbl.Text = Einheiten
                SPuni.Einheit4lbl.Text = Einheiten
                SPuni.Einheit5lbl.Text = Einheiten
                SPuni.Einheit6lbl.Text = Einheiten

                SPuni.DownloadButton.Text = "Scarica dati di traffico"
                SPuni.Speedlbl.Text = "Velocità"
                SPuni.Timelbl.Text = "Ora"

                SPuni.ReadSettingsButton.Text = "Leggere impostazione correnti"
                SPuni.UploadSettingsButton.Text = "Upload impostazione"
                SPuni.UploadPicsButton.Text = "Upload immagine 1 .. 89"
                SPuni.UploadSpeedPicsButton.Text = "Upload immagine di velocità 103 .. 255"
                SPuni.UploadSelPicButton.Text = "Upload immagine selezionata"

                SPuni.AktEinstlbl.Text = "Nessun tempo attivazione"
                SPuni.DragDropInfolbl.Text = "'Drag and drop' immagine in campi obbligatori!"

                ' The five captions differ only in the final digit, yet each is its own literal.
                ' This method names each control directly rather than collecting the checkboxes by
                ' number, so there is no loop that could build these texts.
                SPuni.Zeit1CheckBox.Text = "Term. di attivare1"
                SPuni.Zeit2CheckBox.Text = "Term. di attivare2"
                SPuni.Zeit3CheckBox.Text = "Term. di attivare3"
                SPuni.Zeit4CheckBox.Text = "Term. di attivare4"
                SPuni.Zeit5CheckBox.Text = "Term. di attivare5"
                SPuni.Zeit1DisplayAUS.Text = "Display OFF"
                SPuni.Zeit2DisplayAUS.Text = "Display OFF"
                SPuni.Zeit3DisplayAUS.Text = "Display OFF"
                SPuni.Zeit4DisplayAUS.Text = "Display OFF"
                SPuni.Zeit5DisplayAUS.Text = "Display OFF"

                SPuni.SPModeInfolbl.Text = "* ) Speed/Picture-Mode : Il display mostra alternando la velocità e l'immagine selezionata"

                SPuni.Sommerzeit_CheckBox.Text = "Autom. use European Daylight Saving Time"
                SPuni.Blinken_SL2_CheckBox.Text = "Blinking only above threshold 2"

                '------------------------------------------------------------


                'Fehlermeldungen laden

                'Allgemein
                SPunitxtSchwellen1 = "La velocita minima o massima predisponobile e`al di fuori dei limiti  (0 fino 200 " + Einheiten + ")"
                SPunitxtSchwellen2 = "Regolare velocita predisponibile"
                SPunitxtCom1 = "Il numero della COM-Port e`al di fuori die limiti (0 fino 16)"
                SPunitxtCom2 = "COM-Port"
                SPunitxtSchnittstelle1 = "Questa interfaccia non e`disponibile!"
                ' The apostrophes in these Italian texts sit inside string literals, where VB does
                ' not read them as the start of a comment. They need no escaping and can be edited
                ' freely.
                SPunitxtSchnittstelle2 = "Aprire l' interfaccia"
                SPunitxtVerbindungsaufbau1 = "Erigere comunicazione"
                SPunitxtVerbindungsaufbau2 = "Nessuna reazione del radar!"
                SPunitxtVerbindungsaufbau3 = "Risposta errata del radar!"
                SPunitxtVerbindungsaufbau4 = "Errore nella richiesta dati!"
                SPunitxtAnzDS1 = "Quantita dati"
                SPunitxtAnzDS2 = "Nessuna reazione del radar!"
                SPunitxtAnzDS3 = "Risposta errata del radar!"
                SPunitxtAnzDS4 = "Errore nella richiesta dati!"

                ' The translated default name keeps the .GRS extension.
                SPunitxtneu = "Nuovo.GRS"
                ' Descriptions are translated. The patterns and the pipe layout stay unchanged.
                SPunitxtDateien = "Files dati del traffico (*.GRS)|*.GRS|Tutti i Files (*.*)|*.*"

                'Zeit
                SPunitxtZeit1 = "Impostazione orario BT Comm"
                SPunitxtZeit2 = "Nessuna reazione nell' impostare l' orario!"
                SPunitxtZeit3 = "Risposta errata del radar nell' impostare l' orario!"
                SPunitxtZeit4 = "Errore nell' impostare l' orario!"
                SPunitxtZeit5 = "Orario: "

                'Datum
                SPunitxtDatum1 = "Impostazione data BT Comm"
                SPunitxtDatum2 = "Nessuna reazione nell' impostare la data!"
                SPunitxtDatum3 = "Risposta errata del radar nell' impostare la data!"
                SPunitxtDatum4 = "Errore nell' impostare la data!"
                SPunitxtDatum5 = "Data: "

                'Schwelle unten
                SPunitxtSU1 = "Impostazioni BT Comm"
                SPunitxtSU2 = "Nessuna reazione nell' impostare la velocita minima predisponibile!"
                SPunitxtSU3 = "Risposta errata del radar nell' impostare la velocita minima predisponibile!"
                SPunitxtSU4 = "Errore nell' impostare la velocita minima predisponibile!"

                'Schwelle oben
                SPunitxtSO1 = "Impostazioni BT Comm"
                SPunitxtSO2 = "Nessuna reazione nell' impostare la velocita massima predisponibile!"
                SPunitxtSO3 = "Risposta errata del radar nell' impostare la velocita massima predisponibile!"
                SPunitxtSO4 = "Errore nell' impostare la velocita massima predisponibile!"

                'Blinken
                SPunitxtSB1 = "Impostazioni BT Comm"
                SPunitxtSB2 = "Nessuna reazione nell' impostare il modo lampeggiante!"
                SPunitxtSB3 = "Risposta errata del radar nell' impostare il modo lampeggiante!"
                SPunitxtSB4 = "Errore nell' impostare il modo lampeggiante!"

                'Speicher löschen
                SPunitxtLL1 = "Cancellare contenuto memorizzatore BT Comm"
                SPunitxtLL2 = "Nessuna reazione cancellando contenuto memorizzatore!"
                SPunitxtLL3 = "Risposta errata del radar cancellando contenuto memorizzatore!"
                SPunitxtLL4 = "Errore cancellando contenuto memorizzatore!"

                'bidirektionale Datenerfassung
                SPunitxtSN1 = "Impostazioni BT Comm"
                SPunitxtSN2 = "Nessuna reazione nell' impostare rilevazione dati bidirezionale!"
                SPunitxtSN3 = "Risposta errata del radar nell' impostare rilevazione dati bidirezionale!"
                SPunitxtSN4 = "Errore nell' impostare rilevazione dati bidirezionale!"

                'LED-Helligkeit
                SPunitxtSH1 = "Impostazioni BT Comm"
                SPunitxtSH2 = "Nessuna reazione nell' impostare la luminosita dei LED!"
                SPunitxtSH3 = "Risposta errata del radar nell' impostare la luminosita dei LED!"
                SPunitxtSH4 = "Errore nell' impostare la luminosita dei LED!"

                'Datei ersetzen
                SPunitxtschliessen = "Chiudere"
                ' The file name goes between this prefix and the "?" suffix, so the trailing space
                ' is needed.
                SPunitxtersetzen1 = "Vuole sostituire il file esistente "
                SPunitxtersetzen2 = "?"

                'Bluetooth-Verbindung unterbrochen
                SPunitxtDUE1 = "Connessione Bluetooth interrotto!"

                'Farben Display
                SPunitxtFarben1 = "Impostazioni BT Comm"
                SPunitxtFarben2 = "Nessuna reazione a visualizzare i colori!"
                SPunitxtFarben3 = "Risposta errata impostazione display a colori!"
                SPunitxtFarben4 = "Errore di visualizzare i colori!"

                'Schwellen (Limits)
                SPunitxtSL1 = "Impostazioni BT Comm"
                SPunitxtSL2 = "Nessuna reazione di fissazione del limite velocità!"
                SPunitxtSL3 = "Risposta sbagliata da radar-dispositivo di regolazione della velocità limite!"
                SPunitxtSL4 = "Errore di impostazione della velocità limite!"


                'Allgemein
                SPunitxtSpannung = "Tensione batteria"

                'Einstellungen
                SPunitxtWerte1 = "Impostazione"
                ' The + joins text here because both operands are strings. If Einheiten were ever
                ' made a numeric type, + would no longer simply join the text, while & always
                ' concatenates. The same holds for the Schwellen1 line in this branch.
                SPunitxtWerte2 = "Il valore della velocità è al di fuori dell'intervallo valido (da 0 a 255 " + Einheiten + ")!"
                SPunitxtWerte3 = "un valore di tempo è al di fuori dell'intervallo valido (00:00 alle 23:59)!"

                'Bilder (Werbebilder) schreiben
                SPunitxtSW1 = "Impostazioni BT Comm"
                SPunitxtSW2 = "Nessuna reazione a fissare la immagine!"
                SPunitxtSW3 = "Risposta sbagliata da SPuni a fissare la immagine!"
                SPunitxtSW4 = "Errore di impostazione della immagine!"

                SPunitxtErfolgreich = "L'immagine è stato caricato con successo!"
                SPunitxtErfolgreich2 = "Le immagini sono state caricate con successo!"
                SPunitxtKeinBild1 = "Nessuna immagine selezionata!"
                SPunitxtKeinBild2 = "Nessuna immagine disponibile!"


            ' A Case may list several codes, as in Case "EN", "NL", but NL has its own branch
            ' here. Its texts can therefore differ from EN field by field, and they do in
            ' Schwellen1, Datum1, Zeit5 and Datum5, so folding NL into the EN Case would change
            ' those four texts.
            Case "NL"

                'Niederländisch (englische Nachbildung)
                '---------------------------------


                'SPuni laden


                'Beschriftung laden------------------------------------------

                SPuni.Text = "Garlavo Bluetooth Setup for " + Devicename
                SPuni.dut1.Text = "Serial Bluetooth Port"

                SPuni.SUlbl.Text = "Lower limit:"
                SPuni.SOlbl.Text = "Upper limit:"
                SPuni.blinkend.Text = "Blinking display (Reduces power consumption)"
                SPuni.Speicher_löschen.Text = "Clear memory after download"
                SPuni.Bidirekt_CheckBox.Text = "Bidirectional recording of speeds"

                'Beschriftung laden
                SPuni.Schwelle1lbl.Text = "Threshold 1:"
                SPuni.Schwelle2lbl.Text = "Threshold 2:"

                SPuni.Einheit1lbl.Text = Einheiten
                SPuni.Einheit2lbl.Text = Einheiten
                SPuni.Einheit3lbl.Text = Einheiten
                SPuni.Einheit4lbl.Text = Einheiten
                SPuni.Einheit5lbl.Text = Einheiten
                SPuni.Einheit6lbl.Text = Einheiten

                SPuni.DownloadButton.Text = "Download Traffic Data"
                SPuni.Speedlbl.Text = "Speed"
                SPuni.Timelbl.Text = "Time"

                SPuni.ReadSettingsButton.Text = "Read Current Settings"
                SPuni.UploadSettingsButton.Text = "Upload Settings"
                SPuni.UploadPicsButton.Text = "Upload Pictures 1 .. 89"
                SPuni.UploadSpeedPicsButton.Text = "Upload Speed Pictures 103 .. 255"
                SPuni.UploadSelPicButton.Text = "Upload Selected Picture"

                SPuni.AktEinstlbl.Text = "No time trigger"
                SPuni.DragDropInfolbl.Text = "Drag and drop bitmaps into required fields!"

                SPuni.Zeit1CheckBox.Text = "Time trigger 1"
                SPuni.Zeit2CheckBox.Text = "Time trigger 2"
                SPuni.Zeit3CheckBox.Text = "Time trigger 3"
                SPuni.Zeit4CheckBox.Text = "Time trigger 4"
                SPuni.Zeit5CheckBox.Text = "Time trigger 5"
                SPuni.Zeit1DisplayAUS.Text = "Display OFF"
                SPuni.Zeit2DisplayAUS.Text = "Display OFF"
                SPuni.Zeit3DisplayAUS.Text = "Display OFF"
                SPuni.Zeit4DisplayAUS.Text = "Display OFF"
                SPuni.Zeit5DisplayAUS.Text = "Display OFF"

                SPuni.SPModeInfolbl.Text = "*) Speed/Picture-Mode: The displays shows alternating the speed and the selected picture"

                SPuni.Sommerzeit_CheckBox.Text = "Autom. use European Daylight Saving Time"
                SPuni.Blinken_SL2_CheckBox.Text = "Blinking only above threshold 2"

                '------------------------------------------------------------

                'Fehlermeldungen laden

                'Allgemein
                SPunitxtSchwellen1 = "The lower or upper speed threshold is out of the valid range (0 to 200 " + Einheiten + ")"
                SPunitxtSchwellen2 = "Invalid speed threshold"
                SPunitxtCom1 = "The COM-Port number is out of the valid range (0 bis 16)"
                SPunitxtCom2 = "COM-Port"
                SPunitxtSchnittstelle1 = "This COM-Port is not available!"
                SPunitxtSchnittstelle2 = "Opening the COM-Port"
                SPunitxtVerbindungsaufbau1 = "Communication error"
                SPunitxtVerbindungsaufbau2 = "No reaction from Radar-device!"
                SPunitxtVerbindungsaufbau3 = "Wrong answer from Radar-device!"
                SPunitxtVerbindungsaufbau4 = "Error during transmission!"
                SPunitxtAnzDS1 = "Number of records"
                SPunitxtAnzDS2 = "No reaction from Radar-device!"
                SPunitxtAnzDS3 = "Wrong answer from Radar-device!"
                SPunitxtAnzDS4 = "Error during transmission!"

                SPunitxtneu = "New.GRS"
                ' Same four-part filter layout as in the other branches.
                SPunitxtDateien = "Traffic Data Files (*.GRS)|*.GRS|All Files (*.*)|*.*"

                'Zeit
                SPunitxtZeit1 = "BT Comm time settings"
                SPunitxtZeit2 = "No reaction at setting time!"
                SPunitxtZeit3 = "Wrong answer from Radar-device at setting time!"
                SPunitxtZeit4 = "Error at setting time!"
                SPunitxtZeit5 = "Tijd: "

                'Datum
                SPunitxtDatum1 = "BT Comm Date settings"
                SPunitxtDatum2 = "No reaction at setting date!"
                SPunitxtDatum3 = "Wrong answer from Radar-device at setting date!"
                SPunitxtDatum4 = "Error at setting date!"
                SPunitxtDatum5 = "Datum: "

                'Schwelle unten
                SPunitxtSU1 = "BT Comm settings"
                SPunitxtSU2 = "No reaction at setting the lower threshold!"
                SPunitxtSU3 = "Wrong answer from Radar-device at setting the lower threshold!"
                SPunitxtSU4 = "Error at setting the lower threshold!"

                'Schwelle oben
                SPunitxtSO1 = "BT Comm settings"
                SPunitxtSO2 = "No reaction at setting the upper threshold!"
                SPunitxtSO3 = "Wrong answer from Radar-device at setting the upper threshold!"
                SPunitxtSO4 = "Error at setting the upper threshold!"

                'Blinken
                SPunitxtSB1 = "BT Comm settings"
                SPunitxtSB2 = "No reaction at setting the blinkmode!"
                SPunitxtSB3 = "Wrong answer from Radar-device at setting the blinkmode!"
                SPunitxtSB4 = "Error at setting the blinkmode!"

                'Speicher löschen
                SPunitxtLL1 = "BT Comm Speicher löschen"
                SPunitxtLL2 = "No reaction at clearing the memory!"
                SPunitxtLL3 = "Wrong answer at clearing the memory!"
                SPunitxtLL4 = "Error at clearing the memory!"

                'bidirektionale Datenerfassung
                SPunitxtSN1 = "BT Comm settings"
                SPunitxtSN2 = "No reaction at setting bidirectional detection!"
                SPunitxtSN3 = "Wrong answer from Radar-device at setting bidirectional detection!"
                SPunitxtSN4 = "Error at setting bidirectional detection!"

                'LED-Helligkeit
                SPunitxtSH1 = "BT Comm settings"
                SPunitxtSH2 = "No reaction at setting LED brightness!"
                SPunitxtSH3 = "Wrong answer at setting LED brightness!"
                SPunitxtSH4 = "Error at setting LED brightness!"

                'Datei ersetzen
                SPunitxtschliessen = "Close"
                SPunitxtersetzen1 = "Do you want to replace the existing file "
                SPunitxtersetzen2 = "?"

                'Bluetooth-Verbindung unterbrochen
                SPunitxtDUE1 = "Bluetooth connection interrupted!"

                'Farben Display
                SPunitxtFarben1 = "BT Comm settings"
                SPunitxtFarben2 = "No reaction at setting display colours!"
                SPunitxtFarben3 = "Wrong answer at setting display colours!"
                SPunitxtFarben4 = "Error at setting display colours!"

                'Schwellen (Limits)
                SPunitxtSL1 = "BT Comm settings"
                SPunitxtSL2 = "No reaction at setting the speed thresholds!"
                SPunitxtSL3 = "Wrong answer from Radar-device at setting the speed thresholds!"
                SPunitxtSL4 = "Error at setting the speed thresholds!"


                'Allgemein
                SPunitxtSpannung = "Battery Voltage"

                'Einstellungen
                SPunitxtWerte1 = "Settings"
                SPunitxtWerte2 = "A speed value is outside of the valid range (0 to 255 " + Einheiten + ")!"
                SPunitxtWerte3 = "A time value is outside of the valid range (00:00 to 23:59)!"

                'Bilder (Werbebilder) schreiben
                SPunitxtSW1 = "BT Comm settings"
                SPunitxtSW2 = "No reaction at setting the pictures!"
                SPunitxtSW3 = "Wrong answer from Radar-device at setting the pictures!"
                SPunitxtSW4 = "Error at setting the pictures!"

                SPunitxtErfolgreich = "The picture has been uploaded successfully!"
                SPunitxtErfolgreich2 = "The pictures have been uploaded successfully!"
                SPunitxtKeinBild1 = "No picture selected!"
                SPunitxtKeinBild2 = "No pictures available!"

            ' The Czech literals use letters outside ASCII, as do several other branches. The
            ' source file has to stay in an encoding that keeps them, or the strings assigned here
            ' change when the file is saved and compiled.
            Case "CZ"


                'Tschechisch
                ' ---------

                'SPuni laden


                'Beschriftung laden------------------------------------------

                SPuni.Text = "Nastavení Bluetooth pro " + Devicename
                ' The title is the only caption in any branch that uses Devicename. Here the fixed
                ' part holds just the setup words, with no product name before them.
                SPuni.dut1.Text = "Seriový port Bluetooth"

                SPuni.SUlbl.Text = "Spodní mez:"
                SPuni.SOlbl.Text = "Horni mez:"
                SPuni.blinkend.Text = "Blikajíci displej (snižuje spotřebu)"
                SPuni.Speicher_löschen.Text = "Vymazat paměť po přenosu dat"
                SPuni.Bidirekt_CheckBox.Text = "Obousměrné zaznamenávání"

                'Beschriftung laden
                SPuni.Schwelle1lbl.Text = "Hranice 1:"
                SPuni.Schwelle2lbl.Text = "Hranice 2:"

                SPuni.Einheit1lbl.Text = Einheiten
                SPuni.Einheit2lbl.Text = Einheiten
                SPuni.Einheit3lbl.Text = Einheiten
                SPuni.Einheit4lbl.Text = Einheiten
                SPuni.Einheit5lbl.Text = Einheiten
                SPuni.Einheit6lbl.Text = Einheiten

                SPuni.DownloadButton.Text = "Stáhnout data"
                SPuni.Speedlbl.Text = "Rychlost"
                SPuni.Timelbl.Text = "Čas"

                SPuni.ReadSettingsButton.Text = "Načíst nastavení z přístroje"
                SPuni.UploadSettingsButton.Text = "Nahrát nastavení do přístroje"
                SPuni.UploadPicsButton.Text = "Nahrát obrázky 1 .. 89"
                SPuni.UploadSpeedPicsButton.Text = "Nahrát obrázky s rychlostmi 103 .. 255"
                SPuni.UploadSelPicButton.Text = "Nahrát zvolený obrázek"

                SPuni.AktEinstlbl.Text = "Žádné časové zóny"
                SPuni.DragDropInfolbl.Text = "Přetáhněte obrázky do požadovaného rámečku!"


                SPuni.Zeit1CheckBox.Text = "Časová hranice1"
                SPuni.Zeit2CheckBox.Text = "Časová hranice2"
                SPuni.Zeit3CheckBox.Text = "Časová hranice3"
                SPuni.Zeit4CheckBox.Text = "Časová hranice4"
                SPuni.Zeit5CheckBox.Text = "Časová hranice5"
                SPuni.Zeit1DisplayAUS.Text = "Displej vypnutý"
                SPuni.Zeit2DisplayAUS.Text = "Displej vypnutý"
                SPuni.Zeit3DisplayAUS.Text = "Displej vypnutý"
                SPuni.Zeit4DisplayAUS.Text = "Displej vypnutý"
                SPuni.Zeit5DisplayAUS.Text = "Displej vypnutý"

                SPuni.SPModeInfolbl.Text = "*) Mód Rychlost/Hláška: displej střídá zobrazení rychlosti a textu"


                SPuni.Sommerzeit_CheckBox.Text = "Autom. use European Daylight Saving Time"
                SPuni.Blinken_SL2_CheckBox.Text = "Blinking only above threshold 2"

                '------------------------------------------------------------


                'Fehlermeldungen laden

                'Allgemein
                SPunitxtSchwellen1 = "Dolní nebo horní omezení rychlosti je mimo platný rozsah (0 až 200 " + Einheiten + ")"
                SPunitxtSchwellen2 = "Nastavení omezení"
                SPunitxtCom1 = "Císlo portu je mimo rozsah (0 až 16)"
                SPunitxtCom2 = "COM-Port"
                SPunitxtSchnittstelle1 = "Tento COM-Port nelze použít!"
                SPunitxtSchnittstelle2 = "Otevírání COM-Portu"
                SPunitxtVerbindungsaufbau1 = "Chyba komunikace"
                SPunitxtVerbindungsaufbau2 = "Žádná reakce prístroje!"
                SPunitxtVerbindungsaufbau3 = "Špatná odpoved prístroje!"
                SPunitxtVerbindungsaufbau4 = "Chyba pri prenosu!"
                SPunitxtAnzDS1 = "Pocet záznamu"
                SPunitxtAnzDS2 = "Žádná reakce prístroje!"
                SPunitxtAnzDS3 = "Špatná odpoved prístroje!"
                SPunitxtAnzDS4 = "Chyba pri prenosu!"

                ' The translated default name keeps the .GRS extension, which sets it apart from
                ' the language-specific base name.
                SPunitxtneu = "Nový.GRS"
                ' Descriptions are translated. The patterns *.GRS and *.* stay unchanged.
                SPunitxtDateien = "Soubory statistiky provozu (*.GRS)|*.GRS|Všechny soubory (*.*)|*.*"

                'Zeit
                SPunitxtZeit1 = "BT Comm Nastavení casu"
                SPunitxtZeit2 = "Žádná reakce pri nastavení casu!"
                SPunitxtZeit3 = "Špatná odpoved prístroje pri nastavení casu!"
                SPunitxtZeit4 = "Chyba pri nastavení casu!"
                SPunitxtZeit5 = "Cas: "

                'Datum
                SPunitxtDatum1 = "BT Comm Nastavení data"
                SPunitxtDatum2 = "Žádná reakce pri nastavení data!"
                SPunitxtDatum3 = "Špatná odpoved prístroje pri nastavení data!"
                SPunitxtDatum4 = "Chyba pri nastavení data!"
                SPunitxtDatum5 = "Datum: "

                'Schwelle unten
                SPunitxtSU1 = "BT Comm Nastavení"
                SPunitxtSU2 = "Žádná reakce pri nastavení dolního omezení!"
                SPunitxtSU3 = "Špatná odpoved prístroje pri nastavení dolního omezení!"
                SPunitxtSU4 = "Chyba pri nastavení dolního omezení!"

                'Schwelle oben
                SPunitxtSO1 = "BT Comm Nastavení"
                SPunitxtSO2 = "Žádná reakce pri nastavení horního omezení!"
                SPunitxtSO3 = "Špatná odpoved prístroje pri nastavení horního omezení!"
                SPunitxtSO4 = "Chyba pri nastavení horního omezení!"

                'Blinken
                SPunitxtSB1 = "BT Comm Nastavení"
                SPunitxtSB2 = "Žádná reakce pri nastavení blikajícího ukazatele!"
                SPunitxtSB3 = "Špatná odpoved prístroje pri nastavení blikajícího ukazatele!"
                SPunitxtSB4 = "Chyba pri nastavení blikajícího ukazatele!"

                'Speicher löschen
                SPunitxtLL1 = "Vymazat pamet GRS"
                SPunitxtLL2 = "Žádná reakce pri mazání pameti!"
                SPunitxtLL3 = "Špatná odpoved prístroje pri mazání pameti!"
                SPunitxtLL4 = "Chyba pri mazání pameti!"

                'bidirektionale Datenerfassung
                SPunitxtSN1 = "BT Comm Nastavení"
                SPunitxtSN2 = "Žádná reakce pri nastavení obousmerného zaznamenávání!"
                SPunitxtSN3 = "Špatná odpoved prístroje pri nastavení obousmerného zaznamenávání!"
                SPunitxtSN4 = "Chyba pri nastavení obousmerného zaznamenávání!"

                'LED-Helligkeit
                SPunitxtSH1 = "BT Comm Nastavení"
                SPunitxtSH2 = "Žádná reakce pri nastavení svítivosti LED!"
                SPunitxtSH3 = "Špatná odpoved prístroje pri nastavení svítivosti LED!"
                SPunitxtSH4 = "Chyba pri nastavení svítivosti LED!"

                'Datei ersetzen
                SPunitxtschliessen = "Zavrít"
                ' The file name goes between this prefix and the "?" suffix, so the trailing space
                ' is needed.
                SPunitxtersetzen1 = "Opravdu chcete nahradit existující soubor "
                SPunitxtersetzen2 = "?"

                'Bluetooth-Verbindung unterbrochen
                SPunitxtDUE1 = "Přerušeno spojení Bluetooth!"

                'Farben Display
                SPunitxtFarben1 = "Nastavení BT Comm"
                SPunitxtFarben2 = "Žádná odezva po nastavení barev displeje!"
                SPunitxtFarben3 = "Špatná odezva po nastavení barev displeje!"
                SPunitxtFarben4 = "Chyba při nastavení barev displeje!"

                'Schwellen (Limits)
                SPunitxtSL1 = "Nastavení BT Comm"
                SPunitxtSL2 = "Žádná odezva po nastavení limitů rychlosti!"
                SPunitxtSL3 = "Špatná odezva po nastavení limitů rychlosti!"
                SPunitxtSL4 = "Chyba při nastavení limitů rychlosti!"


                'Allgemein
                SPunitxtSpannung = "Napětí baterie"

                'Einstellungen
                SPunitxtWerte1 = "Nastavení"
                SPunitxtWerte2 = "Hodnota rychlosti je mimo platný rozsah (0 až 255 " + Einheiten + ")!"
                SPunitxtWerte3 = "Hodnota času je mimo platný rozsah (00:00 až 23:59)!"

                'Bilder (Werbebilder) schreiben
                SPunitxtSW1 = "Nastavení BT Comm"
                SPunitxtSW2 = "Žádná odezva po nastavení obrázků!"
                SPunitxtSW3 = "Špatná odezva po nastavení obrázků!"
                SPunitxtSW4 = "Chyba při nastavení obrázků!"

                SPunitxtErfolgreich = "Obrázek byl úspěšně nahrán!"
                SPunitxtErfolgreich2 = "Obrázky byly úspěšně nahrány!"
                SPunitxtKeinBild1 = "Není vybrán žádný obrázek!"
                SPunitxtKeinBild2 = "Žádné obrázky nejsou k dispozici!"


            Case "SE"


                'Schwedisch
                ' -----------------

                'SPuni laden


                'Beschriftung laden-------------------------------------------

                SPuni.Text = "Garlavo Bluetooth Setup for " + Devicename
                ' The serial port caption is a plain literal with no port number in it. Port
                ' numbers appear in this module only as the range in SPunitxtCom1.
                SPuni.dut1.Text = "Serial Bluetooth Port"

                SPuni.SUlbl.Text = "Lower limit:"
                SPuni.SOlbl.Text = "Upper limit:"
                SPuni.blinkend.Text = "Blinking display (Reduces power consumption)"
                SPuni.Speicher_löschen.Text = "Clear memory after download"
                SPuni.Bidirekt_CheckBox.Text = "Bidirectional recording of speeds"

                'Beschriftung laden
                SPuni.Schwelle1lbl.Text = "Threshold 1:"
                SPuni.Schwelle2lbl.Text = "Threshold 2:"

                SPuni.Einheit1lbl.Text = Einheiten
                SPuni.Einheit2lbl.Text = Einheiten
                SPuni.Einheit3lbl.Text = Einheiten
                SPuni.Einheit4lbl.Text = Einheiten
                SPuni.Einheit5lbl.Text = Einheiten
                SPuni.Einheit6lbl.Text = Einheiten

                SPuni.DownloadButton.Text = "Download Traffic Data"
                SPuni.Speedlbl.Text = "Speed"
                SPuni.Timelbl.Text = "Time"

                SPuni.ReadSettingsButton.Text = "Read Current Settings"
                SPuni.UploadSettingsButton.Text = "Upload Settings"
                SPuni.UploadPicsButton.Text = "Upload Pictures 1 .. 89"
                SPuni.UploadSpeedPicsButton.Text = "Upload Speed Pictures 103 .. 255"
                SPuni.UploadSelPicButton.Text = "Upload Selected Picture"

                SPuni.AktEinstlbl.Text = "No time trigger"
                SPuni.DragDropInfolbl.Text = "Drag and drop bitmaps into required fields!"

                SPuni.Zeit1CheckBox.Text = "Time trigger 1"
                SPuni.Zeit2CheckBox.Text = "Time trigger 2"
                SPuni.Zeit3CheckBox.Text = "Time trigger 3"
                SPuni.Zeit4CheckBox.Text = "Time trigger 4"
                SPuni.Zeit5CheckBox.Text = "Time trigger 5"
                SPuni.Zeit1DisplayAUS.Text = "Display OFF"
                SPuni.Zeit2DisplayAUS.Text = "Display OFF"
                SPuni.Zeit3DisplayAUS.Text = "Display OFF"
                SPuni.Zeit4DisplayAUS.Text = "Display OFF"
                SPuni.Zeit5DisplayAUS.Text = "Display OFF"

                SPuni.SPModeInfolbl.Text = "*) Speed/Picture-Mode: The displays shows alternating the speed and the selected picture"

                SPuni.Sommerzeit_CheckBox.Text = "Autom. use European Daylight Saving Time"
                SPuni.Blinken_SL2_CheckBox.Text = "Blinking only above threshold 2"

                '------------------------------------------------------------

                'Fehlermeldungen laden

                'Allgemein
                SPunitxtSchwellen1 = "Övre eller nedre hastighetsgräns är utanför tillåtet område (0 - 200 " + Einheiten + ")"
                SPunitxtSchwellen2 = "Ogiltig hastighetsgräns"
                ' The numbers 0 and 16 are the same in every branch; only the words and separators
                ' around them vary, here a spaced hyphen. A change to the port range therefore has
                ' to edit this message in all nine branches.
                SPunitxtCom1 = "COM porten är utanför giltigt område (0 - 16)"
                SPunitxtCom2 = "COM-Port"
                SPunitxtSchnittstelle1 = "Denna COM-port är ej tillgänglig!"
                SPunitxtSchnittstelle2 = "Öppnar COM-Porten"
                SPunitxtVerbindungsaufbau1 = "Komunikations fel"
                SPunitxtVerbindungsaufbau2 = "Ingen kontakt med Radarenheten!"
                SPunitxtVerbindungsaufbau3 = "Fel svar från Radarenheten!"
                SPunitxtVerbindungsaufbau4 = "Fel vid överföring!"
                SPunitxtAnzDS1 = "Antal registreringar"
                ' In this branch AnzDS2 is worded differently from Verbindungsaufbau2, so the two
                ' groups do not share slot 2 here as they do in the other branches.
                SPunitxtAnzDS2 = "Inget svar från Radarenheten!"
                SPunitxtAnzDS3 = "Fel svar från Radarenheten!"
                SPunitxtAnzDS4 = "Fel vid överföring!"

                ' The translated default name keeps the .GRS extension.
                SPunitxtneu = "Ny.GRS"
                ' Same four-part filter layout, with the patterns unchanged.
                SPunitxtDateien = "Trafik data filer (*.GRS)|*.GRS|All Files (*.*)|*.*"

                'Zeit
                SPunitxtZeit1 = "BT Comm tids inställningar"
                SPunitxtZeit2 = "Inget svar vid tidsinställning!"
                SPunitxtZeit3 = "Fel vid inställning av tid i Radarenheten!"
                SPunitxtZeit4 = "Fel vid tidsinställning!"
                SPunitxtZeit5 = "Tid: "

                'Datum
                SPunitxtDatum1 = "BT Comm datuminställningar"
                SPunitxtDatum2 = "Ingen reaktion vid inställning av datum!"
                SPunitxtDatum3 = "Fel vid inställning av datum i Radarenheten!"
                SPunitxtDatum4 = "Fel vid datuminställning!"
                SPunitxtDatum5 = "Datum: "

                'Schwelle unten
                SPunitxtSU1 = "BT Comm inställningar"
                SPunitxtSU2 = "Fel vid inställning av nedre hastighetsgräns!"
                SPunitxtSU3 = "Fel svar från Radarenheten vid nedre hastighetsgräns!"
                SPunitxtSU4 = "Fel vid inställning av undre hastighetsgräns!"

                'Schwelle oben
                SPunitxtSO1 = "BT Comm inställningar"
                SPunitxtSO2 = "Ingen reaktion vid inställning av övre hastighetsgräns!"
                SPunitxtSO3 = "Fel svar från Radarenheten vid övre hastighetsgräns!"
                SPunitxtSO4 = "Fel vid inställning av övre hastighetsgräns!"

                'Blinken
                SPunitxtSB1 = "BT Comm inställningar"
                SPunitxtSB2 = "Fel vid inställning av blinkning!"
                SPunitxtSB3 = "Fel svar från Radarenheten vid blinknings inställning!"
                SPunitxtSB4 = "Fel vid blinknings inställning!"

                'Speicher löschen
                SPunitxtLL1 = "BT Comm inställningar"
                SPunitxtLL2 = "Fel vid tömning av minnet!"
                SPunitxtLL3 = "Fel svar när minnet raderades!"
                SPunitxtLL4 = "Fel vid minnesradering!"

                'bidirektionale Datenerfassung
                SPunitxtSN1 = "BT Comm inställningar"
                SPunitxtSN2 = "Ingen reaktion vid inställning av mötande trafik!"
                SPunitxtSN3 = "Fel svar från Radarenheten vid mötande trafik inställning!"
                SPunitxtSN4 = "Fel vid inställning av mötande trafik!"

                'LED-Helligkeit
                SPunitxtSH1 = "BT Comm inställningar"
                SPunitxtSH2 = "Ingen reaktion vid inställning av LED ljusinställning!"
                SPunitxtSH3 = "Fel svar från Radarenheten vid LED ljusinställning!"
                SPunitxtSH4 = "Fel vid LED ljusinställning!"

                'Datei ersetzen
                SPunitxtschliessen = "Stäng"
                SPunitxtersetzen1 = "Do you want to replace the existing file "
                SPunitxtersetzen2 = "?"

                'Bluetooth-Verbindung unterbrochen
                SPunitxtDUE1 = "Bluetooth connection interrupted!"

                'Farben Display
                SPunitxtFarben1 = "BT Comm settings"
                SPunitxtFarben2 = "No reaction at setting display colours!"
                SPunitxtFarben3 = "Wrong answer at setting display colours!"
                SPunitxtFarben4 = "Error at setting display colours!"

                'Schwellen (Limits)
                SPunitxtSL1 = "BT Comm settings"
                SPunitxtSL2 = "No reaction at setting the speed thresholds!"
                SPunitxtSL3 = "Wrong answer from Radar-device at setting the speed thresholds!"
                SPunitxtSL4 = "Error at setting the speed thresholds!"


                'Allgemein
                SPunitxtSpannung = "Battery Voltage"

                'Einstellungen
                SPunitxtWerte1 = "Settings"
                SPunitxtWerte2 = "A speed value is outside of the valid range (0 to 255 " + Einheiten + ")!"
                SPunitxtWerte3 = "A time value is outside of the valid range (00:00 to 23:59)!"

                'Bilder (Werbebilder) schreiben
                SPunitxtSW1 = "BT Comm settings"
                SPunitxtSW2 = "No reaction at setting the pictures!"
                SPunitxtSW3 = "Wrong answer from Radar-device at setting the pictures!"
                SPunitxtSW4 = "Error at setting the pictures!"

                SPunitxtErfolgreich = "The picture has been uploaded successfully!"
                SPunitxtErfolgreich2 = "The pictures have been uploaded successfully!"
                SPunitxtKeinBild1 = "No picture selected!"
                SPunitxtKeinBild2 = "No pictures available!"


            ' The Case labels are plain string constants compared with Sprache by equality, so the
            ' exact spelling HU is what Sprache must hold for this branch to run.
            Case "HU"


                'Ungarisch

                'SPuni laden


                'Beschriftung laden------------------------------------------

                SPuni.Text = "Garlavo Bluetooth Setup for " + Devicename
                SPuni.dut1.Text = "Serial Bluetooth Port"

                SPuni.SUlbl.Text = "Lower limit:"
                SPuni.SOlbl.Text = "Upper limit:"
                SPuni.blinkend.Text = "Blinking display (Reduces power consumption)"
                SPuni.Speicher_löschen.Text = "Clear memory after download"
                SPuni.Bidirekt_CheckBox.Text = "Bidirectional recording of speeds"

                'Beschriftung laden
                SPuni.Schwelle1lbl.Text = "Threshold 1:"
                SPuni.Schwelle2lbl.Text = "Threshold 2:"

                SPuni.Einheit1lbl.Text = Einheiten
                SPuni.Einheit2lbl.Text = Einheiten
                SPuni.Einheit3lbl.Text = Einheiten
                SPuni.Einheit4lbl.Text = Einheiten
                SPuni.Einheit5lbl.Text = Einheiten
                SPuni.Einheit6lbl.Text = Einheiten

                SPuni.DownloadButton.Text = "Download Traffic Data"
                SPuni.Speedlbl.Text = "Speed"
                SPuni.Timelbl.Text = "Time"

                SPuni.ReadSettingsButton.Text = "Read Current Settings"
                SPuni.UploadSettingsButton.Text = "Upload Settings"
                SPuni.UploadPicsButton.Text = "Upload Pictures 1 .. 89"
                SPuni.UploadSpeedPicsButton.Text = "Upload Speed Pictures 103 .. 255"
                SPuni.UploadSelPicButton.Text = "Upload Selected Picture"

                SPuni.AktEinstlbl.Text = "No time trigger"
                SPuni.DragDropInfolbl.Text = "Drag and drop bitmaps into required fields!"

                SPuni.Zeit1CheckBox.Text = "Time trigger 1"
                SPuni.Zeit2CheckBox.Text = "Time trigger 2"
                SPuni.Zeit3CheckBox.Text = "Time trigger 3"
                SPuni.Zeit4CheckBox.Text = "Time trigger 4"
                SPuni.Zeit5CheckBox.Text = "Time trigger 5"
                SPuni.Zeit1DisplayAUS.Text = "Display OFF"
                SPuni.Zeit2DisplayAUS.Text = "Display OFF"
                SPuni.Zeit3DisplayAUS.Text = "Display OFF"
                SPuni.Zeit4DisplayAUS.Text = "Display OFF"
                SPuni.Zeit5DisplayAUS.Text = "Display OFF"

                SPuni.SPModeInfolbl.Text = "*) Speed/Picture-Mode: The displays shows alternating the speed and the selected picture"

                SPuni.Sommerzeit_CheckBox.Text = "Autom. use European Daylight Saving Time"
                SPuni.Blinken_SL2_CheckBox.Text = "Blinking only above threshold 2"

                '------------------------------------------------------------

                'Fehlermeldungen laden

                'Allgemein
                SPunitxtSchwellen1 = "Az alsó vagy felsõ sebességhatár a megadható tartományon kívûlre esik (0-200 " + Einheiten + ")"
                SPunitxtSchwellen2 = "Határbeállítások"
                SPunitxtCom1 = "A COM-soros port száma a megadható tartományon kívûlre esik (0-16)"
                SPunitxtCom2 = "COM-soros port"
                SPunitxtSchnittstelle1 = "Ez a csatlakozó nem elérhetö!"
                SPunitxtSchnittstelle2 = "A csatlakozó megnyitása"
                SPunitxtVerbindungsaufbau1 = "Kapcsolatlétesítés"
                SPunitxtVerbindungsaufbau2 = "A radarberendezés nem reagál!"
                SPunitxtVerbindungsaufbau3 = "Hibásan válaszolt a radarberendezés!"
                SPunitxtVerbindungsaufbau4 = "Hiba a lekérdezéskor!"
                SPunitxtAnzDS1 = "Adatok száma"
                SPunitxtAnzDS2 = "A radarberendezés nem reagál!"
                SPunitxtAnzDS3 = "Hibásan válaszolt a radarberendezés!"
                SPunitxtAnzDS4 = "Hiba a lekérdezéskor!"

                ' The translated default name keeps the .GRS extension.
                SPunitxtneu = "Új.GRS"
                ' Descriptions are translated. The patterns *.GRS and *.* and the pipe layout stay
                ' unchanged.
                SPunitxtDateien = "Forgalomstatisztikai könyvtárak (*.GRS)|*.GRS|minden könyvtár (*.*)|*.*"

                'Zeit
                SPunitxtZeit1 = "BT Comm Idõbeállítás"
                SPunitxtZeit2 = "Nincs reakció az idõ beállításánál!"
                SPunitxtZeit3 = "Hibásan válaszolt a radarberendezés az idõ beállításnál!"
                SPunitxtZeit4 = "Hiba az idõ beállításánál!"
                ' Every branch ends Zeit5 and Datum5 with a colon and a space, so code that
                ' appends a value directly gets the same spacing in every language.
                SPunitxtZeit5 = "Idõ: "

                'Datum
                SPunitxtDatum1 = "BT Comm Dátumbeállítás"
                SPunitxtDatum2 = "Nincs reakció a dátum beállításánál!"
                SPunitxtDatum3 = "Hibásan válaszolt a radarberendezés a dátum beállításnál!"
                SPunitxtDatum4 = "Hiba a dátum beállításánál!"
                SPunitxtDatum5 = "Dátum: "

                'Schwelle unten
                SPunitxtSU1 = "BT Comm Beállítás"
                SPunitxtSU2 = "Nincs reakció az alsó érték beállításánál!"
                SPunitxtSU3 = "Hibásan válaszolt a radarberendezés az alsó sebességhatár beállításánál!"
                SPunitxtSU4 = "Hiba az alsó érték beállíátásánál!"

                'Schwelle oben
                SPunitxtSO1 = "BT Comm Beállítás"
                SPunitxtSO2 = "Nincs reakció a felsõ érték beállításánál!"
                SPunitxtSO3 = "Hibásan válaszolt a radarberendezés a felsõ sebességhatár beállításánál!"
                SPunitxtSO4 = "Hiba a felsõ érték beállításánál!"

                'Blinken
                SPunitxtSB1 = "BT Comm Beállítás"
                SPunitxtSB2 = "Nincs reakció a villogó módusz beállításánál!"
                SPunitxtSB3 = "Hibásan válaszolt a radarberendezés a villogó módusz beállításánál!"
                SPunitxtSB4 = "Hiba a villogó módusz beállításánál!"

                'Speicher löschen
                SPunitxtLL1 = "BT Comm Memória törlése"
                SPunitxtLL2 = "Nincs reakció a memória törlésénél!"
                SPunitxtLL3 = "Hibásan válaszolt a radarberendezés a memória törlésénél!"
                SPunitxtLL4 = "Hiba a memória törlésénél!"

                'bidirektionale Datenerfassung
                SPunitxtSN1 = "BT Comm Beállítás"
                SPunitxtSN2 = "Nincs reakció a kétirányú érzékelés beállíátásánál!"
                SPunitxtSN3 = "Hibásan válaszolt a radarberendezés a kétirányú érzékelés beállításánál!"
                SPunitxtSN4 = "Hiba a kétirányú érzékelés beállításánál!"

                'LED-Helligkeit
                SPunitxtSH1 = "BT Comm Beállítás"
                SPunitxtSH2 = "Nincs reakció a LED-fényerõsség beállításánál!"
                SPunitxtSH3 = "Hibásan válaszolt a radarberendezés a LED-fényerõsség beállításánál!"
                SPunitxtSH4 = "Hiba a LED-fényerõsség beállításánál!"

                'Datei ersetzen
                SPunitxtschliessen = "Bezár"
                SPunitxtersetzen1 = "Do you want to replace the existing file "
                SPunitxtersetzen2 = "?"

                'Bluetooth-Verbindung unterbrochen
                SPunitxtDUE1 = "Bluetooth connection interrupted!"

                'Farben Display
                SPunitxtFarben1 = "BT Comm settings"
                SPunitxtFarben2 = "No reaction at setting display colours!"
                SPunitxtFarben3 = "Wrong answer at setting display colours!"
                SPunitxtFarben4 = "Error at setting display colours!"

                'Schwellen (Limits)
                SPunitxtSL1 = "BT Comm settings"
                SPunitxtSL2 = "No reaction at setting the speed thresholds!"
                SPunitxtSL3 = "Wrong answer from Radar-device at setting the speed thresholds!"
                SPunitxtSL4 = "Error at setting the speed thresholds!"


                'Allgemein
                SPunitxtSpannung = "Battery Voltage"

                'Einstellungen
                SPunitxtWerte1 = "Settings"
                SPunitxtWerte2 = "A speed value is outside of the valid range (0 to 255 " + Einheiten + ")!"
                SPunitxtWerte3 = "A time value is outside of the valid range (00:00 to 23:59)!"

                'Bilder (Werbebilder) schreiben
                SPunitxtSW1 = "BT Comm settings"
                SPunitxtSW2 = "No reaction at setting the pictures!"
                SPunitxtSW3 = "Wrong answer from Radar-device at setting the pictures!"
                SPunitxtSW4 = "Error at setting the pictures!"

                SPunitxtErfolgreich = "The picture has been uploaded successfully!"
                SPunitxtErfolgreich2 = "The pictures have been uploaded successfully!"
                SPunitxtKeinBild1 = "No picture selected!"
                SPunitxtKeinBild2 = "No pictures available!"


            Case "ES"

                'Spanisch
                ' --------

                'SPuni laden

                'Beschriftung laden------------------------------------------

                SPuni.Text = "Ajuste del Bluetooth para Garlavo " + Devicename
                ' The fixed words of the title come in a different order here than in the other
                ' branches, but Devicename is still appended last, so the title ends in the device
                ' name as elsewhere.
                SPuni.dut1.Text = "Puerto serie Bluetooth"

                SPuni.SUlbl.Text = "Límite inferior:"
                SPuni.SOlbl.Text = "Límite superior:"
                SPuni.blinkend.Text = "Función papadeo (Función ahorro de energía)"
                SPuni.Speicher_löschen.Text = "Limpiar memoria después de descargar datos"
                SPuni.Bidirekt_CheckBox.Text = "Registro bidireccional de velocidades"

                'Beschriftung laden
                SPuni.Schwelle1lbl.Text = "Límite 1:"
                SPuni.Schwelle2lbl.Text = "Límite 2:"

                SPuni.Einheit1lbl.Text = Einheiten
                SPuni.Einheit2lbl.Text = Einheiten
                SPuni.Einheit3lbl.Text = Einheiten
                SPuni.Einheit4lbl.Text = Einheiten
                SPuni.Einheit5lbl.Text = Einheiten
                SPuni.Einheit6lbl.Text = Einheiten

                SPuni.DownloadButton.Text = "Descarga de datos de tráfico"
                SPuni.Speedlbl.Text = "Velocidad"
                SPuni.Timelbl.Text = "Hora"

                SPuni.ReadSettingsButton.Text = "Lectura de ajustes actuales"
                SPuni.UploadSettingsButton.Text = "Grabar ajustes"
                ' This branch writes 1…89 with a single ellipsis character and 103...255 with
                ' three periods. A search for either form alone finds only one of the two buttons
                ' when the ranges change.
                SPuni.UploadPicsButton.Text = "Grabar Imágenes 1…89"
                SPuni.UploadSpeedPicsButton.Text = "Grabar Imágenes de Velocidades 103...255"
                SPuni.UploadSelPicButton.Text = "Grabar Imágenes Seleccionadas"

                SPuni.AktEinstlbl.Text = "No hay activación de hora"
                SPuni.DragDropInfolbl.Text = "Arrastrar y soltar los mapas de bits en los campos obligatorios"

                SPuni.Zeit1CheckBox.Text = "Hora de activación 1"
                SPuni.Zeit2CheckBox.Text = "Hora de activación 2"
                SPuni.Zeit3CheckBox.Text = "Hora de activación 3"
                SPuni.Zeit4CheckBox.Text = "Hora de activación 4"
                SPuni.Zeit5CheckBox.Text = "Hora de activación 5"
                SPuni.Zeit1DisplayAUS.Text = "Panel apagado"
                SPuni.Zeit2DisplayAUS.Text = "Panel apagado"
                SPuni.Zeit3DisplayAUS.Text = "Panel apagado"
                SPuni.Zeit4DisplayAUS.Text = "Panel apagado"
                SPuni.Zeit5DisplayAUS.Text = "Panel apagado"

                SPuni.SPModeInfolbl.Text = "*) Modo Imagen / Velocidad: el panel muestra alternativamente la velocidad e imagen seleccionada"

                SPuni.Sommerzeit_CheckBox.Text = "Autom. use European Daylight Saving Time"
                SPuni.Blinken_SL2_CheckBox.Text = "Blinking only above threshold 2"

                '------------------------------------------------------------


                'Fehlermeldungen laden

                'Allgemein
                SPunitxtSchwellen1 = "El limite superior e inferior están fuera del rángo válido (0 a 200 " + Einheiten + ")"
                SPunitxtSchwellen2 = "Límite de velocidad no válido"
                SPunitxtCom1 = "El número de Puerto COM esta fuera del rango permitido (0 bis 16)"
                SPunitxtCom2 = "Puerto COM"
                SPunitxtSchnittstelle1 = "Este Puerto Com no está disponible"
                SPunitxtSchnittstelle2 = "Abriendo el Puerto Com"
                SPunitxtVerbindungsaufbau1 = "Error de comunicación"
                SPunitxtVerbindungsaufbau2 = "No hay respuesta del dispositivo radar"
                SPunitxtVerbindungsaufbau3 = "Respuesta erronea del dispositivo radar"
                SPunitxtVerbindungsaufbau4 = "Error durante la transmisión"
                SPunitxtAnzDS1 = "Número de registros"
                SPunitxtAnzDS2 = "No hay respuesta del dispositivo radar"
                SPunitxtAnzDS3 = "Respuesta erronea del dispositivo radar"
                SPunitxtAnzDS4 = "Error durante la transmisión"

                ' The translated default name keeps the .GRS extension.
                SPunitxtneu = "Nuevo.GRS"
                ' Same four-part filter layout, with the patterns unchanged.
                SPunitxtDateien = "Ficheros datos trafico (*.GRS)|*.GRS|Todos los ficheros (*.*)|*.*"

                'Zeit
                SPunitxtZeit1 = "Ajustes de hora en BT Comm"
                SPunitxtZeit2 = "No hay respuesta al ajuste de hora"
                SPunitxtZeit3 = "Respuesta erronea al ajuste de hora"
                SPunitxtZeit4 = "Error al ajuste de hora."
                SPunitxtZeit5 = "Hora: "

                'Datum
                SPunitxtDatum1 = "BT Comm Ajustes de fecha"
                SPunitxtDatum2 = "No hay respuesta al ajuste de fecha"
                SPunitxtDatum3 = "Respuesta erronea al ajuste de fecha"
                SPunitxtDatum4 = "Error al ajuste de fecha."
                SPunitxtDatum5 = "Fecha: "

                'Schwelle unten
                SPunitxtSU1 = "Ajustes BT Comm"
                SPunitxtSU2 = "No hay respuesta al ajuste del limite inferior"
                SPunitxtSU3 = "Respuesta erronea del dispositvo radar al ajuste del limite inferior"
                SPunitxtSU4 = "Error al ajustar el limite inferior"

                'Schwelle oben
                SPunitxtSO1 = "Ajustes BT Comm"
                SPunitxtSO2 = "No hay respuesta al ajustar el limite superior"
                SPunitxtSO3 = "Respuesta erronea del dispositivo radar al ajustar el limite superior"
                SPunitxtSO4 = "Error al ajustar el limite superior"

                'Blinken
                SPunitxtSB1 = "Ajustes BT Comm"
                SPunitxtSB2 = "No hay respuesta al ajustar el modo parpadeo"
                SPunitxtSB3 = "Respuesta erronea del dispositivo radar al ajustar el modo parpadeo"
                SPunitxtSB4 = "Error al ajustar el modo parpadeo"

                'Speicher löschen
                SPunitxtLL1 = "Borrar memoria BT Comm"
                SPunitxtLL2 = "No hay respuesta al borrar la memoria"
                SPunitxtLL3 = "Error de respuesta al limpiar la memoria"
                SPunitxtLL4 = "Error al borrar la memoria"

                'bidirektionale Datenerfassung
                SPunitxtSN1 = "Ajustes BT Comm"
                SPunitxtSN2 = "No hay respuesta al ajuste de detección bidireccional"
                SPunitxtSN3 = "Respuesta erronea del dispositvo radar al ajuste de la detección bidireccional"
                SPunitxtSN4 = "Error de ajuste en la detección bidireccional"

                'LED-Helligkeit
                SPunitxtSH1 = "Ajustes BT Comm"
                SPunitxtSH2 = "No hay respuesta al ajuste de luminosidad de los LED"
                SPunitxtSH3 = "Respuesta erronea al ajuste de luminosidad de los LED"
                SPunitxtSH4 = "Error en el ajuste de luminosidad de los LED"

                'Datei ersetzen
                SPunitxtschliessen = "Cerrar"
                ' The file name goes between this prefix and the "?" suffix, so the trailing space
                ' is needed.
                SPunitxtersetzen1 = "Desea reemplazar el archivo existente "
                SPunitxtersetzen2 = "?"

                'Bluetooth-Verbindung unterbrochen
                SPunitxtDUE1 = "Conexión Bluetooth interrumpida"

                'Farben Display
                SPunitxtFarben1 = "Ajustes BT Comm"
                SPunitxtFarben2 = "No hay respuesta a los ajustes de los colores del panel"
                SPunitxtFarben3 = "Respuesta erronea al ajuste de colores del panel"
                SPunitxtFarben4 = "Error al ajustar los colores del panel"

                'Schwellen (Limits)
                SPunitxtSL1 = "Ajustes BT Comm"
                SPunitxtSL2 = "No hay respuesta al ajuste del limite de velocidad"
                SPunitxtSL3 = "Respuesta erronea del dispositivo radar al ajuste de los limites de velocidad"
                SPunitxtSL4 = "Error al ajustar los limites de velocidad"


                'Allgemein
                SPunitxtSpannung = "Voltaje de Batería"

                'Einstellungen
                SPunitxtWerte1 = "Ajustes"
                SPunitxtWerte2 = "Un registro de velocidad esta fuera del rango válido (0 a 255 " + Einheiten + ")"
                SPunitxtWerte3 = "El valor de hora esta fuera del rango de hora permitido (00:00 a 23:59)"

                'Bilder (Werbebilder) schreiben
                SPunitxtSW1 = "Ajustes BT Comm"
                SPunitxtSW2 = "No hay respuesta al ajuste de imágenes!"
                SPunitxtSW3 = "Respuesta erronea del dispositivo radar al ajuste de las imágenes"
                SPunitxtSW4 = "Error en el ajuste del las imágenes"

                SPunitxtErfolgreich = "La grabación de la imagen es correcta"
                SPunitxtErfolgreich2 = "La grabación de las imágenes es correcta"
                SPunitxtKeinBild1 = "No se ha seleccionado imagen"
                SPunitxtKeinBild2 = "No hay imágenes disponibles"

            Case "FR"

                'Französisch
                '-----------

                'SPuni laden

                'Beschriftung laden------------------------------------------

                SPuni.Text = "Paramétrage Bluetooth Garlavo pour " + Devicename
                SPuni.dut1.Text = "Port série Bluetooth"

                ' The space before the colon is part of the label text.
                SPuni.SUlbl.Text = "Limite basse :"
                SPuni.SOlbl.Text = "Limite haute :"
                SPuni.blinkend.Text = "Affichage clignotant (réduit la consommation d'énergie)"
                SPuni.Speicher_löschen.Text = "Effacement mémoire après téléchargement"
                SPuni.Bidirekt_CheckBox.Text = "Enregistrement Bidirectionel"

                'Beschriftung laden
                SPuni.Schwelle1lbl.Text = "Seuil 1 :"
                SPuni.Schwelle2lbl.Text = "Seuil 2:"

                SPuni.Einheit1lbl.Text = Einheiten
                SPuni.Einheit2lbl.Text = Einheiten
                SPuni.Einheit3lbl.Text = Einheiten
                SPuni.Einheit4lbl.Text = Einheiten
                SPuni.Einheit5lbl.Text = Einheiten
                SPuni.Einheit6lbl.Text = Einheiten

                SPuni.DownloadButton.Text = "Téléchargement données de trafic"
                SPuni.Speedlbl.Text = "Vitesse"
                SPuni.Timelbl.Text = "Heure"

                SPuni.ReadSettingsButton.Text = "Lecture des paramètres actuels"
                SPuni.UploadSettingsButton.Text = "Enregistrement paramétrage"
                ' French writes the picture ranges as 1 à 89 and 103 à 255 instead of using two
                ' dots. A search across branches for .. misses these two buttons when the ranges
                ' change.
                SPuni.UploadPicsButton.Text = "Téléchargement images 1 à 89"
                SPuni.UploadSpeedPicsButton.Text = "téléchargement images 103 à 255"
                SPuni.UploadSelPicButton.Text = "Téléchargement images sélectionnées"

                SPuni.AktEinstlbl.Text = "Aucune plage horaire"
                SPuni.DragDropInfolbl.Text = "Glisser/déposer les images dans les champs requis"

                SPuni.Zeit1CheckBox.Text = "Plage horaire1"
                SPuni.Zeit2CheckBox.Text = "Plage horaire2"
                SPuni.Zeit3CheckBox.Text = "Plage horaire3"
                SPuni.Zeit4CheckBox.Text = "Plage horaire4"
                SPuni.Zeit5CheckBox.Text = "Plage horaire5"
                SPuni.Zeit1DisplayAUS.Text = "Extinction Afficheur"
                SPuni.Zeit2DisplayAUS.Text = "Extinction Afficheur"
                SPuni.Zeit3DisplayAUS.Text = "Extinction Afficheur"
                SPuni.Zeit4DisplayAUS.Text = "Extinction Afficheur"
                SPuni.Zeit5DisplayAUS.Text = "Extinction Afficheur"

                SPuni.SPModeInfolbl.Text = "*) Mode Vitesse/Image : l'afficheur montre alternativement la vitesse et l'image sélectionnée"

                SPuni.Sommerzeit_CheckBox.Text = "Autom. use European Daylight Saving Time"
                SPuni.Blinken_SL2_CheckBox.Text = "Blinking only above threshold 2"

                '------------------------------------------------------------


                'Fehlermeldungen laden

                'Allgemein
                SPunitxtSchwellen1 = "Le seuil inférieur ou supérieur se situe sous la zone alléguée (0 à 200 " + Einheiten + ")"
                SPunitxtSchwellen2 = "Réglage de seuil"
                SPunitxtCom1 = "Le numéro d'interface COM se trouve à l'extérieur de la zone alléguée (0 -16)"
                SPunitxtCom2 = "Interface COM"
                SPunitxtSchnittstelle1 = "Cette interface n'est pas disponible !"
                SPunitxtSchnittstelle2 = "Ouvrir l'interface"
                SPunitxtVerbindungsaufbau1 = "Etablissement de la communication"
                SPunitxtVerbindungsaufbau2 = "Pas de réaction du radar"
                SPunitxtVerbindungsaufbau3 = "Mauvaise réponse du radar"
                SPunitxtVerbindungsaufbau4 = "Erreur de transmission"
                SPunitxtAnzDS1 = "Nombre d'enregistrements"
                SPunitxtAnzDS2 = "Pas de réaction du radar"
                SPunitxtAnzDS3 = "Mauvaise réponse du radar"
                SPunitxtAnzDS4 = "Erreur de transmission"

                ' The translated default name keeps the .GRS extension.
                SPunitxtneu = "Nouveau.GRS"
                ' Descriptions are translated. The patterns *.GRS and *.* stay unchanged.
                SPunitxtDateien = "Fichiers de statistiques de circulation (*.GRS)|*.GRS|tous les fichiers (*.*)|*.*"

                'Zeit
                SPunitxtZeit1 = "BT Comm réglage de l'heure"
                SPunitxtZeit2 = "Aucune réaction lors du réglage de l'heure!"
                SPunitxtZeit3 = "Mauvaise réponse du radar lors du réglage de l'heure!"
                SPunitxtZeit4 = "Erreur lors du réglage de l'heure!"
                SPunitxtZeit5 = "Heure: "

                'Datum
                SPunitxtDatum1 = "BT Comm Réglage de la date"
                SPunitxtDatum2 = "Aucune réaction lors du réglage de la date!"
                SPunitxtDatum3 = "Mauvaise réponse du radar lors du réglage de la date!"
                SPunitxtDatum4 = "Erreur lors du réglage de la date!"
                SPunitxtDatum5 = "Date: "

                'Schwelle unten
                SPunitxtSU1 = "Paramètre BT Comm"
                SPunitxtSU2 = "Aucune réaction lors du réglage du seuil inférieur!"
                SPunitxtSU3 = "Mauvaise réponse du radar lors du réglage du seuil inférieur!"
                SPunitxtSU4 = "Erreur lors du réglage du seuil inférieur!"

                'Schwelle oben
                SPunitxtSO1 = "Paramètre BT Comm"
                SPunitxtSO2 = "Aucune réaction lors du réglage du seuil supérieur!"
                SPunitxtSO3 = "Mauvaise réponse du radar lors du réglage du seuil supérieur!"
                SPunitxtSO4 = "Erreur lors du réglage du seuil supérieur!"

                'Blinken
                SPunitxtSB1 = "Paramètre BT Comm"
                SPunitxtSB2 = "Aucune réaction lors du réglage du mode clignotant!"
                SPunitxtSB3 = "Mauvaise réponse du radar lors du réglage du mode clignotant!"
                SPunitxtSB4 = "Erreur lors du réglage du mode clignotant!"

                'Speicher löschen
                SPunitxtLL1 = "BT Comm effacer mémoire"
                SPunitxtLL2 = "Aucune réaction lors de l'effacement de la mémoire!"
                SPunitxtLL3 = "Mauvaise réponse du radar lors de l'effacement de la mémoire!"
                SPunitxtLL4 = "Erreur lors de l'effacement de la mémoire!"

                'bidirektionale Datenerfassung
                SPunitxtSN1 = "BT Comm réglage"
                SPunitxtSN2 = "Aucune réaction lors du réglage de la saisie des données bidirectionnelle!"
                SPunitxtSN3 = "Mauvaise réponse du radar lors du réglage de la saisie des données bidirectionnelle!"
                SPunitxtSN4 = "Erreur lors du réglage de la saisie des données bidirectionnelle!"

                'LED-Helligkeit
                SPunitxtSH1 = "BT Comm réglage"
                SPunitxtSH2 = "Aucune réaction lors du réglage de la luminosité LED!"
                SPunitxtSH3 = "Mauvaise réponse du radar lors du réglage de la luminosité LED!"
                SPunitxtSH4 = "Erreur lors du réglage de la luminosité LED!"

                'Datei ersetzen
                SPunitxtschliessen = "Fermer"
                ' The file name goes between this prefix and the "?" suffix, so the trailing space
                ' is needed.
                SPunitxtersetzen1 = "Voulez-vous remplacer le dossier existant "
                SPunitxtersetzen2 = "?"

                'Bluetooth-Verbindung unterbrochen
                SPunitxtDUE1 = "Connexion Bluetooth interrompue"

                'Farben Display
                SPunitxtFarben1 = "Paramètres BT Comm"
                SPunitxtFarben2 = "Aucune réaction au paramétrage de la couleur!"
                SPunitxtFarben3 = "Mauvaise réponse au paramétrage se la couleur!"
                SPunitxtFarben4 = "Erreur durant le paramétrage de la couleur!"

                'Schwellen (Limits)
                SPunitxtSL1 = "Paramètres BT Com"
                SPunitxtSL2 = "Aucune réaction au paramétrage des seuils!"
                SPunitxtSL3 = "Mauvaise réponse au paramétrage des seuils!"
                SPunitxtSL4 = "Erreur durant le paramétrage des seuils!"

                'Allgemein
                SPunitxtSpannung = "Tension Batterie"

                'Einstellungen
                SPunitxtWerte1 = "Paramètres"
                ' Einheiten is joined in at call time, as in the other branches.
                SPunitxtWerte2 = "Une valeur de vitesse est en dehors de la plage valide (0 à 255 " + Einheiten + ")!"
                SPunitxtWerte3 = "Un horaire est en dehors de la plage valide (00:00 à 23:59)!"

                'Bilder (Werbebilder) schreiben
                SPunitxtSW1 = "Paramètres BT Comm"
                SPunitxtSW2 = "Aucune réaction au paramétrage des images!"
                SPunitxtSW3 = "Mauvaise réponse au paramétrage des images!"
                SPunitxtSW4 = "Erreur durant le paramétrage des images!"

                SPunitxtErfolgreich = "L'image à été correctement téléchargée!"
                SPunitxtErfolgreich2 = "Les images ont été correctement téléchargées!"
                SPunitxtKeinBild1 = "Aucune image sélectionnée!"
                ' KeinBild2 is the last field set in each branch. Checking that a new branch also
                ' ends with it is a quick test that the message block was carried through to the
                ' end.
                SPunitxtKeinBild2 = "Aucune image disponible!"

        End Select


    End Sub


End Module
