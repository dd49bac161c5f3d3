''' <summary>
''' Holds the user-facing texts for device selection and data transfer as module-level strings,
''' which SelDev_Sprache_laden fills for the language code held in Sprache. The fields are Nothing
''' until that sub has run. The threshold message copies the value of Einheiten at the moment of the
''' call. The sub therefore has to run after Sprache and Einheiten are set, and again whenever
''' either of them changes.
''' </summary>
Module SelDev_Sprachmodul

''' <summary>
''' Fields with a shared stem and a number hold related texts for the same situation, such as the
''' four Verbindungsaufbau texts. Every language branch below assigns all twenty fields, so a load
''' with a known code leaves none of them Nothing.
''' </summary>
Public SelDevtxtSchwellen1 As String
Public SelDevtxtSchwellen2 As String
Public SelDevtxtCom1 As String
Public SelDevtxtCom2 As String
Public SelDevtxtSchnittstelle1 As String
Public SelDevtxtSchnittstelle2 As String
Public SelDevtxtVerbindungsaufbau1 As String
Public SelDevtxtVerbindungsaufbau2 As String
Public SelDevtxtVerbindungsaufbau3 As String
Public SelDevtxtVerbindungsaufbau4 As String
Public SelDevtxtAnzDS1 As String
Public SelDevtxtAnzDS2 As String
Public SelDevtxtAnzDS3 As String
Public SelDevtxtAnzDS4 As String
Public SelDevtxtneu As String
Public SelDevtxtDateien As String
Public SelDevtxtschliessen As String
Public SelDevtxtersetzen1 As String
Public SelDevtxtersetzen2 As String
Public SelDevtxtDUE1 As String

''' <summary>
''' Chooses the text set by matching Sprache against DE, EN, IT, NL, CZ, SE, HU, ES and FR. There is
''' no Case Else, so any other code changes nothing: the fields keep the texts of the last load with
''' a known code, or stay Nothing if there was none. A repeated call simply overwrites all twenty
''' fields again.
''' </summary>
Public Sub SelDev_Sprache_laden()
        Select Case Sprache
            Case "DE"
                ' Einheiten is joined in here rather than when the message is shown. If Einheiten
                ' holds km/h, the text ends in "(0 bis 200 km/h)", and a later change of Einheiten
                ' only shows up after another load. The limits 0 to 200 here and 0 to 16 in Com1
                ' are literal text in all nine branches, so changing a limit means editing every
                ' branch.
                SelDevtxtSchwellen1 = "Die untere oder obere Schwelle liegt ausserhalb des vorgegebenen Bereichs (0 bis 200 " & Einheiten & ")"
                SelDevtxtSchwellen2 = "Schwelleneinstellung"
                SelDevtxtCom1 = "COM-Schnittstellennummer liegt ausserhalb des vorgegebenen Bereichs (0 bis 16)"
                SelDevtxtCom2 = "COM-Schnittstelle"
                SelDevtxtSchnittstelle1 = "Diese Schnittstelle ist nicht verfügbar!"
                SelDevtxtSchnittstelle2 = "Öffnen der Schnittstelle"
                SelDevtxtVerbindungsaufbau1 = "Verbindungsaufbau"
                SelDevtxtVerbindungsaufbau2 = "Keine Reaktion des Radargerätes!"
                SelDevtxtVerbindungsaufbau3 = "Falsche Antwort des Radargerätes!"
                SelDevtxtVerbindungsaufbau4 = "Fehler bei der Abfrage!"
                SelDevtxtAnzDS1 = "Anzahl der Datensätze"
                ' In this branch AnzDS2 to AnzDS4 repeat Verbindungsaufbau2 to Verbindungsaufbau4
                ' word for word. They are still separate fields, so a change in wording has to be
                ' made in both places.
                SelDevtxtAnzDS2 = "Keine Reaktion des Radargerätes!"
                SelDevtxtAnzDS3 = "Falsche Antwort des Radargerätes!"
                SelDevtxtAnzDS4 = "Fehler bei der Abfrage!"

                ' Default name for a new file in this language; it already carries the .GRS
                ' extension that the filter below lists first.
                SelDevtxtneu = "Neu.GRS"
                ' Uses the file-dialog filter form of description and pattern pairs separated by
                ' pipes, which gives two entries: the first shows only *.GRS files and the second
                ' shows all files. A dialog rejects a filter with an odd number of segments, so
                ' every translation has to keep exactly four.
                SelDevtxtDateien = "Verkehrsstatistikdateien (*.GRS)|*.GRS|alle Dateien (*.*)|*.*"
                SelDevtxtschliessen = "Schließen"

                ' The two halves are shaped to surround a file name: ersetzen1 ends in a space and
                ' ersetzen2 carries the closing text. For the name Neu.GRS, ersetzen1 & name &
                ' ersetzen2 gives "Soll die bereits existierende Datei Neu.GRS ersetzt werden?".
                SelDevtxtersetzen1 = "Soll die bereits existierende Datei "
                SelDevtxtersetzen2 = " ersetzt werden?"
                SelDevtxtDUE1 = "Bluetooth Verbindung unterbrochen!"
            Case "EN"
                SelDevtxtSchwellen1 = "The lower or upper speed threshold is out of the valid range (0 to 200 " & Einheiten & ")!"
                SelDevtxtSchwellen2 = "Invalid speed threshold"
                SelDevtxtCom1 = "The COM-Port number is out of the valid range (0 bis 16)"
                SelDevtxtCom2 = "COM-Port"
                SelDevtxtSchnittstelle1 = "This COM-Port is not available!"
                SelDevtxtSchnittstelle2 = "Opening the COM-Port"
                SelDevtxtVerbindungsaufbau1 = "Communication error"
                SelDevtxtVerbindungsaufbau2 = "No reaction from Radar-device!"
                SelDevtxtVerbindungsaufbau3 = "Wrong answer from Radar-device!"
                SelDevtxtVerbindungsaufbau4 = "Error during transmission!"
                SelDevtxtAnzDS1 = "Number of records"
                SelDevtxtAnzDS2 = "No reaction from Radar-device!"
                SelDevtxtAnzDS3 = "Wrong answer from Radar-device!"
                SelDevtxtAnzDS4 = "Error during transmission!"

                SelDevtxtneu = "New.GRS"
                SelDevtxtDateien = "Traffic Data Files (*.GRS)|*.GRS|All Files (*.*)|*.*"
                SelDevtxtschliessen = "Close"

                SelDevtxtersetzen1 = "Do you want to replace the existing file "
                SelDevtxtersetzen2 = "?"
                SelDevtxtDUE1 = "Bluetooth connection interrupted!"
            Case "IT"
                SelDevtxtSchwellen1 = "La velocita minima o massima predisponobile e`al di fuori dei limiti  (0 fino 200 " & Einheiten & ")"
                SelDevtxtSchwellen2 = "Regolare velocita predisponibile"
                SelDevtxtCom1 = "Il numero della COM-Port e`al di fuori die limiti (0 fino 16)"
                SelDevtxtCom2 = "COM-Port"
                SelDevtxtSchnittstelle1 = "Questa interfaccia non e`disponibile!"
                SelDevtxtSchnittstelle2 = "Aprire l' interfaccia"
                SelDevtxtVerbindungsaufbau1 = "Erigere comunicazione"
                SelDevtxtVerbindungsaufbau2 = "Nessuna reazione del radar!"
                SelDevtxtVerbindungsaufbau3 = "Risposta errata del radar!"
                SelDevtxtVerbindungsaufbau4 = "Errore nella richiesta dati!"
                SelDevtxtAnzDS1 = "Quantita dati"
                SelDevtxtAnzDS2 = "Nessuna reazione del radar!"
                SelDevtxtAnzDS3 = "Risposta errata del radar!"
                SelDevtxtAnzDS4 = "Errore nella richiesta dati!"

                SelDevtxtneu = "Nuovo.GRS"
                SelDevtxtDateien = "Files dati del traffico (*.GRS)|*.GRS|Tutti i Files (*.*)|*.*"
                SelDevtxtschliessen = "Chiudere"

                SelDevtxtersetzen1 = "Vuole sostituire il file esistente "
                SelDevtxtersetzen2 = "?"
                SelDevtxtDUE1 = "Connessione Bluetooth interrotto!"
            ' The NL branch assigns the same English texts as EN, apart from the closing
            ' exclamation mark of Schwellen1. A change to the EN wording has to be repeated here
            ' to keep the two alike.
            Case "NL"
                SelDevtxtSchwellen1 = "The lower or upper speed threshold is out of the valid range (0 to 200 " & Einheiten & ")"
                SelDevtxtSchwellen2 = "Invalid speed threshold"
                SelDevtxtCom1 = "The COM-Port number is out of the valid range (0 bis 16)"
                SelDevtxtCom2 = "COM-Port"
                SelDevtxtSchnittstelle1 = "This COM-Port is not available!"
                SelDevtxtSchnittstelle2 = "Opening the COM-Port"
                SelDevtxtVerbindungsaufbau1 = "Communication error"
                SelDevtxtVerbindungsaufbau2 = "No reaction from Radar-device!"
                SelDevtxtVerbindungsaufbau3 = "Wrong answer from Radar-device!"
                SelDevtxtVerbindungsaufbau4 = "Error during transmission!"
                SelDevtxtAnzDS1 = "Number of records"
                SelDevtxtAnzDS2 = "No reaction from Radar-device!"
                SelDevtxtAnzDS3 = "Wrong answer from Radar-device!"
                SelDevtxtAnzDS4 = "Error during transmission!"

                SelDevtxtneu = "New.GRS"
                SelDevtxtDateien = "Traffic Data Files (*.GRS)|*.GRS|All Files (*.*)|*.*"
                SelDevtxtschliessen = "Close"

                SelDevtxtersetzen1 = "Do you want to replace the existing file "
                SelDevtxtersetzen2 = "?"
                SelDevtxtDUE1 = "Bluetooth connection interrupted!"
            ' Each branch stands on its own and the order of its assignments does not matter. A
            ' field left out of one branch would keep the previous language's text after switching
            ' to that language.
            Case "CZ"
                SelDevtxtSchwellen1 = "Dolní nebo horní omezení rychlosti je mimo platný rozsah (0 až 200 " & Einheiten & ")"
                SelDevtxtSchwellen2 = "Nastavení omezení"
                SelDevtxtCom1 = "Císlo portu je mimo rozsah (0 až 16)"
                SelDevtxtCom2 = "COM-Port"
                SelDevtxtSchnittstelle1 = "Tento COM-Port nelze použít!"
                SelDevtxtSchnittstelle2 = "Otevírání COM-Portu"
                SelDevtxtVerbindungsaufbau1 = "Chyba komunikace"
                SelDevtxtVerbindungsaufbau2 = "Žádná reakce prístroje!"
                SelDevtxtVerbindungsaufbau3 = "Špatná odpoved prístroje!"
                SelDevtxtVerbindungsaufbau4 = "Chyba pri prenosu!"
                SelDevtxtAnzDS1 = "Pocet záznamu"
                SelDevtxtAnzDS2 = "Žádná reakce prístroje!"
                SelDevtxtAnzDS3 = "Špatná odpoved prístroje!"
                SelDevtxtAnzDS4 = "Chyba pri prenosu!"

                SelDevtxtneu = "Nový.GRS"
                SelDevtxtDateien = "Soubory statistiky provozu (*.GRS)|*.GRS|Všechny soubory (*.*)|*.*"
                SelDevtxtschliessen = "Zavrít"

                SelDevtxtersetzen1 = "Opravdu chcete nahradit existující soubor "
                SelDevtxtersetzen2 = "?"
                SelDevtxtDUE1 = "Přerušeno spojení Bluetooth!"
            Case "SE"
                SelDevtxtSchwellen1 = "Övre eller nedre hastighetsgräns är utanför tillåtet område (0 - 200 " & Einheiten & ")"
                SelDevtxtSchwellen2 = "Ogiltig hastighetsgräns"
                SelDevtxtCom1 = "COM porten är utanför giltigt område (0 - 16)"
                SelDevtxtCom2 = "COM-Port"
                SelDevtxtSchnittstelle1 = "Denna COM-port är ej tillgänglig!"
                SelDevtxtSchnittstelle2 = "Öppnar COM-Porten"
                SelDevtxtVerbindungsaufbau1 = "Komunikations fel"
                SelDevtxtVerbindungsaufbau2 = "Ingen kontakt med Radarenheten!"
                SelDevtxtVerbindungsaufbau3 = "Fel svar från Radarenheten!"
                SelDevtxtVerbindungsaufbau4 = "Fel vid överföring!"
                SelDevtxtAnzDS1 = "Antal registreringar"
                SelDevtxtAnzDS2 = "Inget svar från Radarenheten!"
                SelDevtxtAnzDS3 = "Fel svar från Radarenheten!"
                SelDevtxtAnzDS4 = "Fel vid överföring!"

                SelDevtxtneu = "Ny.GRS"
                SelDevtxtDateien = "Trafik data filer (*.GRS)|*.GRS|All Files (*.*)|*.*"
                SelDevtxtschliessen = "Stäng"

                ' In this branch ersetzen1, ersetzen2 and DUE1 use the English wording. ersetzen1
                ' still ends in a space, so the joined prompt keeps a gap before the file name.
                SelDevtxtersetzen1 = "Do you want to replace the existing file "
                SelDevtxtersetzen2 = "?"
                SelDevtxtDUE1 = "Bluetooth connection interrupted!"
            Case "HU"
                SelDevtxtSchwellen1 = "Az alsó vagy felsõ sebességhatár a megadható tartományon kívûlre esik (0-200 " & Einheiten & ")"
                SelDevtxtSchwellen2 = "Határbeállítások"
                SelDevtxtCom1 = "A COM-soros port száma a megadható tartományon kívûlre esik (0-16)"
                SelDevtxtCom2 = "COM-soros port"
                SelDevtxtSchnittstelle1 = "Ez a csatlakozó nem elérhetö!"
                SelDevtxtSchnittstelle2 = "A csatlakozó megnyitása"
                SelDevtxtVerbindungsaufbau1 = "Kapcsolatlétesítés"
                SelDevtxtVerbindungsaufbau2 = "A radarberendezés nem reagál!"
                SelDevtxtVerbindungsaufbau3 = "Hibásan válaszolt a radarberendezés!"
                SelDevtxtVerbindungsaufbau4 = "Hiba a lekérdezéskor!"
                SelDevtxtAnzDS1 = "Adatok száma"
                SelDevtxtAnzDS2 = "A radarberendezés nem reagál!"
                SelDevtxtAnzDS3 = "Hibásan válaszolt a radarberendezés!"
                SelDevtxtAnzDS4 = "Hiba a lekérdezéskor!"

                SelDevtxtneu = "Új.GRS"
                SelDevtxtDateien = "Forgalomstatisztikai könyvtárak (*.GRS)|*.GRS|minden könyvtár (*.*)|*.*"
                SelDevtxtschliessen = "Bezár"

                ' As in SE, the replace prompt and the Bluetooth text stay English here, while the
                ' other seventeen fields are translated.
                SelDevtxtersetzen1 = "Do you want to replace the existing file "
                SelDevtxtersetzen2 = "?"
                SelDevtxtDUE1 = "Bluetooth connection interrupted!"
            Case "ES"
                SelDevtxtSchwellen1 = "El limite superior e inferior están fuera del rángo válido (0 a 200 " & Einheiten & ")"
                SelDevtxtSchwellen2 = "Límite de velocidad no válido"
                SelDevtxtCom1 = "El número de Puerto COM esta fuera del rango permitido (0 bis 16)"
                SelDevtxtCom2 = "Puerto COM"
                SelDevtxtSchnittstelle1 = "Este Puerto Com no está disponible"
                SelDevtxtSchnittstelle2 = "Abriendo el Puerto Com"
                SelDevtxtVerbindungsaufbau1 = "Error de comunicación"
                SelDevtxtVerbindungsaufbau2 = "No hay respuesta del dispositivo radar"
                SelDevtxtVerbindungsaufbau3 = "Respuesta erronea del dispositivo radar"
                SelDevtxtVerbindungsaufbau4 = "Error durante la transmisión"
                SelDevtxtAnzDS1 = "Número de registros"
                SelDevtxtAnzDS2 = "No hay respuesta del dispositivo radar"
                SelDevtxtAnzDS3 = "Respuesta erronea del dispositivo radar"
                SelDevtxtAnzDS4 = "Error durante la transmisión"

                SelDevtxtneu = "Nuevo.GRS"
                SelDevtxtDateien = "Ficheros datos trafico (*.GRS)|*.GRS|Todos los ficheros (*.*)|*.*"
                SelDevtxtschliessen = "Cerrar"

                SelDevtxtersetzen1 = "Desea reemplazar el archivo existente "
                SelDevtxtersetzen2 = "?"
                SelDevtxtDUE1 = "Conexión Bluetooth interrumpida"
            Case "FR"
                SelDevtxtSchwellen1 = "Le seuil inférieur ou supérieur se situe sous la zone alléguée (0 à 200 " & Einheiten & ")"
                SelDevtxtSchwellen2 = "Réglage de seuil"
                SelDevtxtCom1 = "Le numéro d'interface COM se trouve à l'extérieur de la zone alléguée (0 -16)"
                SelDevtxtCom2 = "Interface COM"
                SelDevtxtSchnittstelle1 = "Cette interface n'est pas disponible !"
                SelDevtxtSchnittstelle2 = "Ouvrir l'interface"
                SelDevtxtVerbindungsaufbau1 = "Etablissement de la communication"
                SelDevtxtVerbindungsaufbau2 = "Pas de réaction du radar"
                SelDevtxtVerbindungsaufbau3 = "Mauvaise réponse du radar"
                SelDevtxtVerbindungsaufbau4 = "Erreur de transmission"
                SelDevtxtAnzDS1 = "Nombre d'enregistrements"
                SelDevtxtAnzDS2 = "Pas de réaction du radar"
                SelDevtxtAnzDS3 = "Mauvaise réponse du radar"
                SelDevtxtAnzDS4 = "Erreur de transmission"

                SelDevtxtneu = "Nouveau.GRS"
                ' Only the descriptions are translated; the pattern segments *.GRS and *.* are
                ' what the dialog matches file names against, so they have to stay unchanged in
                ' every language.
                SelDevtxtDateien = "Fichiers de statistiques de circulation (*.GRS)|*.GRS|tous les fichiers (*.*)|*.*"
                SelDevtxtschliessen = "Fermer"

                ' This text also ends in a space. With the default name, ersetzen1 & name &
                ' ersetzen2 gives "Voulez-vous remplacer le dossier existant Nouveau.GRS?".
                SelDevtxtersetzen1 = "Voulez-vous remplacer le dossier existant "
                SelDevtxtersetzen2 = "?"
                SelDevtxtDUE1 = "Connexion Bluetooth interrompue"
        End Select
    End Sub
End Module
