''' <summary>
''' Holds every user-visible text as a public field with its German default. MLPA, given a language
''' number, overwrites the fields listed in Ubsfix with text from the translation files. Fields not
''' listed there are not touched by MLPA.
''' </summary>
Module Txta
    ''' <summary>
    ''' The vbCrLf breaks in these defaults are written as '#' in the translation file, which Ubsx
    ''' turns back into vbCrLf.
    ''' </summary>
    Public TL_00 As String = "Durch eine Lizenzübertragung auf" & vbCrLf & "einen neuen Rechner wird diese" & vbCrLf & "Lizenz hiermit gelöscht. Bei" & vbCrLf & "Unklarheiten setzen Sie sich" & vbCrLf & "bitte mit uns in Verbindung."
    ''' <summary>
    ''' Ubsfix has no entry for TE_St, so MLPA leaves this text as written.
    ''' </summary>
    Public TE_St As String = "       Select language:   " & vbCrLf & "    1      deutsch  " & vbCrLf & "    2      english   " & vbCrLf & "    3      français  " & vbCrLf & "    4      español  " & vbCrLf & "    5      italiano   "
    ''' <summary>
    ''' The three lines are joined by two vbCrLf. In a translation each break is a '#' outside the
    ''' carets: a '#' after a closing caret adds the break after that line's text, and the entry
    ''' then carries on with the next file line. A '#' written between the carets is copied as a
    ''' literal '#' instead.
    ''' </summary>
    Public TE_01 As String = "Es wurde ein Systemfehler erkannt." & vbCrLf & "Das Programm muss abgebrochen werden" & vbCrLf & "Setzen Sie sich mit demSupport in Verbindung."
    ''' <summary>
    ''' Six lines with five breaks. The doubled blanks and the trailing hyphens of split words are
    ''' ordinary characters. Ubsx copies everything between the carets one character at a time, so a
    ''' translation keeps exactly the spacing and hyphenation written there, and nothing is reflowed
    ''' or trimmed.
    ''' </summary>
    Public TE_02 As String = "Es  handelt  sich  um   den  ersten" & vbCrLf & "Programmstart.   Sämtliche   benö-" & vbCrLf & "tigten Ordner und Dateien werden" & vbCrLf & "erstellt.  Subordner  und  Dateiein-" & vbCrLf & "träge finden Sie unter dem Haupt-" & vbCrLf & "ordner => VDM <="
    ''' <summary>
    ''' Three lines. When a translated entry spreads these over several file lines, every line but
    ''' the last must end its caret pair with '#', with a blank, or with the end of the line. Only
    ''' the final line carries the '**' that ends the entry.
    ''' </summary>
    Public TE_03 As String = "Dateierstellung wurde abge-" & vbCrLf & "schlossen. Starten  Sie nun" & vbCrLf & "die Registrierung."
    ''' <summary>
    ''' Two lines, so its entry needs two caret pairs on two file lines. For example '^Starten Sie
    ''' nun den^#' after the language prefix, then '^Datendownload.^**' on the next file line, gives
    ''' the same two-line value as this default.
    ''' </summary>
    Public TE_03a As String = "Starten Sie nun den" & vbCrLf & "Datendownload."
    ''' <summary>
    ''' The vbCrLf &amp; vbCrLf pair leaves an empty line inside the message. After a closing caret
    ''' each '#' adds one vbCrLf. So '^entwicklung.^##' at the end of a file line gives that text
    ''' followed by two breaks, and the next file line's text is then appended.
    ''' </summary>
    Public TE_03b As String = "Starten Sie die nun die Strategie-" & vbCrLf & "entwicklung." & vbCrLf & vbCrLf & "Durch deren  Aktivierung  wird" & vbCrLf & "die Installation abgeschlossen."
    ''' <summary>
    ''' Three lines. If the file has the '*_ TE_04' block but no line for the chosen language before
    ''' the next empty line, this German text stays and Ngfc adds the label to the miss list.
    ''' </summary>
    Public TE_04 As String = "Es sind keine Datenbankeinträge" & vbCrLf & "vorhanden. Starten Sie den" & vbCrLf & "Datendownload!"
    ''' <summary>
    ''' Four lines. What reaches this field is exactly what the reader in MLPA decoded from the
    ''' file. Ubsx adds no conversion of its own, so umlauts in a translation depend only on how
    ''' that file was read.
    ''' </summary>
    Public TE_05 As String = "Das lokale Help-Verzeichnis ist" & vbCrLf & "leer. Bitte Helpupdate durchfüh-" & vbCrLf & "ren. Das System versucht Sie auf" & vbCrLf & "das Online-Help weiterzuleiten."
    ''' <summary>
    ''' Begins with one break and ends with two. With two String operands '+' joins just as '&amp;'
    ''' does. A translation reproduces the leading break with '#' before the opening caret from
    ''' column 5 on, as in '*2  #^' at the start of the entry, and the trailing pair with '##' after
    ''' the last closing caret.
    ''' </summary>
    Public TE_10 As String = vbCrLf + "           Rallenex -" + vbCrLf + "           Optionssoftware:      RF7" + vbCrLf + "           Versionsnummer:  02.37" + vbCrLf + "           Erstellt am:     07.04.2011" + vbCrLf + vbCrLf

    ''' <summary>
    ''' Leading and trailing blanks are part of the text. A translation keeps them only if they are
    ''' placed between the carets.
    ''' </summary>
    Public TEB_A1 As String = "Strategie Entwicklung    "
    Public TEB_A2 As String = "Daten Download    "
    Public TEB_A2a As String = "Datenbankübersicht    "
    Public TEB_A3 As String = "Help    "
    Public TEB_A4 As String = "Info    "
    ''' <summary>
    ''' The four leading blanks must follow the opening caret. While Ubsx looks for that caret it
    ''' skips blanks written between the language prefix and the caret, so such blanks never reach
    ''' the field.
    ''' </summary>
    Public TEB_B1 As String = "    Rallenex - Site"
    Public TEB_B2 As String = "    Registrierung"
    Public TEB_B3 As String = "    Update"
    Public TEB_B4 As String = "    Quit"

    ''' <summary>
    ''' Short captions like this one are looked up under a key equal to the field name. The fallback
    ''' on a miss is the field's current value. So an unchanged caption can mean either a missing
    ''' entry or a translation that happens to read the same.
    ''' </summary>
    Public TMaw_1 As String = "Börse"
    Public TMaw_2 As String = "Handelstag"
    Public TMaw_3 As String = "Basiswert"
    Public TMaw_4 As String = "Filter"
    ''' <summary>
    ''' Two lines of letter-spaced capitals, each with leading blanks. Every blank inside the carets
    ''' is kept, so the translation must carry its own spacing. A blank right after a closing caret
    ''' is not copied; it only makes the entry continue on the next file line.
    ''' </summary>
    Public TMaw_5 As String = "       K E I N E   G Ü L T I G E N" & vbCrLf & "            D E M O D A T E N !"
    ''' <summary>
    ''' One line without breaks. A translation that adds a '#' after the closing caret gives this
    ''' field a trailing vbCrLf that the German default does not have.
    ''' </summary>
    Public T_5a As String = "Strategieentwicklung"
    ''' <summary>
    ''' Five lines, four breaks. The key is 'T_10'. A label line must equal '*_ T_10' in full, so a
    ''' '*_ T_100' line in the file never answers for this field, and the reverse holds as well.
    ''' </summary>
    Public T_10 As String = "Das letzte Strategiefile" & vbCrLf & "konnte nicht gefunden werden." & vbCrLf & "Vor dem Schließen der letzten" & vbCrLf & "Sitzung sind vermutlich gößere" & vbCrLf & "Probleme aufgetreten"
    ''' <summary>
    ''' Six lines. If any file line of a long entry lacks its closing caret, Ubsx drops everything
    ''' gathered so far and keeps this German default whole, not just the part before the faulty
    ''' line.
    ''' </summary>
    Public T_20 As String = "Keine gültigen Börsenordner" & vbCrLf & "vorhanden!" & vbCrLf & "Für den Start des Rallenex-" & vbCrLf & "Trackers fehlen entscheidende" & vbCrLf & "Komponenten. Der Start muß" & vbCrLf & "daher abgebrochen werden"
    ''' <summary>
    ''' Three lines. Konka joins the lines of an entry in the order they appear in the file. Ubsx
    ''' never reorders, trims or reflows them.
    ''' </summary>
    Public T_30 As String = "Für diese Börse existieren für" & vbCrLf & "den angegebenen Handelstag" & vbCrLf & "keine Kurse in der Datenbank"
    ''' <summary>
    ''' Six lines, five breaks. A translation written one text line per file line therefore uses
    ''' five continuation lines. Every line but the last ends with '#' after its closing caret, and
    ''' the last one ends with '**'.
    ''' </summary>
    Public T_40 As String = "Der von Ihnen ausgewählte" & vbCrLf & "Handelstag ist in der Agenda" & vbCrLf & "der eingestellten Börse nicht" & vbCrLf & "vorhanden. Es werden die" & vbCrLf & "ursprünglichen Werte nicht" & vbCrLf & "verändert."
    ''' <summary>
    ''' The first line starts and ends with two blanks and is followed by an empty line (vbCrLf
    ''' &amp; vbCrLf). Both pairs of blanks must sit inside the carets, and the empty line needs two
    ''' '#' after the first closing caret.
    ''' </summary>
    Public T_41 As String = "  FEHLERMELDUNG NR.:  100  " & vbCrLf & vbCrLf & "Die Daten dieses Titels weisen" & vbCrLf & "ungewöhnliche Anomalien auf." & vbCrLf & "Schlagen Sie bitte im Help nach!"
    Public T_50 As String = "Die Tagesstatistik hat" & vbCrLf & "keine gültigen Daten."
    ''' <summary>
    ''' Ends with a blank, which in the file must sit before the closing caret. '^Stepweite zu groß.
    ''' max. ^**' keeps it. '^Stepweite zu groß. max.^ **' does not end the entry at all: the blank
    ''' after the closing caret makes Ubsx go on with the next file line, and the '**' behind that
    ''' blank is ignored.
    ''' </summary>
    Public T_60 As String = "Stepweite zu groß. max. "
    Public T_70 As String = "Bitte die Stepweite angeben"
    ''' <summary>
    ''' T_70a to T_70e are looked up one by one. A dot or hyphen in them, as in 'O.-Prämie', has no
    ''' meaning to Ubsx and is copied like any other character.
    ''' </summary>
    Public T_70a As String = "O.-Prämie"
    Public T_70b As String = "In.-Wert"
    Public T_70c As String = "Zeitwert"
    Public T_70d As String = "Zins"
    Public T_70e As String = "Vola"
    ''' <summary>
    ''' The colon in '1:1' is plain text. Ubsx reads as markup only the carets, a '#' or "**"
    ''' outside them, and a blank right after the closing caret.
    ''' </summary>
    Public T_70f As String = "Werte pro einzelne Option 1:1"
    Public T_70g As String = "Werte  x  Bezugsverhältnis  x  Kontraktanzahl"
    Public T_80 As String = "Kein Strategiename definiert"
    Public T_90 As String = "Alle   Dokumentationsdateien" & vbCrLf & "wurden erfolgreich erstellt. Die" & vbCrLf & "Strategie-Textdatei wurde in die" & vbCrLf & "Zwischenablage kopiert und kann" & vbCrLf & "nun  durch ein Textprogramm  im-" & vbCrLf & "portiert werden."
    Public T_95a As String = "Basiswert"
    Public T_95b As String = "Future"
    Public T_95c As String = "Stepw."
    Public T_95d As String = "Keine Divid."
    ''' <summary>
    ''' One letter, entered as '*2  ^K^**'. Ubsx finds the opening caret at column 5 and copies the
    ''' 'K' at column 6. It meets the closing caret at column 7 and the end mark in columns 8 and 9,
    ''' so the field becomes exactly 'K'.
    ''' </summary>
    Public T_97b As String = "K"
    Public T_97s As String = "V"
    ''' <summary>
    ''' Same default as TOm_01, but each field has its own key. The file needs both a 'T_99' and a
    ''' 'TOm_01' block, because one entry never fills both.
    ''' </summary>
    Public T_98 As String = "Ad."
    Public T_99 As String = "Ord"
    Public T_100 As String = "Opt."
    Public T_105 As String = "Nsy"

    ''' <summary>
    ''' Three leading blanks, as in TF9_Akust and TF9_Dok. They are kept only when written right
    ''' after the opening caret.
    ''' </summary>
    Public TF9_hlp As String = "   Help bei hoover"
    Public TF9_Akust As String = "   Akust. Warnung"
    Public TF9_Dok As String = "   Dokumentationsmeldung"
    Public TF9_Trnze As String = "000,00 er Trennung"
    Public TF9_API As String = "Externe API"
    ''' <summary>
    ''' TF9_B1 to TF9_B4 each have their own block key. A file without these blocks leaves the
    ''' defaults unchanged and adds each label to the miss list.
    ''' </summary>
    Public TF9_B1 As String = "Interactive Brokers"
    Public TF9_B2 As String = "Cortal Consors"
    Public TF9_B3 As String = "Broker 3 (unused)"
    Public TF9_B4 As String = "Broker 4 (unused)"
    Public TF9_m As String = "market"
    Public TF9_ba As String = "Auslenkung highspeed"
    Public TF9_iol As String = "Daten in Optionszeile"
    ''' <summary>
    ''' The numbers in TF9_11a to TF9_11f are only part of the caption text, and nothing in this
    ''' module parses them. The language that MLPA loads comes solely from its Sprache argument.
    ''' </summary>
    Public TF9_11 As String = "Sprachauswahl:"
    Public TF9_11a As String = " 1 - deutsch"
    Public TF9_11b As String = " 2 - english"
    Public TF9_11c As String = " 3 - español"
    Public TF9_11d As String = " 4 - português"
    Public TF9_11e As String = " 5 - français"
    Public TF9_11f As String = " 6 - italiano"
    Public TF9_12 As String = "Pfad Datenbank:"
    ''' <summary>
    ''' TF9_20a to TF9_21b already hold English text, yet Ubsfix still looks each one up. A
    ''' translation block can replace them for any language; without one they stay as written here.
    ''' </summary>
    Public TF9_20a As String = "Username:"
    Public TF9_20b As String = "Password:"
    Public TF9_20c As String = "FTP Host Address:"
    Public TF9_20d As String = "Send to server"
    Public TF9_20e As String = "Filename:"
    Public TF9_20f As String = "Send strategy"
    Public TF9_20g As String = "Send image"
    Public TF9_20h As String = "Upload:     via HTTP"
    Public TF9_21a As String = "Download:    HTTP Address:"
    Public TF9_21b As String = "Filename:"
    ''' <summary>
    ''' Four lines, three breaks. When the entry spans four file lines, an error on the third or
    ''' fourth line still discards the first two lines already gathered. Konka is only assigned to
    ''' the result after the final '**'.
    ''' </summary>
    Public TF9_25 As String = "Berechnungsmethode amerik." & vbCrLf & "Put Optionen ohne Dividende" & vbCrLf & "A  alternatives aproximatives Modell" & vbCrLf & "B  Binomialmodell"

    ''' <summary>
    ''' One line split into columns by '|' and padded with blanks. '|' has no meaning to Ubsx. Even
    ''' '**' between the carets is copied literally, because the copying loop stops only at a caret
    ''' or at the end of the line.
    ''' </summary>
    Public TF8_10 As String = "| Erstellung Dat.:| Strategietyp:   | Kursrichtung:   | Systemlaufzeit: | IV-Sensitivität:| | "
    Public Tse_01i As String = "Si"
    Public Tse_01a As String = "S"
    ''' <summary>
    ''' Four lines. The date patterns in the text are wording only and are not used for any parsing
    ''' in this module.
    ''' </summary>
    Public TSe_10 As String = "Datumseingabe" & vbCrLf & "nicht korrekt:" & vbCrLf & "Formate: dd.mm.yy" & vbCrLf & "dd mm yy    ddmmyy"
    Public TSe_20 As String = "Eingabe ist nicht korrekt!"
    Public TSe_30 As String = "Verfall liegt vor dem" & vbCrLf & "Handelstag!"
    Public TSe_40 As String = "Verfall liegt über 10 Jahre" & vbCrLf & "in der Zukunft Handelstag!"
    ''' <summary>
    ''' TSe_50, TSe_50u and TSe_50o are separate keys, and the TSe_60 trio is too. A file that
    ''' translates only the short form leaves the other two in German.
    ''' </summary>
    Public TSe_50 As String = "Irreal hohe Optionsprämie!"
    Public TSe_50u As String = "Irreal hohe Optionsprämie der" & vbCrLf & "tieferliegenden Option"
    Public TSe_50o As String = "Irreal hohe Optionsprämie der" & vbCrLf & "höherliegenden Option"
    Public TSe_60 As String = "Irreal kleine Optionsprämie!"
    Public TSe_60u As String = "Irreal kleine Optionsprämie der" & vbCrLf & "tieferliegenden Option"
    Public TSe_60o As String = "Irreal kleine Optionsprämie der" & vbCrLf & "höherliegenden Option"
    ''' <summary>
    ''' Five lines followed by a trailing vbCrLf, with the letters after the colons aligned by runs
    ''' of blanks. A last file line ending in '^...^#**' reproduces the final break.
    ''' </summary>
    Public Tse_80 As String = "Ungültiger Underlying-Typ!" & vbCrLf & "Aktie:                      A" & vbCrLf & "Performanceindex:  E" & vbCrLf & " Preisindex:              C" & vbCrLf & "Future:                    F" & vbCrLf

    Public TVo_0 As String = "Volatilität und Auslenkung"
    Public TVo_1 As String = " Historische Vola"
    Public TVo_2 As String = " Vola nach Fend"
    Public TVo_3 As String = "Vola-Auswahl"
    Public TVo_4 As String = "Tage"
    Public TVo_5 As String = "Messzeitraum von bis:"
    Public TVo_6 As String = "Volatilität"
    Public TVo_7 As String = "Fair Value"
    Public TVo_8 As String = "Handelsdauer/" & vbCrLf & "Tag in Minuten"
    Public TVo_9 As String = "Auslenkung des" & vbCrLf & "Underl.in Tagen"
    Public TVo_10 As String = "Detailangaben" & vbCrLf & "d.Optionszeilen"
    Public TVo_11 As String = "Hs"
    ''' <summary>
    ''' TVoa_1 and TVoa_1a differ only by their suffix. Each label line is compared as a whole, so
    ''' '*_ TVoa_1' does not also answer for 'TVoa_1a'.
    ''' </summary>
    Public TVoa_1 As String = "Alle Ableitungen aus der hist. Volatilität n.Fend"
    Public TVoa_1a As String = "Alle Ableitungen aus der hist. Volatilität"
    Public TVoa_2 As String = "hist.Vola"
    Public TVoa_3 As String = "fair Value"
    Public TVoa_4 As String = "st.dev.up"
    Public TVoa_5 As String = "st.dev.down"
    Public TVoa_50 As String = "Historische Auswertung der" & vbCrLf & "Auslenkungsprognose"
    Public TVoa_51 As String = "Prognosezeitraum:"
    Public TVoa_52 As String = "Anzahl Samples:"
    Public TVoa_53 As String = "Auslenkung:"
    Public TVoa_54 As String = "Auslenkung x 2"
    Public TVoa_55 As String = "Auslenkung x 3"
    ''' <summary>
    ''' Two short lines, as in TVoa_59. A blank written after 'or' inside the carets would become
    ''' part of the first line. The break itself must come from a '#'.
    ''' </summary>
    Public TVoa_56 As String = "up or" & vbCrLf & "down"
    Public TVoa_57 As String = "up"
    Public TVoa_58 As String = "down"
    Public TVoa_59 As String = "up and" & vbCrLf & "down"
    Public TVoa_60 As String = "Im Modus => Sondereingabe <=" & vbCrLf & "kann auf Grund der fehlenden" & vbCrLf & "Datenbank keine Auslenkung" & vbCrLf & "und keine Volatilität berechnet" & vbCrLf & "werden."

    Public TCo_1 As String = "ORDER - SUPPORT"
    ''' <summary>
    ''' Same default as TGS_70b, Treg_103, TSm_19 and TSm_28. Each is a separate key and has to be
    ''' translated separately.
    ''' </summary>
    Public TCo_1a As String = "reset"
    Public TCo_2 As String = "Preise - Spesen"
    Public TCo_3 As String = "Spesen/Kontrakt"
    ''' <summary>
    ''' TCo_4 has the same German text as FrmCMBO_CMBop, while TCo_5 and FrmCMBO_CMBcl differ in
    ''' spelling. All four are separate keys.
    ''' </summary>
    Public TCo_4 As String = "Position eröffnen"
    Public TCo_5 As String = "Position schliessen"
    Public TCo_6 As String = "Spes"
    Public TCo_7 As String = "open"
    Public TCo_8 As String = "close"
    Public TCo_9 As String = "EP/C"
    Public TCo_10 As String = "Gp/C"
    Public TCo_11 As String = "Gsp/C"
    Public TCo_12 As String = "Gsp.aP"
    Public TCo_13 As String = "Gp.aP"
    Public TCo_14a As String = "BUY"
    Public TCo_14b As String = "SELL"
    Public TCo_14 As String = "Bitte Position" & vbCrLf & "eröffnen oder" & vbCrLf & "schliessen."
    ''' <summary>
    ''' Four lines with a two-blank indent, then a fifth line holding a single blank. The entry can
    ''' end with '^  zulässig!^#' on one file line and '    ^ ^**' on the next. That appends a
    ''' vbCrLf and then the single blank.
    ''' </summary>
    Public TCo_15 As String = "  Mehr als" & vbCrLf & "  vier legs" & vbCrLf & "  sind nicht" & vbCrLf & "  zulässig!" & vbCrLf & " "
    Public TCo_16 As String = " Mehr als" & vbCrLf & " zwei ver-" & vbCrLf & " schiedene" & vbCrLf & " Laufzeiten" & vbCrLf & " sind nicht" & vbCrLf & " zulässig!"
    ''' <summary>
    ''' Two lines, each ending in vbCrLf. Written as '^KAUF^#' on one file line and '^BUY^#**' on
    ''' the next, Ubsx returns 'KAUF', a break, 'BUY' and a break, matching this default.
    ''' </summary>
    Public TCo_17a As String = "KAUF" & vbCrLf & "BUY" & vbCrLf
    Public TCo_17b As String = "VERKAUF" & vbCrLf & "SELL" & vbCrLf
    Public TCo_17c As String = "COMBO" & vbCrLf
    ''' <summary>
    ''' Five lines, each starting with one blank, and the word split across two lines is part of the
    ''' text. Each line's leading blank belongs right after its own opening caret.
    ''' </summary>
    Public TCo_18 As String = " Es ist" & vbCrLf & " keine" & vbCrLf & " Kombina-" & vbCrLf & " tion mög-" & vbCrLf & " lich!"
    Public TCo_19 As String = "VORSICHT!" & vbCrLf & "Fehlende Daten in der Datenbank. Die Order kann nicht gesendet werden!"
    Public TCo_19a As String = "VORSICHT!: Eine oder auch" & vbCrLf & "mehrere Optionen wurden" & vbCrLf & "bereits vollständig geordert!"
    Public TCo_19b As String = "VORSICHT!: Eine oder auch" & vbCrLf & "mehrere Optionen wurden" & vbCrLf & "bereits glattgestellt!"
    ''' <summary>
    ''' Ends with a blank after 'Nr.'. TCo_19d has the same German default, but the two are separate
    ''' keys.
    ''' </summary>
    Public TCo_19c As String = "VORSICHT!:" & vbCrLf & "Basiswert Nr. "
    Public TCo_19c1 As String = "wurde bereits" & vbCrLf & "vollständig geordert!"
    Public TCo_19d As String = "VORSICHT!:" & vbCrLf & "Basiswert Nr. "
    Public TCo_19d1 As String = "wurde bereits" & vbCrLf & "vollständig glattgestellt!"
    ''' <summary>
    ''' The number in this text is wording only. No limit in this module is read from it.
    ''' </summary>
    Public TCo_19e As String = "Die maximale Anzahl" & vbCrLf & "von 6 legs wurde" & vbCrLf & "überschritten!"
    ''' <summary>
    ''' TCo_19f to TCo_19h share their last two lines. A block copied from one to another must get
    ''' its label line changed. Otherwise the earlier block answers for both keys, and the copy is
    ''' never read.
    ''' </summary>
    Public TCo_19f As String = "Zwei identische Basis-" & vbCrLf & "werte sind nicht zulässig!" & vbCrLf & "Vorschlag:" & vbCrLf & "Neusynchronisation"
    Public TCo_19g As String = "Zwei identische Futures" & vbCrLf & "sind nicht zulässig!" & vbCrLf & "Vorschlag:" & vbCrLf & "Neusynchronisation"
    Public TCo_19h As String = "Zwei identische Optionen" & vbCrLf & "sind nicht zulässig!" & vbCrLf & "Vorschlag:" & vbCrLf & "Neusynchronisation"
    Public TCo_19i As String = "EINZELORDER"
    Public TCo_19j As String = "COMBO-ORDER"
    Public TCo_19k As String = "Systemfehler"
    Public TCo_19l As String = "Order wurde abgesendet!"
    Public TCo_19m As String = "Startposition"
    Public TCo_19n As String = "Kontobewegung bei Orderausführung mit Limit: "
    ''' <summary>
    ''' TCo_19o and TCo_19q hold the same German text, as do TCo_19p and TCo_19r. Each is looked up
    ''' under its own key, so identical defaults can diverge after translation.
    ''' </summary>
    Public TCo_19o As String = "Ihr Konto wird mit nachfolgendem Betrag belastet:"
    Public TCo_19p As String = "Es wird nachfolgender Betrag auf ihr Konto gebucht:"
    Public TCo_19q As String = "Ihr Konto wird mit nachfolgendem Betrag belastet:"
    Public TCo_19r As String = "Es wird nachfolgender Betrag auf ihr Konto gebucht:"
    Public TCo_19s As String = "Zusätzlich wird ihr Konto durch die Orderspesen belastet:"

    Public TCo_20a As String = "K/V"
    Public TCo_20b As String = "Anz.K"
    Public TCo_20c As String = "Prämie"
    Public TCo_20d As String = "Investition"
    Public TCo_20e As String = "Spesen"
    Public TCo_20f As String = "Feinjustierung"
    Public TCo_20g As String = "Menge"

    Public TCo_50a As String = "Ironcondor"
    Public TCo_50b As String = "Box"
    Public TCo_50c As String = "Butterfly"
    Public TCo_50da As String = "Bull-Spd."
    Public TCo_50db As String = "Bear-Spd."
    Public TCo_50e As String = "Ratio 1:2"
    Public TCo_50f As String = "Ratio 2:1"
    Public TCo_50g As String = "Cl.Spread"
    Public TCo_50h As String = "Diagnl.1:1"
    Public TCo_50ha As String = "Diagnl.1:2"
    Public TCo_50hb As String = "Diagnl.2:1"
    Public TCo_50i As String = "Straddle"
    Public TCo_50j As String = "Strangle"
    Public TCo_50k As String = "Risk Rev."
    Public TCo_50l As String = "Synthetik"

    Public TCo_60a As String = "Die maximale Anzahl" & vbCrLf & "von 6 Optionslegs wurde" & vbCrLf & "überschritten!"
    Public TCo_60b As String = "Es darf nur ein Basiswert" & vbCrLf & "geordert werden!"
    Public TCo_60c As String = "Basiswert und Optionen" & vbCrLf & "dürfen nicht gemischt werden!"

    ''' <summary>
    ''' Multi-line messages such as TAw_10a can be spread over several file lines. On every line
    ''' columns 1 to 3 are never read, and column 4 takes part only in the '**' test with column 5.
    ''' </summary>
    Public TAw_10a As String = "Die Eingabemaske beinhaltet keine" & vbCrLf & "aktiven Positionen. Die Auswertug" & vbCrLf & "wird nur geöffnet wenn mindestens" & vbCrLf & "eine Position (Option od. Basiswert)" & vbCrLf & "aktiviert wurde"
    Public TAw_10b As String = "Die Eingabemaske beinhaltet keine" & vbCrLf & "aktiven Positionen. Die Grafik für" & vbCrLf & "die Strategieentwicklung wird nur" & vbCrLf & "geöffnet wenn mindestens eine Po-" & vbCrLf & "sition (Option od. Basiswert akti-" & vbCrLf & "viert wurde"
    Public TAw_10c As String = "Die Eingabemaske beinhaltet keine" & vbCrLf & "aktive Optionspositionen. Die " & vbCrLf & "Marktauswahl kann nurgeöffnet" & vbCrLf & "werden wenn mindestens eine Op-" & vbCrLf & "tionsposition aktiviert wurde."
    Public TAw_10d As String = "Im Modus Sondereingabe ist das" & vbCrLf & "Steppen nicht möglich da keine" & vbCrLf & "Datenbankeinträge zur Verfügung" & vbCrLf & "stehen."
    Public TAw_10e As String = "Im Modus Sondereingabe ist das" & vbCrLf & "Einbeziehen historischer Daten" & vbCrLf & "nicht möglich da keine Datenbank-" & vbCrLf & "einträge zur Verfügung stehen."
    Public TAw_10f As String = "Im Modus Sondereingabe steht die" & vbCrLf & "historische Auswertung nicht zur" & vbCrLf & "Verfügung. Es sind keine hist." & vbCrLf & "Daten vorhanden."
    Public TAw_10g As String = "Im Modus Sondereingabe steht die" & vbCrLf & "Marktauswahl nicht zur Verfügung" & vbCrLf & "da keine historischen Daten vor-" & vbCrLf & "handen sind."
    Public TAw_10h As String = "Im Modus Sondereingabe steht die" & vbCrLf & "Smilemodellierung nicht zur Ver-" & vbCrLf & "fügung da keine historischen" & vbCrLf & "Daten vorhanden sind."
    Public TAw_10i As String = "Der ausgewählte Handelstag liegt" & vbCrLf & "im Datum hinter einem Verfallstag" & vbCrLf & "einer zuvor eingegebenen Position" & vbCrLf & "und ist nicht zulässig. Überprüfen" & vbCrLf & "Sie bitte die Eingabe"
    Public TAw_10j As String = "Der ausgewählte Verfall liegt" & vbCrLf & "im Datum vor einem Handelstag" & vbCrLf & "einer zuvor eingegebenen Position" & vbCrLf & "und ist nicht zulässig. Überprüfen" & vbCrLf & "Sie bitte die Eingabe"
    Public TAw_10k As String = "Alle ausgwählten Handelstage wei-" & vbCrLf & "chen vom eingestellten Datum in" & vbCrLf & "der Marktauswahl ab. Mindestens" & vbCrLf & "EIN Handelstag muss mit der" & vbCrLf & "Marktauswahl übereinstimmen!"
    Public TAw_10l As String = "Das letzte Update konnte nicht er-" & vbCrLf & "folgreich abgeschlossen werden!" & vbCrLf & "Bitte lesen  Sie die  Anweisungen" & vbCrLf & "im sich folgenden öffnenden Fen-" & vbCrLf & "ster genau durch."
    Public TAw_10m As String = "Das Einstiegsdatum liegt ausser-" & vbCrLf & "halb der historischen Datenbasis." & vbCrLf & vbCrLf & "Überprüfen Sie bitte die" & vbCrLf & "Eingabe."
    Public TGS_1 As String = " Strategiesimulation: "
    Public TGS_2 As String = " G-Strategie"
    Public TGS_10 As String = "Trade   Diff.i.%"
    Public TGS_10a As String = "Prd."
    Public TGS_10b As String = "IVd."
    Public TGS_20 As String = "Gruppierung"
    Public TGS_21 As String = "G.tg"
    Public TGS_22 As String = "Ges"
    Public TGS_30a As String = "X-lg."
    Public TGS_30b As String = "Fk."
    Public TGS_30c As String = "res."
    Public TGS_30d As String = "Ske"
    Public TGS_30e As String = "Det."
    Public TGS_30f As String = "Lin."
    Public TGS_40a As String = "Volatilität u. Auslenkung:" & vbCrLf & "Tage   hist.Vola    show"
    Public TGS_40b As String = "Tage Auslenkung show"
    Public TGS_40c As String = "Dev"
    Public TGS_40d As String = "Ausl"
    Public TGS_40e As String = "Volatilität u. Aus-" & vbCrLf & "lenkung. Details:"
    Public TGS_40f As String = "Det."
    Public TGS_40g As String = "Orj.Marke 1  Orj.Marke 2"
    Public TGS_50a As String = "Sml."
    Public TGS_50b As String = "Leg."
    Public TGS_50c As String = "a.dft"
    Public TGS_50d As String = "H.e."
    Public TGS_60a As String = "krzst.ld.Opt. lngst.ld.Opt."
    Public TGS_60b As String = "Tage"
    Public TGS_60c As String = "IVÄ"
    Public TGS_60d As String = "res"
    Public TGS_60e As String = "aeq"
    Public TGS_60f As String = "% E"
    Public TGS_60fa As String = "% a"
    Public TGS_60g As String = "Sondereingabefunktion!" & vbCrLf & "Bitte geben Sie die IV ATM der" & vbCrLf & "kürzestlaufenden PUT-Option ein."
    Public TGS_60h As String = "Sondereingabefunktion!" & vbCrLf & "Bitte geben Sie die IV ATM der" & vbCrLf & "längstlaufenden PUT-Option ein."
    Public TGS_70a As String = "Wings:"
    Public TGS_70b As String = "reset"
    Public TGS_80a As String = "L.E."
    Public TGS_80b As String = "E.E."
    Public TGS_80c As String = "E.Vf"
    Public TGS_80d As String = "L.Vf"
    ''' <summary>
    ''' TGS_90a to TGS_90i align their values with runs of blanks after the colon, and TGS_90a and
    ''' TGS_90b also end with blanks. All of these survive only inside the carets.
    ''' </summary>
    Public TGS_90a As String = " Systemlaufzeit:   "
    Public TGS_90b As String = " Gesamtlaufzeit:  "
    Public TGS_90c As String = " Systemstatus:     Fehler! Überprüfen Sie die Eingabe."
    Public TGS_90d As String = " Systemstatus:     Modus 1  Defaultmodus"
    Public TGS_90e As String = " Systemstatus:     Modus 2  Erweiterter Einstiegsmodus."
    Public TGS_90f As String = " Systemstatus:     Modus 3  Erweiterter Verfallsmodus."
    Public TGS_90g As String = " Systemstatus:     Modus 4  Erwtrt.Einstgs.u.Verflsmds."
    Public TGS_90h As String = " 3D-Smile:            Einbeziehung möglich."
    Public TGS_90i As String = " 3D-Smile:            Einbeziehung nicht möglich."
    Public TGS_90j As String = " Kursannahme nach dem ersten Verfall:"
    Public TGS_90k As String = " Tage"
    Public TGS_90l As String = "Md."
    Public TGS_90m As String = "G.d."
    Public TGS_90n As String = "Z >"
    Public TGS_90o As String = "Z <"
    Public TGS_100a As String = "S.M."
    Public TGS_100b As String = "API"
    Public TGS_100c As String = "Mov"
    Public TGS_100d As String = "Sml"
    Public TGS_100e As String = "Arb."
    Public TGS_100f As String = "A.S."
    Public TGS_100g As String = "Vtf."
    Public TGS_100g1 As String = "Tta"
    Public TGS_100h As String = "Smo"
    Public TGS_100i As String = "Opt."
    Public TGS_110a As String = "Sn.l"
    Public TGS_110b As String = "Sn.s"
    Public TGS_110c As String = "Aw."
    Public TGS_110d As String = "C"
    Public TGS_110e As String = "SI"
    Public TGS_110f As String = "Dld."
    Public TGS_110g As String = "DAe"
    Public TGS_110h As String = "Vtg."
    Public TGS_110i As String = "Dhg."
    Public TGS_110j As String = "Div"
    Public TGS_110k As String = "Gr.p"
    Public TGS_110l As String = "Wb."
    Public TGS_110m As String = "VAR"
    Public TGS_115a As String = "Simpel:"
    Public TGS_115b As String = "Komplex:"
    Public TGS_115c As String = "Hist.Daten:"
    Public TGS_115d As String = "API:"
    Public TGS_115e As String = "V-Funktion:"
    Public TGS_115f As String = "T-Funktion:"
    Public TGS_117a As String = "Dta:"
    Public TGS_117b As String = "Est:"
    Public TGS_117c As String = "Prj:"
    Public TGS_117d As String = "Vrf:"
    Public TGS_120a As String = "Einstieg"
    Public TGS_120b As String = "Projektion"
    Public TGS_120c As String = "Verfall"
    Public TGS_120d As String = "Optionen"
    Public TGS_120e As String = "Basiswert"
    Public TGS_125 As String = "Es konnte keine Verbindung" & vbCrLf & "zum Server hergestellt werden." & vbCrLf & "Überprüfen Sie bitte die FTP-" & vbCrLf & "Einstellungen und die Inter-" & vbCrLf & "netverbindung"
    Public TGS_126 As String = "Der Download konnte nicht" & vbCrLf & "durchgeführt werden." & vbCrLf & "Mögliche Fehler:" & vbCrLf & "1. Internetproblem" & vbCrLf & "2. Datei nicht vorhanden"
    Public TGS_127 As String = "Strategiefile ist" & vbCrLf & "beschädigt!"
    ''' <summary>
    ''' Ubsfix has no call for TGS_130a to TGS_130d. MLPA never changes these four, and they keep
    ''' their German text whatever language is loaded.
    ''' </summary>
    Public TGS_130a As String = "Datum:"
    Public TGS_130b As String = "Underl.:"
    Public TGS_130c As String = "Deltaf.:"
    Public TGS_130d As String = "Delta-" & vbCrLf & "hedge"
    ''' <summary>
    ''' TGS_140 and TGS_141 are absent from Ubsfix too, so MLPA leaves both as written here.
    ''' </summary>
    Public TGS_140 As String = "Die Einbeziehung eines weiteren" & vbCrLf & "Basiswerte konnte nicht durch-" & vbCrLf & "geführt werden da bereits beide" & vbCrLf & "Basiswertpositionen besetzt sind."
    Public TGS_141 As String = "Die Einbeziehung eines weiteren" & vbCrLf & "Basiswerte konnte nicht durch-" & vbCrLf & "geführt werden da das Projekt-" & vbCrLf & "ionsdatum in der Zukunft liegt!"
    Public TAPI_10 As String = "Es besteht keine Verbindung" & vbCrLf & "zur TWS"
    Public TAPI_20 As String = "Keine Abfrage"
    Public TAPI_30 As String = "Auf Ihrem System ist entweder" & vbCrLf & "die TWS von IB nicht installiert" & vbCrLf & "oder die API nicht entsprechend" & vbCrLf & "konfiguriert."
    Public TAPI_35 As String = "Keine Antwort von der API"
    Public TAPI_40 As String = "Die API ist nicht aktiviert!"
    Public TAPI_45 As String = "In der Strategie befinden sich" & vbCrLf & "abgelaufene Instrumente!" & vbCrLf & "Dadurch können KEINE realtime-" & vbCrLf & "Kurse abgerufen werden!"
    Public TAPI_50 As String = "warten auf API-Antwort"
    Public TAPI_55 As String = "keine gültigen Daten!"
    Public TAPI_60 As String = "realtime-Daten sind bereit"
    Public TAPI_65 As String = "verzögerte Daten sind bereit"
    Public TAPI_70 As String = "Es sind Fehler in der API aufgetreten!"
    Public TAPI_75 As String = "Abbruch - timeout der API erreicht!"
    Public TAPI_80 As String = "Abbruch - Skriptfehler Optionen"
    Public TAPI_85 As String = "Abbruch - Skriptfehler Underlying"
    Public TAPI_90 As String = "Diese Funktion wid in" & vbCrLf & "der Demoversion nicht" & vbCrLf & "unterstützt."
    Public TReg_1 As String = "RV.: "
    ''' <summary>
    ''' Starts with two breaks, then a long run of blanks. In the file the breaks are '##' written
    ''' from column 5 on before the opening caret, and the blanks follow that caret. Blanks placed
    ''' before the caret would be dropped.
    ''' </summary>
    Public TReg_2 As String = vbCrLf & vbCrLf & "                    Geben sie bitte Ihre Kundennummer ein."
    Public TReg_10a As String = "Registrierung: nicht freigeschaltet"
    Public TReg_10b As String = "Registrierung: freigeschaltet"
    Public TReg_10c As String = "Registrierung: freigeschaltet bis:"
    Public TReg_11 As String = "Kunden-Nr.:"
    Public TReg_12 As String = "Frsch.-Code:"
    Public TReg_13 As String = "senden"
    ''' <summary>
    ''' Eleven lines built with line continuation and joined by ten vbCrLf. The counts and numbers
    ''' in the text are wording only; nothing in this module enforces them.
    ''' </summary>
    Public TReg_14 As String = " 1. VORSICHT! Sie haben nur 5 Registrierungsversuche.  " & vbCrLf & _
                                " 2. Für die Registrierung müssen Sie mit dem Internet verbunden sein" & vbCrLf & _
                                " 3. Geben Sie in das weisse Feld Ihre Kundennummer ein" & vbCrLf & _
                                " 4. Drücken Sie auf den Button senden" & vbCrLf & _
                                " 5. Sie bekommen in den nächsten Minuten eine mail von uns" & vbCrLf & _
                                " 6. Schliessen Sie keinesfalls den Rallenex-Tracker!" & vbCrLf & _
                                " 7. Diese mail beinhaltet einen 25-stelligen Freischaltungscode" & vbCrLf & _
                                " 8. Setzen Sie die 25 stellige Zahl die Sie per mail erhalten haben" & vbCrLf & _
                                "     in die weisse lange Eingabezeile ein und quittieren mit der" & vbCrLf & _
                                "     RETURN-Taste oder drücken auf senden." & vbCrLf & _
                                " 9. Die Registrierung ist abgeschlossen"
    ''' <summary>
    ''' Begins with a break and then repeats the last four lines of TReg_14. The two are separate
    ''' keys, so a translation has to supply those lines twice to keep them alike.
    ''' </summary>
    Public TReg_15 As String = vbCrLf & _
                                " 8. Setzen Sie die 25 stellige Zahl die Sie per mail erhalten haben" & vbCrLf & _
                                "     in die weisse lange Eingabezeile ein und quittieren mit der" & vbCrLf & _
                                "     RETURN-Taste oder drücken auf senden." & vbCrLf & _
                                " 9. Die Registrierung ist abgeschlossen"
    Public TReg_100 As String = vbCrLf & _
                                "   Sie haben zum fünften male versucht sich zu registrieren." & vbCrLf & _
                                "   Setzen Sie sich bitte mit uns in Verbindung. "
    ''' <summary>
    ''' Treg_101 to Treg_106 use the key prefix 'Treg_' exactly as the fields are spelled, unlike
    ''' the 'TReg_' keys around them.
    ''' </summary>
    Public Treg_101 As String = "Resetline:"
    Public Treg_102 As String = "Resetcode:"
    Public Treg_103 As String = "reset"
    ''' <summary>
    ''' Begins with a break, and its four text lines carry a three-blank indent. In a translation
    ''' that indent must sit inside the carets of each continuation line.
    ''' </summary>
    Public Treg_104 As String = vbCrLf & _
                                "   Der Zähler für die Registrierungsberechtigung konnte erfolgreich" & vbCrLf & _
                                "   zurückgesetzt werden. Schließen Sie nun das Programm und" & vbCrLf & _
                                "   starten das Programm wieder. Versuchen Sie sich dann erneut" & vbCrLf & _
                                "   zu registrieren."
    Public Treg_105 As String = vbCrLf & _
                                "   Der Zähler für die Registrierungsberechtigung konnte nicht" & vbCrLf & _
                                "   erfolgreich zurückgesetzt werden. Schliessen sie das" & vbCrLf & _
                                "   Registrierungsmodul und versuchen Sie es erneut."
    Public Treg_106 As String = vbCrLf & _
                                "   Der Rückstellungscode ist außerhalb des Wertebereiches!"
    ''' <summary>
    ''' The later source lines are indented further, but that indent lies outside the string
    ''' literals and is not part of the value. Only blanks inside the quotes count.
    ''' </summary>
    Public TReg_107 As String = vbCrLf & vbCrLf & "                    Der Freischaltungscode ist ungültig." & vbCrLf & _
                                              "                    Schliessen Sie das Programm und ver-" & vbCrLf & _
                                              "                    versuchen Sie es erneut."
    Public TReg_108a As String = vbCrLf & vbCrLf & "                    Ungültige Kundennummer." & vbCrLf & _
                                               "                    Schliessen Sie das Programm und ver-" & vbCrLf & _
                                               "                    versuchen Sie es erneut."
    ''' <summary>
    ''' Begins and ends with a break and has an empty line after its second text line. Its entry
    ''' therefore needs a '#' before the first opening caret and '##' after the second line's
    ''' closing caret.
    ''' </summary>
    Public TReg_108b As String = vbCrLf & _
                                 "     Die Registrierung wurde erfolgreich abgeschlossen." & vbCrLf & _
                                 "     Sie können nun die Registrierung schliessen!" & vbCrLf & vbCrLf & _
                                 "                    Kundennummer Überprüfung ist o.k." & vbCrLf
    ''' <summary>
    ''' Starts with three breaks, which '###' produces when written from column 5 on before the
    ''' opening caret.
    ''' </summary>
    Public TReg_108c As String = vbCrLf & vbCrLf & vbCrLf & _
                                 "        Die Aktivierung der Demoversion wurde erfolgreich" & vbCrLf & _
                                 "        abgeschlossen. Sie können nun das Registrierungsfenster" & vbCrLf & _
                                 "        schließen." & vbCrLf
    Public TReg_109a As String = vbCrLf & vbCrLf & _
                                 "                    Systemparameter nicht o.k." & vbCrLf & _
                                 "                    Schliessen Sie das Programm und ver-" & vbCrLf & _
                                 "                    versuchen Sie es erneut."
    Public TReg_109b As String = "                    Systemparameter sind o.k." & vbCrLf
    ''' <summary>
    ''' TReg_110a to TReg_110c share the indent and the trailing break. A translation that leaves
    ''' out the '#' after the closing caret returns the text without the final vbCrLf.
    ''' </summary>
    Public TReg_110a As String = "                    Kaufversion" & vbCrLf
    Public TReg_110b As String = "                    Pachtversion" & vbCrLf
    Public TReg_110c As String = "                    Testversion" & vbCrLf
    Public TReg_111 As String = "                    Laufzeit bis: "
    Public TReg_112 As String = "Sie Sind noch nicht registriert"
    Public TReg_113 As String = "Lizenz abgelaufen"
    Public TReg_114 As String = "Smilemodellierung ist nur mit der Vollversion verfügbar"
    Public TReg_114a As String = "Dieses Feature ist nur in der" & vbCrLf & "Vollversion verfügbar"
    ''' <summary>
    ''' A single blank. Its entry is '^ ^**' after the language prefix. The blank right after the
    ''' opening caret is copied unconditionally, and the next caret closes the text, giving exactly
    ''' one blank.
    ''' </summary>
    Public TReg_115 As String = " "
    Public TReg_116 As String = vbCrLf & vbCrLf & "                    VOLLVERSION FÜR EINEN MONAT" & vbCrLf & _
                                              "                    Externe Freigabe durch Rallenex"
    Public TReg_117 As String = "Es konnte keine Verbindung" & vbCrLf & _
                                "zum Rallenex - Server" & vbCrLf & _
                                "hergestellt werden."
    Public TReg_118 As String = "Fehler 1"
    Public TReg_119 As String = "Fehler 2"
    Public TReg_120 As String = "Fehler 3"
    Public TReg_121 As String = "Fehler 4"
    Public TReg_125 As String = "Der Freischaltungscode wurde" & vbCrLf & _
                                "Ihnen bereits via mail zu-" & vbCrLf & _
                                "gesendet. Bei Unklarheiten" & vbCrLf & _
                                "kontaktieren Sie bitte" & vbCrLf & _
                                "Rallenex."
    Public TReg_126 As String = "Es werden die Börsendaten" & vbCrLf & _
                                "von der CD auf den Rechner" & vbCrLf & _
                                "kopiert. Das kann bis zu zwei" & vbCrLf & _
                                "Minuten dauern. Bitte haben" & vbCrLf & _
                                "Sie etwas Geduld."
    ''' <summary>
    ''' Begins with a break, written as '#' before the opening caret.
    ''' </summary>
    Public TReg_127 As String = vbCrLf & _
                                "Der Kopiervorgang ist abge-" & vbCrLf & _
                                "schlossen."
    Public TReg_128 As String = "Kopiervorgang aktiv"

    Public TDl_10 As String = "Downloadcenter"
    Public TDl_10a As String = "Datenbankübersicht"
    ''' <summary>
    ''' TDl_11 to TDl_20 are ten separate keys. A file that leaves some out keeps their defaults,
    ''' and Ngfc lists each missing one.
    ''' </summary>
    Public TDl_11 As String = "EUREX 1"
    Public TDl_12 As String = "Börse 2"
    Public TDl_13 As String = "Börse 3"
    Public TDl_14 As String = "Börse 4"
    Public TDl_15 As String = "Börse 5"
    Public TDl_16 As String = "Börse 6"
    Public TDl_17 As String = "Börse 7"
    Public TDl_18 As String = "Börse 8"
    Public TDl_19 As String = "Börse 9"
    Public TDl_20 As String = "Börse 10"
    Public TDl_21 As String = "Börse"
    Public TDl_22 As String = "Erster Etr."
    Public TDl_23 As String = "Letzter Etr."
    Public TDl_24 As String = "Abo-Ablauf"
    Public TDl_30 As String = "Die Software ist noch nicht registriert." & vbCrLf & _
                              "Der Datenabruf ist erst nach der" & vbCrLf & _
                              "Registrierung möglich."
    Public TDl_31 As String = "Die Software-Lizenz ist abgelaufen." & vbCrLf & _
                              "Die Software war eine zeitlich" & vbCrLf & _
                              "limitierte Pacht oder Testversion."
    Public TDl_31a As String = "Der Testzeitraum für die" & vbCrLf & _
                              "Demo-Version ist abgelaufen."
    ''' <summary>
    ''' TDl_32 to TDl_34 share the first line and differ only in the code on the second, so each
    ''' needs its own block.
    ''' </summary>
    Public TDl_32 As String = "Serverantwort:" & vbCrLf & _
                              "Fehler 01"
    Public TDl_33 As String = "Serverantwort:" & vbCrLf & _
                              "Fehler 02"
    Public TDl_34 As String = "Serverantwort:" & vbCrLf & _
                              "Fehler 03"
    Public TDl_35 As String = "STÖRUNG beim Datenserver!" & vbCrLf & _
                              "Server kann zur Zeit die" & vbCrLf & _
                              "Abo-Ablauffristen nicht" & vbCrLf & _
                              "aktualisieren. Versuchen" & vbCrLf & _
                              "Sie es bitte später nochmals."

    Public TUpd_10a As String = "Ihre Version ist aktuell! Kein Update nötig."
    Public TUpd_10b As String = "Neue Version! Bitte Update durchführen."
    ''' <summary>
    ''' Mixes '&amp;' and '+'. With String operands both concatenate, so the value is two lines, an
    ''' empty line and a third line.
    ''' </summary>
    Public TUpd_10c As String = "Neue Programmversion auf" & vbCrLf & "dem Server." & vbCrLf + vbCrLf + "Bitte Update durchführen."
    Public TUpd_11 As String = "Es wird ein Versionsvergleich durchgeführt."
    Public TUpd_12 As String = "Keine Verbindung zum Server! Internetproblem?"
    Public TUpd_14 As String = "Programmupdate wurde durchgeführt."
    Public TUpd_15 As String = "==>> Download ist aktiv <<=="
    Public TUpd_16 As String = "Vorletzte Softwareversion wird aktiviert"
    Public TUhp_1 As String = "Help download ist aktiv."
    Public TUhp_5 As String = "Das Help-Update wurde erfolgreich durchgeführt."
    ''' <summary>
    ''' Ubsx gives the backslash no special meaning, so a path written between the carets is copied
    ''' as written.
    ''' </summary>
    Public TUpd_1 As String = "Das Programmupdate kann wegen" & vbCrLf & _
                              "fehlender Administratorrechte nicht" & vbCrLf & _
                              "abgeschlossen werden. Lesen Sie" & vbCrLf & _
                              "bitte die Textdatei UPDATE.txt" & vbCrLf & _
                              "im Ordner  ..\VDM\VDSYST\ "
    ''' <summary>
    ''' Contains an empty line after its third line and ends with two breaks. In a translation both
    ''' come from '##' after a closing caret.
    ''' </summary>
    Public TUpdf_1 As String = "Das Programmupdate konnte wegen fehlender Administratorrechte nicht abgeschlossen werden." & vbCrLf & _
                         "Um das Update erfolgreich abschliessen zu können müssen Sie diesen Kopiervorgang selbst" & vbCrLf & _
                         "durchführen. Gehen sie wie folgt vor:" & vbCrLf + vbCrLf + _
                         "1. Schliessen Sie den Rallenex-Tracker" & vbCrLf & _
                         "2. Führen Sie nachfolgenden Kopieraktion durch:" & vbCrLf & vbCrLf
    Public TUpdf_2 As String = "3. Das Update ist nun abgeschlossen und der Rallenex-Tracker wieder betriebsbereit."
    Public TUpde_1a As String = " Aktion wurde durchgeführt. Sie können nun das Udatefenster schliessen."
    Public TUpd_3a As String = "Software-Update via Installer"
    Public TUpd_4a As String = "Strategieupdate wurde erfolgreich durchgeführt!"
    Public Tupd_4b As String = "Im Strategieupdate ist ein Fehler aufgetreten"
    Public Tupd_20 As String = "Username"
    Public Tupd_21 As String = "Password"
    Public Tupd_22 As String = "Ablaufdat."
    Public TUpd_30 As String = "Fehler beim Login: EUREX - Username oder Password falsch"
    Public TUpd_31 As String = "Verbindungsproblem zum Server von BSB"
    Public TUpd_35a As String = "Das Datenupdate für das Börsensgmnt. Nr. "
    Public TUpd_35b As String = "  ist abgeschlossen"
    Public TUpd_35c As String = " (Demo-Daten) "
    Public TUpd_50 As String = "Demo - Daten"
    Public TUpd_51 As String = "Demo - Strategien"

    Public TUpd_60 As String = "Alle Börsensegmente"

    ''' <summary>
    ''' TUpd_60a to TUpd_60j are looked up one by one. TUpd_50 and TUpd_60b share the same German
    ''' default under different keys.
    ''' </summary>
    Public TUpd_60a As String = "EUREX - Settlements"
    Public TUpd_60b As String = "Demo - Daten"
    Public TUpd_60c As String = "B3 (leer)"
    Public TUpd_60d As String = "B4 (leer)"
    Public TUpd_60e As String = "B5 (leer)"
    Public TUpd_60f As String = "B6 (leer)"
    Public TUpd_60g As String = "CBOE middle bid/ask"
    Public TUpd_60h As String = "CME - Settlements"
    Public TUpd_60i As String = "CBOE - Settlements"
    Public TUpd_60j As String = "B3-BOVESPA (Stlmnts)"

    Public TUpd_70 As String = "Schließen Sie erst alle weiteren Rallenex-Tracker!"
    Public TIn_10 As String = "           Kunden-Nr.:     "

    ''' <summary>
    ''' The '-&gt;' arrow, like '=&gt;' in TSm_17a and TSm_23a, is plain text for Ubsx. Only a caret
    ''' inside such a caption would end the text early.
    ''' </summary>
    Public TSm_3 As String = "t: A -> B"
    Public TSm_4 As String = "TA"
    Public TSm_5 As String = "TB"
    Public TSm_6 As String = "TC"
    Public TSm_7 As String = "IV exp.l"
    Public TSm_8 As String = "IV exp.s"
    Public TSm_9 As String = "r exp.l"
    Public TSm_10 As String = "r exp.s"
    Public TSm_11 As String = "Wings"
    Public TSm_12 As String = "Smile"
    Public TSm_13 As String = "hist.Datm."
    Public TSm_14 As String = "Aktvng."
    Public TSm_15 As String = "Datum E."
    Public TSm_17a As String = "A=>C"
    Public TSm_17b As String = "B=>C"
    Public TSm_18a As String = "OTM"
    Public TSm_18b As String = "real T."
    Public TSm_1a As String = "IV"
    Public TSm_1b As String = "Preis"
    Public TSm_19 As String = "reset"
    Public TSm_20 As String = "calc"
    Public TSm_2a As String = "CLR"
    Public TSm_2b As String = "act."
    Public TSm_21a As String = "V-Dt."
    Public TSm_21b As String = "Tg.V."
    Public TSm_22 As String = "Rel.I"
    Public TSm_23a As String = "U=>X"
    Public TSm_23b As String = "%=>X"
    Public TSm_24a As String = "A"
    Public TSm_24b As String = "B"
    Public TSm_24c As String = "C"
    Public TSm_25a As String = "1 Fstr."
    Public TSm_25b As String = "3 Fstr."
    Public TSm_26a As String = "Sk.av"
    Public TSm_26b As String = "Sk.en"
    Public TSm_27 As String = "St.az"
    Public TSm_28 As String = "reset"
    Public TSm_29a As String = "Börse"
    Public TSm_29b As String = "Handelstag"
    Public TSm_29c As String = "Markt"
    Public TSm_30a As String = "Lst.A"
    Public TSm_30b As String = "Lst.B"
    Public TSm_31a As String = "Fk. ak"
    Public TSm_31b As String = "Fk. in"
    Public TSm_32 As String = "Stand"
    Public TSm_33 As String = "O.Det."
    Public TSm_34 As String = "Systemlaufzeit"
    Public TSm_35 As String = "In Tagen:"
    Public TSm_36a As String = " kl.Op."
    Public TSm_36b As String = " ll.Op."
    Public TSm_37a As String = "a.k.Zi"
    Public TSm_37b As String = "a.l.Zi"
    Public TSm_37c As String = "p.k.Zi"
    Public TSm_37d As String = "p.l.Zi"
    Public TSm_37e As String = "3 Mon. Zins"
    Public TSm_37f As String = "A -> B"
    Public TSm_37g As String = "A -> C"
    Public TSm_38a As String = "a.k.IV"
    Public TSm_38b As String = "a.l.IV"
    Public TSm_38c As String = "p.k.IV"
    Public TSm_38d As String = "p.l.IV"
    Public TSm_38e As String = "Wings"
    Public TSm_39a As String = "A =>C"
    Public TSm_39b As String = "B =>C"
    Public TSm_40a As String = "MMF i"
    Public TSm_40b As String = "MMF a"
    Public TSM_40c As String = "Zm. <" ' Name für Zoom
    Public TSM_40d As String = "Zm. >" ' Name für Zoom
    Public TSM_40e As String = "Wingref."
    Public TSM_40f As String = "Fk.Degb."
    Public TSM_40g As String = "Vd. Werte  A, B, C"
    Public TSm_41 As String = "K-Sim."
    Public TSm_42 As String = "Dyn.Kurs    "
    ''' <summary>
    ''' The accent character is copied as one character only if the reader in MLPA decoded it as
    ''' one. A file stored in another encoding without a byte-order mark turns it into the
    ''' replacement character.
    ''' </summary>
    Public TSm_44 As String = "B´"

    Public TSm_F1 As String = "Das System  enthält Optionen  mit" & vbCrLf & _
                              "amerik. Ausübungsrecht und impli-" & vbCrLf & _
                              "ziten Dividenden. Die benötigte" & vbCrLf & _
                              "Rechenleistung füd die 3D-Smile-" & vbCrLf & _
                              "Erstellung ist mit der aktuellen PC-" & vbCrLf & _
                              "Generation noch nicht verfügbar."
    ''' <summary>
    ''' TSm_F2 to TSm_F7 end in a trailing vbCrLf, which a translation reproduces with '#' before
    ''' the final '**'. TSm_F1 has no trailing break.
    ''' </summary>
    Public TSm_F2 As String = "Die Systemlaufzeit für die 3D" & vbCrLf & _
                              "Smileerstellung muss mindestens" & vbCrLf & _
                              "3 Tage betragen!" & vbCrLf
    Public TSm_F3 As String = "Ein Verfallstag liegt vor dem" & vbCrLf & _
                              "Einstiegsszeitpunkt! Überprüfen" & vbCrLf & _
                              "Sie bitte die Eingabe." & vbCrLf
    Public TSm_F4 As String = "Für die Erstellung des 3D-Smiles" & vbCrLf & _
                              "müssen alle aktiven Optionen den" & vbCrLf & _
                              "selben Einstiegsszeitpunkt haben!" & vbCrLf & _
                              "Überprüfen Sie bitte die Eingabe." & vbCrLf
    Public TSm_F5 As String = "Die Optionsserie hat zu wenige" & vbCrLf & _
                              "Strikes um den 3D-Smile rechnen" & vbCrLf & _
                              "zu können!" & vbCrLf
    Public TSm_F6 As String = "Es fehlen IV-Daten die nicht re-" & vbCrLf & _
                              "konstruiert werden können." & vbCrLf
    Public TSm_F7 As String = "Das Gewinn/Verlustprofil Ihrer" & vbCrLf & _
                              "Strategie beträgt 0 über den ge-" & vbCrLf & _
                              "samten Darstellungsbereich. Bitte" & vbCrLf & _
                              "Überprüfen Sie Ihre Eingabe." & vbCrLf

    Public TOm_01 As String = "Ord"

    ''' <summary>
    ''' TSA_10 to TSA_12 share the prefix with doubled blanks around the dash. They are separate
    ''' keys, so each needs its own block.
    ''' </summary>
    Public TSA_10 As String = "Systemanalyse  -  Modell: 3D Smile"
    Public TSA_11 As String = "Systemanalyse  -  Modell: Simpel Smile"
    Public TSA_12 As String = "Systemanalyse  -  Modell: Simpel"
    Public TSA_20 As String = "Optionsprämien  x  Kontraktanzahl  x  Bezugsverhältnis"
    Public TSA_21 As String = "Impl. Volatilität"
    Public TSA_22 As String = "Optionsprämien"
    Public TSA_23 As String = "Fehler %"
    ''' <summary>
    ''' TSA_24 to TSA_36 are two-line column headings with one break each, written as two caret
    ''' pairs joined by a '#'.
    ''' </summary>
    Public TSA_24 As String = "Gesamtpreis" & vbCrLf & "Eröffnung"
    Public TSA_25 As String = "Modellpreis" & vbCrLf & "aktuell"
    Public TSA_26 As String = "Realpreis" & vbCrLf & "aktuell"
    Public TSA_27 As String = "Differenz" & vbCrLf & "aktuell"
    Public TSA_28 As String = "Diff. %" & vbCrLf & "bez.Ekp."
    Public TSA_29 As String = "Differenz" & vbCrLf & "Kntrktanz."
    Public TSA_30 As String = "Modell IV" & vbCrLf & "aktuell"
    Public TSA_31 As String = "Real IV" & vbCrLf & "aktuell"
    Public TSA_32 As String = "Differenz" & vbCrLf & "IV"
    Public TSA_33 As String = "OP.-Prämie" & vbCrLf & "Eröffnung"
    Public TSA_34 As String = "Modell-Prämie" & vbCrLf & "aktuell"
    Public TSA_35 As String = "Real-Prämie" & vbCrLf & "aktuell"
    Public TSA_36 As String = "System-" & vbCrLf & "abw. in %"
    Public TSA_50 As String = "Projektionsdatum:"
    Public TSA_51 As String = "Börse:"
    Public TSA_52 As String = "Markt:"
    Public TSA_53 As String = "Kurs:"
    Public TSA_60 As String = "Real P/L:"
    Public TSA_61 As String = "Modell P/L:"
    Public TSA_62 As String = "Differenz P/L:"
    Public TSA_63 As String = "Summe Abw.:"

    Public TAuwY As String = "Gewinn/Verlust"
    Public TAuwY2 As String = "Preis Basiswert"
    Public TAuwT1 As String = "Strategie Auswertung"
    ''' <summary>
    ''' TAuwT, TAuwG, TAuwV, TAuwb and TAuwVerf end with a blank, and TAuwb also begins with one. A
    ''' translation keeps them only inside the carets.
    ''' </summary>
    Public TAuwT As String = "Auswertung von "
    Public TAuwG As String = "Gewinn per "
    Public TAuwV As String = "Verlust per "
    Public TAuwb As String = " beträgt "
    Public TAuwVerf As String = "Verfall "
    ''' <summary>
    ''' Visual Basic string literals have no escape sequences, so \n here is a backslash followed by
    ''' n, not a line break.
    ''' </summary>
    Public TAuwnG As String = ":\nGewinn "
    ''' <summary>
    ''' Holds the same literal backslash-n pair as TAuwnG, as does TAuwnI. A translation keeps the
    ''' pair by writing it between the carets, where Ubsx does not treat it specially.
    ''' </summary>
    Public TAuwnV As String = ":\nVerlust "
    Public TAuwnI As String = ":\nInvestition "
    ''' <summary>
    ''' The keys 'TAuwLSer_01' and 'TAuwLser_02' differ in the case of the 'S', matching the field
    ''' names as written.
    ''' </summary>
    Public TAuwLSer_01 As String = "Basiswert"
    Public TAuwLser_02 As String = "Gewinn/Verlust"
    Public TAusw1 As String = "Lade hist. Daten "
    Public TAusw2 As String = "Optionsposition:  "
    Public TAusw3 As String = "Handelstag:  "
    Public Tausw4 As String = "Keine Daten"
    Public Tausw5 As String = "Gewinn"
    Public Tausw6 As String = "Verlust"
    Public Tausw7a As String = "Arb. Preisanalyse"
    Public Tausw7b As String = "Arb. IV - Analyse"
    Public Tausw8 As String = "Arbitrage Analysemethode"
    Public Tausw10a As String = "Ocrf."
    Public Tausw10b As String = "Cstk"
    Public Tausw10c As String = "O/C"
    Public Tausw12 As String = " Fk."
    Public Tausw14 As String = " Det."
    Public Tausw16a As String = "blgH"
    Public Tausw16b As String = "Syle"
    Public Tausw20 As String = "Tri."
    Public Tausw21 As String = "Ske"
    Public TAng_10 As String = "Ref."
    ''' <summary>
    ''' Declared here but looked up in Ubsfix right after TEB_B4.
    ''' </summary>
    Public TMB_01 As String = "weiter"

    ''' <summary>
    ''' TF1_StL to TF1_NeuSyn are looked up in Ubsfix. The four fields from TF1_DynTgpk on are not.
    ''' </summary>
    Public TF1_StL As String = "Strategie laden"
    Public TF1_StS As String = "Strategie speichern"
    Public TF1_SchS As String = "Schnappschuss speichern"
    Public TF1_SchSL As String = "Schnappschuss laden"
    Public TF1_Grup As String = "Gruppieren"
    Public TF1_GrupR As String = "Gruppierung aufheben"
    Public TF1_Noz As String = "Notiz"
    Public TF1_ZIW As String = "Zeitwert - Innerer Wert"
    Public TF1_StrTr As String = "Strikes Transformation"
    Public TF1_StrZTr As String = "Strikes / Zeit Transformation"
    Public TF1_Hlp As String = "Hilfe"
    Public TF1_Einst As String = "Einstellungen"
    Public TF1_StrR As String = "Reset Strategie"
    Public TF1_StrE As String = "Strategie Exportieren"
    Public TF1_StpS As String = "Stepwert Synchronisieren"
    Public TF1_StpR As String = "Stepdifferenz - Reset"
    Public TF1_StpE As String = "Stepwert eintragen"
    Public TF1_IBapi As String = "Mit TWS verbinden"
    Public TF1_SmMod As String = "Smile-Modellierung"
    Public TF1_OPR As String = "amerik./europ. Optionstyp"
    Public TF1_SE As String = "Sondereingabe"
    Public TF1_StAusw As String = "Strategie-Auswertung"
    Public TF1_CKV As String = "Strategiesimulation"
    Public TF1_CKVola As String = "Volatilitätseinstellung"
    Public TF1_COMBOTg As String = "Order-Unterstützung"
    Public TF1_CKBoerse As String = "Börse auswählen"
    Public TF1_CKHandelstag As String = "Handelstag auswählen"
    Public TF1_CKBasiswert As String = "Basiswert auswählen"
    Public TF1_Ordermodul As String = "Ordermodul"
    Public TF1_Advisormodul As String = "Advisormodul"
    Public TF1_Optimizermodul As String = "Optimizermodul"
    Public TF1_NeuSyn As String = "l/r: Neusynchronisation"
    ''' <summary>
    ''' There is no Ubsfix call for TF1_DynTgpk, TF1_DivVrtl, TF1_BackwCnt or TF1_Ausbng. These four
    ''' keep their German text whatever language MLPA loads.
    ''' </summary>
    Public TF1_DynTgpk As String = "dyn. Tagespaket"
    Public TF1_DivVrtl As String = "interg. Dividenden-Anteil"
    Public TF1_BackwCnt As String = "Backwardation/Contango"
    Public TF1_Ausbng As String = "Ausübung"

    ''' <summary>
    ''' Only this field of the group is spelled 'TSmd_'; the rest use 'Tsmd_'. Their keys in Ubsfix
    ''' follow each field's own spelling.
    ''' </summary>
    Public TSmd_SmTgclac As String = "Alle Positionen aktiv / inaktiv"
    Public Tsmd_Smsvt As String = "Multiple Laufzeiten deaktivieren"
    Public Tsmd_SmSaz As String = "Strikes anzeigen"
    Public Tsmd_SmFK As String = "Fadenkreuz aktiv / inaktiv"
    Public Tsmd_SmVT As String = "Verfall-Datum / Anzahl Tage"
    Public Tsmd_SmabPr As String = "Underlying absolut / prozentual"
    Public Tsmd_Smreset As String = "Reset Skalierung"
    Public Tsmd_SmDaz As String = "Optionsdetails"
    Public Tsmd_SmSKE As String = "Skalierung einfrieren"
    Public Tsmd_SmTgIVPr As String = "Darstellung Preis / IV"
    Public Tsmd_Sm3D As String = "3 D Liniendarstellung"
    Public Tsmd_SmKS As String = "Kurssimulation"
    Public Tsmd_Sm1F3F As String = "3 / 1 Fenster anzeigen"
    Public Tsmd_SmDA As String = "Zeitpunkt A"
    Public Tsmd_SmDB As String = "Zeitpunkt B"
    Public Tsmd_SmDC As String = "Zeitpunkt C"
    Public Tsmd_SmBr As String = "Zeitpunkt Zinsänderung"
    Public Tsmd_Smpmivd As String = "Gesamt IV verringern"
    Public Tsmd_Smpmivu As String = "Gesamt IV erhöhen"
    Public Tsmd_Smotm As String = "Berechnungsgrundlage OTM / OTM-ITM"
    Public Tsmd_SmBCKo As String = "Zeitfenster IV-Änderungen"
    Public Tsmd_Smalldefault As String = "Alle Werte zurücksetzen"
    Public Tsmd_SmMMF As String = "Streuung Settlements aktiv / inaktiv"
    Public Tsmd_SmZmgr As String = "Zoom - vergrößern"
    Public Tsmd_SmZmkl As String = "Zoom - verkleinern"

    Public TGSentw_GP4XI As String = "Log X-Achse"
    Public TGSentw_GP4Ske As String = "Skalierung einfrieren"
    Public TGSentw_GP4Fk As String = "Fadenkreuz"
    Public TGSentw_GP4Det As String = "Optionsdetails"
    Public TGSentw_GP4res As String = "Grafikreset"
    Public TGSentw_GP4Lin As String = "Arbeits-/Showmodus"
    Public TGSentw_GSeGtg As String = "Gruppierung aktivieren"
    Public TGSentw_GP3Tst As String = "Teilstrategie aktivieren"
    Public TGSentw_GSeTscl As String = "Alle setzen / alle löschen"
    Public TGSentw_GP2BPIVD As String = "Preis / IV Differenz"
    Public TGSentw_GP9BLE As String = "Letzter Einstieg"
    Public TGSentw_GP9BEE As String = "Erster Einstieg"
    Public TGSentw_GP9BEVf As String = "Erster Verfall"
    Public TGSentw_GP9BLVf As String = "Letzter Verfall"
    Public TGSentw_GP9BGd As String = "Grundskalierung"
    Public TGSentw_GP9BSM As String = "Model: Simpel"
    Public TGSentw_GP9BArb As String = "Arbitragemeter"
    Public TGSentw_GP9BSml As String = "Smile einbeziehen"
    Public TGSentw_GP9BGZg As String = "Max. Skalierung"
    Public TGSentw_GP9BAPI As String = "Realtime Daten"
    Public TGSentw_GP9BAS As String = "Arbm. x Bzvh. x Anz."
    Public TGSentw_GP9BGZk As String = "Min. Skalierung"
    Public TGSentw_GP9BMov As String = "Moviefunktion"
    Public TGSentw_GP9BSns As String = "Snapshot  speichern"
    Public TGSentw_GP9BBer As String = "Rallenex-Marktmodell"
    Public TGSentw_GP9BVtf As String = "Verteilung/Theta-Funktion"
    Public TGSentw_GP9BSnl As String = "Snapshot  laden"
    Public TGSentw_GP9BAW As String = "Auswertung"
    Public TGSentw_GP5B1 As String = "Standardabweichung"
    Public TGSentw_GP5B2 As String = "Auslenkung"
    Public TGSentw_GP5B3 As String = "Vola-Einstellung"
    Public TGSentw_GP6B1 As String = "Smile 3D"
    Public TGSentw_GP6B2 As String = "Legende  einblenden"
    Public TGSentw_GP6B3 As String = "Alle Einstellungen auf default"
    Public TGSentw_GP6B4 As String = "Hist. Daten einbeziehen"
    Public TGSentw_GP7L14 As String = "Reset"
    Public TGSentw_GP7L15 As String = "Alle IV-Lfzt. gleiche Änderung"
    Public TGSentw_CopyButton As String = "Strategie-upload und kopieren"
    Public TGSentw_SaveImageButton As String = "Grafik in Dokum. speichern"
    Public TGSentw_IVSmileglaetten As String = "IV-Smile smooth"
    Public TGSentw_HTTPButton As String = "HTTP-Strategiedownload"
    Public TGSentw_GP9A1 As String = "Stepwert synchronisieren"
    Public TGSentw_GP9A2 As String = "Stepdifferenz - Reset"
    Public TGSentw_GP9A3 As String = "Step up"
    Public TGSentw_GP9A4 As String = "Step down"
    Public TGSentw_GP9B1 As String = "Systemanalyse"
    Public TGSentw_GP9B2 As String = "Vortrag einbeziehen"
    Public TGSentw_GP9L1 As String = "Vortragswert"
    Public TGSentw_GP9BDiv As String = "Dividende einbeziehen"
    Public TGSentw_GP9LDiv As String = "angefallene Dividende"
    Public TGSentw_GP9LDivV As String = "Dividende bei Verfall"
    Public TGSentw_GP9LNDivT As String = "Datum nächste Dividende"
    Public TGSentw_GP9BGr As String = "Griechen z.Projektionsztpkt."
    Public TGSentw_GP9BWb As String = "Erwartungswert einer Strategie"
    ''' <summary>
    ''' TGSentw_GP9BVR and TGSentw_GP9BHS have no call in Ubsfix, so MLPA leaves both German texts
    ''' unchanged.
    ''' </summary>
    Public TGSentw_GP9BVR As String = "VAR - Value at Risk"
    Public TGSentw_GP9BHS As String = "Hedge-Simulation"
    Public TGSentw_GP9BDh As String = "Deltahedge aktivieren"
    Public TGSentw_GP9LDh As String = "Deltafaktor"
    Public TGSentw_GP9Hiup As String = "Strategie - Historie  vor"
    Public TGSentw_GP9Hidn As String = "Strategie - Historie  zurück"
    Public TGSentw_GP9HiDU As String = "Strategie - Datum/Uhrzeit"
    Public TGSentw_GP9nOpt As String = "Optimierung"

    ''' <summary>
    ''' None of the AwT_ fields from here to AwT_E2 appears in Ubsfix, so MLPA never translates
    ''' them.
    ''' </summary>
    Public AwT_A1 As String = "G/V letzer Handelstag"
    Public AwT_B As String = "Vortrag einbeziehen"
    Public AwT_C As String = "Detailangabe Handelstag"
    Public AwT_DB As String = "IV od. Preisanalyse"
    Public AwT_DOP1 As String = "Optionsposition A"
    Public AwT_DOP1St As String = "Strike O.-Position A"
    Public AwT_DOP1Tl As String = "IV/Preis O.-Position A"
    Public AwT_DOP2 As String = "Optionsposition B"
    Public AwT_DOP2St As String = "Strike O.-Position B"
    Public AwT_DOP2Tl As String = "IV/Preis O.-Position B"
    Public AwT_AMl1 As String = "Arbitrage Analysemethode"
    Public AwT_AmAw As String = "Methodenauswahl"
    Public AwT_CF As String = "Kompensationsfaktor"
    Public AwT_Ocrf As String = "Chartdarstellung"
    Public AwT_Fk As String = "Fadenkreuz"
    Public AwT_Det As String = "Fadenkrz.Detailanzeige"
    Public AwT_blgH As String = "Chartdrstlg.Zeitbereich"
    Public AwT_lgz As String = "log. Anpassungsfunktion"
    Public AwT_E As String = "G/V-Trichter"
    Public AwT_E1 As String = "Skalierung einfrieren"
    Public AwT_E2 As String = "Sartdatum fürIV Trichter"

    ''' <summary>
    ''' Each FrmCMBO_ field below has a matching Ubsfix call whose key equals the field name.
    ''' </summary>
    Public FrmCMBO_CMBRes As String = "Reset"
    Public FrmCMBO_CMBTB1 As String = "Spesen eintragen"
    Public FrmCMBO_CMBSe As String = "Preis Spesen"
    Public FrmCMBO_CMBop As String = "Position eröffnen"
    Public FrmCMBO_CMBcl As String = "Position schließen"
    Public FrmCMBO_CBTypEp As String = "Einzelpreis Combo"
    Public FrmCMBO_CBtypGp As String = "Gesamtpreis Combo"
    Public FrmCMBO_CBGsC As String = "Gesamtspesen Combo"
    Public FrmCMBO_CBGsaP As String = "Gesamtspesen aller Pos."
    Public FrmCMBO_CBGpaP As String = "Gesamtpreis aller Pos."
    Public FrmCMBO_RealtD As String = "realtime-Daten"
    Public FrmCMBO_SendOrd As String = "Order absenden"

    ''' <summary>
    ''' MLPAn is sized from this value when the module initializes, so this field must stay declared
    ''' above MLPAn. Changing it at run time does not resize the array.
    ''' </summary>
    Private MLPAnz As Integer = 10000
    ''' <summary>
    ''' Holds the lines of the translation file being read, followed by the "***" end mark. Index
    ''' 10000 is never filled, because reading stops after 9999 lines.
    ''' </summary>
    Private MLPAn(MLPAnz) As String
    ''' <summary>
    ''' Collects the labels that fell back to their default during the last Ubsfix pass, as added by
    ''' Ngfc.
    ''' </summary>
    Dim Fkgh1 As String = ""


    ''' <summary>
    ''' Replaces the module's texts with those of language Sprache. If the file at Glvar.Tp_25a does
    ''' not exist, nothing is read, all German defaults stay, and no report file is written. The
    ''' second file is read only when the first one exists.
    ''' </summary>
    Public Sub MLPA(ByVal Sprache As Integer)
        ' Die Sprachdateien werden zeilenweise in ein Array geladen.
        ' Sollte keine passende Sprache vorhanden sein, bleibt der deutsche Defaulttext erhalten.

        If System.IO.File.Exists(Glvar.Tp_25a) Then

            ' Exists was checked just before, but opening can still fail, for instance when access
            ' is denied. There is no Try here, so the exception leaves MLPA before Ubsfix runs,
            ' and every field keeps its current text.
            Dim fs As New System.IO.FileStream(Glvar.Tp_25a, System.IO.FileMode.Open, System.IO.FileAccess.Read) ' die Daten auslesen
            ' Without an encoding argument, StreamReader reads UTF-8 unless a byte-order mark
            ' names another encoding. Umlauts and accents in the translation files have to be
            ' stored that way to come through intact.
            Dim sr As New System.IO.StreamReader(fs)
            ' zwa counts the lines read and is also the next free index, so after the loop it
            ' points at the slot for the end mark. For example, a three-line file fills indices 0
            ' to 2 and leaves zwa at 3.
            Dim zwa As Integer = 0

            ' For a non-empty file the first ReadLine overwrites this slot. For an empty one the
            ' end mark does, since zwa stays 0.
            MLPAn(0) = ""

            ' Reads at most MLPAnz - 1 = 9999 lines, into indices 0 to 9998, and ignores any
            ' further lines. An empty file leaves zwa at 0, so the array holds only the end mark
            ' and every text falls back.
            Do Until sr.Peek = -1 Or zwa = MLPAnz - 1
                ' ReadLine strips the line terminator but nothing else. Trailing blanks or tabs on
                ' a label line stay in the array and keep that line from equalling '*_ ' followed
                ' by the label.
                MLPAn(zwa) = sr.ReadLine()
                zwa = zwa + 1
            Loop

            ' The end mark stops every search in Ubsx. It also hides the tail of a longer earlier
            ' file, because the array is reused without being cleared. A line in the file that
            ' reads exactly "***" ends the usable data at that point.
            MLPAn(zwa) = "***"   ' Ende der Datenfiles(ENDE der Daten im Array)
            ' Closing the reader also closes fs, so both variables can be reused for the second
            ' file.
            sr.Close()
            ' Ubsfix clears Fkgh1 first, so the report written right after lists only the labels
            ' that fell back in this pass. WriteAllText overwrites the report and writes an empty
            ' file when nothing fell back. Glvar.Tp_19 must end with a path separator, since the
            ' file name is joined to it by plain concatenation.
            Call Ubsfix(Sprache) ' die Sprache überschreiben

            ' Hier wird eine Fehlermeldung auf der Festplatte abgelegt, die aufzeichnet,
            ' welche Variable in keinem File vorhanden ist
            ' Die Liste kann dann für einen korrekten Neuaufbau hernagezogen werden.
            My.Computer.FileSystem.WriteAllText(Glvar.Tp_19 & "Meldungsfehler.txt", Fkgh1, False)

            ' in diesem Teil wird jenes File geöffnet und abgefragt, welches die Langbeschreibungen
            ' der Funktionstasten enthält
            If System.IO.File.Exists(Glvar.Tp_25b) Then
                ' The second file is loaded into the same array from index 0. Ubsfix passes each
                ' field's current value as the fallback. So a label found here overrides the first
                ' file's text, and a label missing here keeps what the first pass gave it.
                fs = New System.IO.FileStream(Glvar.Tp_25b, System.IO.FileMode.Open, System.IO.FileAccess.Read) ' die Daten auslesen
                ' A second reader is built over the new stream. The first reader, and with it the
                ' first stream, were closed before the first Ubsfix pass.
                sr = New System.IO.StreamReader(fs)
                zwa = 0
                MLPAn(0) = ""

                Do Until sr.Peek = -1 Or zwa = MLPAnz - 1
                    MLPAn(zwa) = sr.ReadLine()
                    zwa = zwa + 1
                Loop

                MLPAn(zwa) = "***"   ' Ende der Datenfiles
                sr.Close()
                ' This pass clears Fkgh1 again and gathers its own misses. The report file was
                ' written after the first pass, so these misses stay only in Fkgh1 and are not
                ' written to disk.
                Call Ubsfix(Sprache)
            End If


        End If

    End Sub

    ''' <summary>
    ''' Looks up the text for one label and one language in MLPAn and returns it. On any lookup or
    ''' format problem it logs the label through Ngfc and returns Phrase unchanged, so a missing or
    ''' broken entry never blanks a text.
    ''' </summary>
    Private Function Ubsx(ByVal label As String, ByVal Phrase As String, ByVal Sprache As Integer) As String
        ' zwa1 is the 1-based column in the current line that Mid reads. It is set back to 4 for
        ' every line, including continuation lines.
        Dim zwa1 As Integer
        ' For example, label 'TCo_1' gives '*_ TCo_1'. A file line '*_ TCo_10' is a different
        ' whole line and does not match, and neither does '*_ TCo_1 ' with a trailing blank.
        Dim Label1 As String = "*_ " & label
        ' Holds the three-character language prefix that is compared with the first three columns
        ' of each line after the label line.
        Dim Label2 As String

        ' Str puts a leading blank before a non-negative number, and Replace removes it. For
        ' example, Str(2) gives " 2", so Label2 becomes "*2 ". Only three characters of each line
        ' are compared with it. A language number of 10 or more, or a negative one, gives a key of
        ' four or more characters that never matches, so every text keeps its fallback.
        Label2 = Str(Sprache)    ' am Teil die Sprache mit dem Label vergleichen
        Label2 = Label2.Replace(" ", "")
        ' With Sprache 0, Str gives ' 0' and the key becomes '*0 '. So 0 selects lines prefixed
        ' '*0 ' like any other single digit.
        Label2 = "*" & Label2 & " "

        Dim Infos As Integer ' Länge der Phrase
        Dim Info As String  ' Phrase selbst
        Dim zwb As Integer
        ' Konka starts empty on every call and collects the text of all lines of one entry. It
        ' becomes the result only after the final '**', so a failure midway returns Phrase and
        ' leaves the field as it was.
        Dim Konka As String = "" ' einzelnes Wort
        ' The search starts at index 0 on every call. When a label appears twice in the file, only
        ' its first block is used, and the order of the calls in Ubsfix has no effect on the
        ' result.
        zwb = -1

        ' The whole line must equal "*_ " followed by the label as passed, with nothing after it.
        ' If the "***" end mark comes first, the label is logged and the fallback kept.
        Do ' das Label Suchen
            ' zwb starts at -1 so that the first line tested is index 0. The label search, the
            ' language search and the text scan below all advance this same index.
            zwb = zwb + 1
            If MLPAn(zwb) = "***" Then
                Call Ngfc(label, Phrase)   ' Label nicht gefunden
                Ubsx = Phrase
                Exit Function
            End If
        Loop Until MLPAn(zwb) = Label1

        ' ================================
        Do ' Überwachter DO Zyklus - wird verlassen, wenn File Ende oder passende Sprache
            ' The language search runs from the line after the label until it meets a "*n "
            ' prefix, the "***" end mark or an empty line. Only the empty line closes a block.
            ' Without it, a label that has no line for this language runs on into the next label's
            ' lines and returns that label's text.
            zwb = zwb + 1

            ' A line of blanks is not empty and does not close the block. For example, with the
            ' lines '*_ T_80', '*1  ^x^**', '   ', '*_ T_90', '*2  ^y^**', a lookup of T_80 in
            ' language 2 passes the blank-only line and returns 'y'.
            If MLPAn(zwb) = "***" Or MLPAn(zwb) = "" Then
                Call Ngfc(label, Phrase)   ' Label nicht gefunden
                Ubsx = Phrase
                Exit Function           ' bei Fehler wird die Vorbelegung verwendet
            End If

        Loop Until Mid(MLPAn(zwb), 1, 3) = Label2

        If Label1 = "*_ TReg_104" Then
            Label1 = Label1
        End If
' Each pass through LL_0 reads one physical line. Continuation lines come back here with Konka
' still holding the text gathered so far. They need no language prefix, because columns 1 to 4 are
' skipped on every line.
LL_0:
        ' Label und Sprachvergleich sind vorbei. Die passende Zeile wurde gefunden
        Do
            ' Mid returns an empty string when its start lies past the end of Info, so the column
            ' tests below never throw. The comparisons with Infos decide when a line has run out.
            Info = MLPAn(zwb)    ' Auf einen String gelegt
            Infos = Len(Info)        ' die Länge ermittelt
            ' Reaching the end mark while an entry is still open drops the partial text and keeps
            ' the fallback.
            If MLPAn(zwb) = "***" Then Call Ngfc(label, Phrase)   ' Label nicht gefunden
            If MLPAn(zwb) = "***" Then
                Ubsx = Phrase
                Exit Do
            End If

            ' die Infos in einzelne Zeichen zerlegen und grob nach Zeichenfehlern suchen
            zwa1 = 4
            ' zwa1 is raised before its first use, so scanning starts at column 5. A caret in
            ' column 4 or earlier is never taken as the opening caret. A later caret on the line
            ' is then read as the opening one instead.
            Do
                ' For example, with '*2 ^Text^**' the caret in column 4 is skipped, and the caret
                ' in column 9 is taken as the opening one. Ubsx copies the asterisk at column 10
                ' and then the one at column 11, reaches the end of the line without a closing
                ' caret, and returns the fallback.
                zwa1 = zwa1 + 1
                ' A continuation line with no caret from column 5 on ends the lookup here with the
                ' fallback, even when the earlier lines of the entry were valid.
                If zwa1 > Infos Then   ' Fehlerereignis: Kein Hochzeichen
                    Call Ngfc(label, Phrase)   ' Label nicht gefunden
                    Ubsx = Phrase
                    Exit Function
                End If
                ' Each '#' ahead of the opening caret puts a line break in front of this line's
                ' text.
                If Mid(Info, zwa1, 1) = "#" Then
                    ' For example, '*2  #^Zeile^**' has the '#' at column 5 and the caret at
                    ' column 6. Konka first receives vbCrLf and then 'Zeile', so the result starts
                    ' with a line break.
                    Konka = Konka & vbCrLf  ' temporäres Hochzeileanhängen
                End If
                ' Two adjacent asterisks from column 4 on, before any caret, end the lookup with
                ' the fallback.
                If Mid(Info, zwa1 - 1, 2) = "**" Then   'löst bei Dateiundichtheiten  den Fehler aus
                    Call Ngfc(label, Phrase)   ' Label nicht gefunden
                    Ubsx = Phrase
                    Exit Function
                End If
            Loop Until Mid(Info, zwa1, 1) = "^"

            ' durchsucht die Zeile: und  sorgt dafür, dass die Sprache korrekt angezeigt wird
            zwa1 = zwa1 + 1

            ' An opening caret as the last character of the line leaves no text, so the fallback
            ' is kept.
            If zwa1 > Infos Then   ' Fehlerereignis: Kein Hochzeichen am Ende
                Call Ngfc(label, Phrase)   ' Label nicht gefunden
                Ubsx = Phrase
                Exit Do
            End If

            ' The first character after the opening caret is copied before any test. So "^^"
            ' yields a caret as text, and an entry can never be empty. Blanks between the carets
            ' are kept exactly as written.
            Do
                ' Between the carets nothing but the caret itself is markup. A '#' stays a '#' and
                ' '**' stays two asterisks, because this loop tests only for the closing caret and
                ' the end of the line.
                Konka = Konka & Mid(Info, zwa1, 1) 'Zeichen einzeln anfügen
                zwa1 = zwa1 + 1
                ' If the line ends without a closing caret, the text gathered so far is dropped
                ' and the fallback returned.
                If zwa1 > Infos Then
                    Call Ngfc(label, Phrase)   ' Label nicht gefunden
                    Ubsx = Phrase
                    Exit Function
                End If
            Loop Until Mid(Info, zwa1, 1) = "^"

            ' Past the closing caret, only a blank, '#', "**" or the end of the line has a
            ' meaning, and every other character is skipped. Because of this, a second caret pair
            ' on the same line is never read as text.
            Do
                ' Each step moves one column. The '**' test looks back at the previous column, so
                ' the end mark is recognised on the column of its second asterisk.
                zwa1 = zwa1 + 1
                ' The line ended without an end mark, so the entry continues with the next array
                ' line.
                If zwa1 > Infos Then   ' nächste Zeile, falls keine Absicht
                    ' For example, '*2  ^One^#' followed by '    ^Two^**' returns 'One', vbCrLf,
                    ' 'Two'. If the '**' is left off, as in '*2  ^One^' followed by '*3  ^Uno^**',
                    ' the next line is still read as a continuation. Its first four columns are
                    ' skipped and the result is 'OneUno'.
                    zwb = zwb + 1
                    GoTo LL_0
                End If

                ' A blank right after the text also continues on the next line. Whatever follows
                ' that blank on this line, including "**", is ignored.
                If Mid(Info, zwa1, 1) = " " Then          ' nach der Phrase kommt ein Leerschlag
                    ' For example, '*2  ^A^ x' followed by '    ^B^**' returns 'AB'. The blank
                    ' continues the entry without adding a break, and the 'x' is never read.
                    zwb = zwb + 1
                    GoTo LL_0       ' Start mit neuer Zeile
                End If

                ' Each '#' here appends a line break after this line's text. For example,
                ' "^Text^#**" returns "Text" followed by vbCrLf.
                If Mid(Info, zwa1, 1) = "#" Then          ' Absicht Zeilentrennung
                    ' Several '#' add one break each, so '^Text^##**' returns 'Text' followed by
                    ' two vbCrLf.
                    Konka = Konka & vbCrLf      ' temporäres Hochzeileanhängen
                End If

            Loop Until Mid(Info, zwa1 - 1, 2) = "**"      ' dieser Teil ist somit abgearbeitet worden
            ' The end mark was found. The text joined from all lines of the entry replaces the
            ' default.
            Ubsx = Konka  ' da der Teil fertig ist, wird die Phrase auf den richtigen String gelegt
            ' This Exit Do and the two earlier ones lead straight to the Exit Function below, with
            ' the result already assigned.
            Exit Do

        Loop    ' Ende Überwachungszyklus
        Exit Function
    End Function

    ''' <summary>
    ''' Each fallback adds the label, the fallback text and an empty line to Fkgh1. The fallback
    ''' text can span several lines when it contains vbCrLf. On a second pass the fallback is the
    ''' text the first pass left in the field, not necessarily the German default.
    ''' </summary>
    Private Sub Ngfc(ByVal label As String, ByVal Phrase As String)
        ' Nichtgefunden -> wenn das Label oder die Phrase nicht gefunden ist. Es wird ein
        ' umfangreicher Errorstring gebildet, der in der Datei "Meldungsfehler.txt" abgelegt wird
        Fkgh1 = Fkgh1 & label & vbCrLf & Phrase & vbCrLf & vbCrLf
    End Sub


    ' ----------- Für neue Variable ist Eintrag erforderlich -----------
    Private Sub Ubsfix(ByVal Sprache As Integer)

        ' Clearing Fkgh1 here starts a fresh miss list on every pass. A field with no line below
        ' is never touched by MLPA.
        Fkgh1 = ""

        ' The first argument is the key looked up in the file, and the second is the fallback.
        ' Because the fallback is the field's current value, running Ubsfix again never undoes an
        ' earlier translation. Every call scans MLPAn from index 0, so with a full 9999-line file
        ' one pass can make several million string comparisons.
        TL_00 = Ubsx("TL_00", TL_00, Sprache)
        ' The TEB captions carry leading or trailing blanks. Their miss list entries show the
        ' fallback with those blanks, which are easy to overlook when the report is used to write
        ' a translation file.
        TEB_A1 = Ubsx("TEB_A1", TEB_A1, Sprache)
        TEB_A2 = Ubsx("TEB_A2", TEB_A2, Sprache)
        TEB_A2a = Ubsx("TEB_A2a", TEB_A2a, Sprache)
        TEB_A3 = Ubsx("TEB_A3", TEB_A3, Sprache)
        TEB_A4 = Ubsx("TEB_A4", TEB_A4, Sprache)
        TEB_B1 = Ubsx("TEB_B1", TEB_B1, Sprache)
        TEB_B2 = Ubsx("TEB_B2", TEB_B2, Sprache)
        TEB_B3 = Ubsx("TEB_B3", TEB_B3, Sprache)
        TEB_B4 = Ubsx("TEB_B4", TEB_B4, Sprache)
        TMB_01 = Ubsx("TMB_01", TMB_01, Sprache)

        ' TMaw_5's fallback spans two lines, so a miss for it adds four lines to Fkgh1: the label,
        ' the two text lines and an empty line.
        TMaw_1 = Ubsx("TMaw_1", TMaw_1, Sprache)
        TMaw_2 = Ubsx("TMaw_2", TMaw_2, Sprache)
        TMaw_3 = Ubsx("TMaw_3", TMaw_3, Sprache)
        TMaw_4 = Ubsx("TMaw_4", TMaw_4, Sprache)
        TMaw_5 = Ubsx("TMaw_5", TMaw_5, Sprache)

        ' TAng_10 and TOm_01 are declared far apart but looked up together here. Each call works
        ' on its own; the calls share only MLPAn and Fkgh1.
        TAng_10 = Ubsx("TAng_10", TAng_10, Sprache)
        TOm_01 = Ubsx("TOm_01", TOm_01, Sprache)

        ' For TE_10 the translation must supply the leading break itself. A fallback keeps the
        ' German text with its breaks, but a found entry replaces it entirely, so a missing '#'
        ' drops the break from the field.
        TE_01 = Ubsx("TE_01", TE_01, Sprache)
        TE_02 = Ubsx("TE_02", TE_02, Sprache)
        TE_03 = Ubsx("TE_03", TE_03, Sprache)
        TE_03a = Ubsx("TE_03a", TE_03a, Sprache)
        TE_03b = Ubsx("TE_03b", TE_03b, Sprache)
        TE_04 = Ubsx("TE_04", TE_04, Sprache)
        TE_05 = Ubsx("TE_05", TE_05, Sprache)
        TE_10 = Ubsx("TE_10", TE_10, Sprache)

        ' Misses are added to Fkgh1 in call order. The report written by MLPA therefore lists
        ' missing labels in the order of this Sub, not in the order of the declarations above.
        T_5a = Ubsx("T_5a", T_5a, Sprache)
        T_10 = Ubsx("T_10", T_10, Sprache)
        T_20 = Ubsx("T_20", T_20, Sprache)
        T_30 = Ubsx("T_30", T_30, Sprache)
        T_40 = Ubsx("T_40", T_40, Sprache)
        T_50 = Ubsx("T_50", T_50, Sprache)
        T_60 = Ubsx("T_60", T_60, Sprache)
        T_70 = Ubsx("T_70", T_70, Sprache)
        T_70a = Ubsx("T_70a", T_70a, Sprache)
        T_70b = Ubsx("T_70b", T_70b, Sprache)
        T_70c = Ubsx("T_70c", T_70c, Sprache)
        T_70d = Ubsx("T_70d", T_70d, Sprache)
        T_70e = Ubsx("T_70e", T_70e, Sprache)
        T_70f = Ubsx("T_70f", T_70f, Sprache)
        T_70g = Ubsx("T_70g", T_70g, Sprache)

        T_80 = Ubsx("T_80", T_80, Sprache)
        T_90 = Ubsx("T_90", T_90, Sprache)

        ' T_95a has the same German caption as TMaw_3 and TGS_120e, yet each key is looked up and
        ' reported on its own.
        T_95a = Ubsx("T_95a", T_95a, Sprache)
        T_95b = Ubsx("T_95b", T_95b, Sprache)
        T_95c = Ubsx("T_95c", T_95c, Sprache)
        T_95d = Ubsx("T_95d", T_95d, Sprache)

        T_97b = Ubsx("T_97b", T_97b, Sprache)
        T_97s = Ubsx("T_97s", T_97s, Sprache)
        T_98 = Ubsx("T_98", T_98, Sprache)

        T_99 = Ubsx("T_99", T_99, Sprache)
        T_100 = Ubsx("T_100", T_100, Sprache)

        T_105 = Ubsx("T_105", T_105, Sprache)

        TF9_hlp = Ubsx("TF9_hlp", TF9_hlp, Sprache)
        ' The key is spelled "TF9_akust" while the field is TF9_Akust. The translation file must
        ' carry the key exactly as written in the first argument.
        TF9_Akust = Ubsx("TF9_akust", TF9_Akust, Sprache)
        TF9_Dok = Ubsx("TF9_Dok", TF9_Dok, Sprache)
        TF9_Trnze = Ubsx("TF9_Trnze", TF9_Trnze, Sprache)
        TF9_API = Ubsx("TF9_API", TF9_API, Sprache)
        TF9_B1 = Ubsx("TF9_B1", TF9_B1, Sprache)
        TF9_B2 = Ubsx("TF9_B2", TF9_B2, Sprache)
        TF9_B3 = Ubsx("TF9_B3", TF9_B3, Sprache)
        TF9_B4 = Ubsx("TF9_B4", TF9_B4, Sprache)
        TF9_m = Ubsx("TF9_m", TF9_m, Sprache)
        TF9_ba = Ubsx("TF9_ba", TF9_ba, Sprache)
        TF9_iol = Ubsx("TF9_iol", TF9_iol, Sprache)

        ' The language list TF9_11a to TF9_11f is translated like any other text, so each
        ' translation file decides how these entries read in its language.
        TF9_11 = Ubsx("TF9_11", TF9_11, Sprache)
        TF9_11a = Ubsx("TF9_11a", TF9_11a, Sprache)
        TF9_11b = Ubsx("TF9_11b", TF9_11b, Sprache)
        TF9_11c = Ubsx("TF9_11c", TF9_11c, Sprache)
        TF9_11d = Ubsx("TF9_11d", TF9_11d, Sprache)
        TF9_11e = Ubsx("TF9_11e", TF9_11e, Sprache)
        TF9_11f = Ubsx("TF9_11f", TF9_11f, Sprache)
        TF9_12 = Ubsx("TF9_12", TF9_12, Sprache)

        ' Every call starts from index 0, so the blocks for these captions may appear anywhere in
        ' the file and in any order relative to each other.
        TF9_20a = Ubsx("TF9_20a", TF9_20a, Sprache)
        TF9_20b = Ubsx("TF9_20b", TF9_20b, Sprache)
        TF9_20c = Ubsx("TF9_20c", TF9_20c, Sprache)
        TF9_20d = Ubsx("TF9_20d", TF9_20d, Sprache)
        TF9_20e = Ubsx("TF9_20e", TF9_20e, Sprache)
        TF9_20f = Ubsx("TF9_20f", TF9_20f, Sprache)
        TF9_20g = Ubsx("TF9_20g", TF9_20g, Sprache)
        TF9_20h = Ubsx("TF9_20h", TF9_20h, Sprache)
        TF9_21a = Ubsx("TF9_21a", TF9_21a, Sprache)
        TF9_21b = Ubsx("TF9_21b", TF9_21b, Sprache)
        TF9_25 = Ubsx("TF9_25", TF9_25, Sprache)

        TF8_10 = Ubsx("TF8_10", TF8_10, Sprache)
        ' Tse_01i and Tse_01a are looked up with keys spelled 'Tse_', while the TSe_10 to TSe_60o
        ' keys use 'TSe_'. The file must follow each spelling.
        Tse_01i = Ubsx("Tse_01i", Tse_01i, Sprache)
        Tse_01a = Ubsx("Tse_01a", Tse_01a, Sprache)
        TSe_10 = Ubsx("TSe_10", TSe_10, Sprache)
        TSe_20 = Ubsx("TSe_20", TSe_20, Sprache)
        TSe_30 = Ubsx("TSe_30", TSe_30, Sprache)
        TSe_40 = Ubsx("TSe_40", TSe_40, Sprache)
        TSe_50 = Ubsx("TSe_50", TSe_50, Sprache)
        TSe_50u = Ubsx("TSe_50u", TSe_50u, Sprache)
        TSe_50o = Ubsx("TSe_50o", TSe_50o, Sprache)
        TSe_60 = Ubsx("TSe_60", TSe_60, Sprache)
        TSe_60u = Ubsx("TSe_60u", TSe_60u, Sprache)
        TSe_60o = Ubsx("TSe_60o", TSe_60o, Sprache)
        ' The file key here is "TSe_80", while the field is Tse_80.
        Tse_80 = Ubsx("TSe_80", Tse_80, Sprache)

        TVo_0 = Ubsx("TVo_0", TVo_0, Sprache)
        TVo_1 = Ubsx("TVo_1", TVo_1, Sprache)
        TVo_2 = Ubsx("TVo_2", TVo_2, Sprache)
        TVo_3 = Ubsx("TVo_3", TVo_3, Sprache)
        TVo_4 = Ubsx("TVo_4", TVo_4, Sprache)
        TVo_5 = Ubsx("TVo_5", TVo_5, Sprache)
        TVo_6 = Ubsx("TVo_6", TVo_6, Sprache)
        TVo_7 = Ubsx("TVo_7", TVo_7, Sprache)
        TVo_8 = Ubsx("TVo_8", TVo_8, Sprache)
        TVo_9 = Ubsx("TVo_9", TVo_9, Sprache)
        TVo_10 = Ubsx("TVo_10", TVo_10, Sprache)
        TVo_11 = Ubsx("TVo_11", TVo_11, Sprache)
        TVoa_1 = Ubsx("TVoa_1", TVoa_1, Sprache)
        TVoa_1a = Ubsx("TVoa_1a", TVoa_1a, Sprache)
        TVoa_2 = Ubsx("TVoa_2", TVoa_2, Sprache)
        TVoa_3 = Ubsx("TVoa_3", TVoa_3, Sprache)
        TVoa_4 = Ubsx("TVoa_4", TVoa_4, Sprache)
        TVoa_5 = Ubsx("TVoa_5", TVoa_5, Sprache)

        TVoa_50 = Ubsx("TVoa_50", TVoa_50, Sprache)
        TVoa_51 = Ubsx("TVoa_51", TVoa_51, Sprache)
        TVoa_52 = Ubsx("TVoa_52", TVoa_52, Sprache)
        TVoa_53 = Ubsx("TVoa_53", TVoa_53, Sprache)
        TVoa_54 = Ubsx("TVoa_54", TVoa_54, Sprache)
        TVoa_55 = Ubsx("TVoa_55", TVoa_55, Sprache)
        TVoa_56 = Ubsx("TVoa_56", TVoa_56, Sprache)
        TVoa_57 = Ubsx("TVoa_57", TVoa_57, Sprache)
        TVoa_58 = Ubsx("TVoa_58", TVoa_58, Sprache)
        TVoa_59 = Ubsx("TVoa_59", TVoa_59, Sprache)
        TVoa_60 = Ubsx("TVoa_60", TVoa_60, Sprache)

        ' For example, with '*_ TCo_1' directly followed by '*_ TCo_1a' and '*2  ^reset^**', a
        ' lookup of TCo_1 in language 2 returns 'reset'. The language search passes the second
        ' label line and takes the first '*2 ' line after it.
        TCo_1 = Ubsx("TCo_1", TCo_1, Sprache)
        TCo_1a = Ubsx("TCo_1a", TCo_1a, Sprache)
        TCo_2 = Ubsx("TCo_2", TCo_2, Sprache)
        TCo_3 = Ubsx("TCo_3", TCo_3, Sprache)
        TCo_4 = Ubsx("TCo_4", TCo_4, Sprache)
        TCo_5 = Ubsx("TCo_5", TCo_5, Sprache)
        TCo_6 = Ubsx("TCo_6", TCo_6, Sprache)
        TCo_7 = Ubsx("TCo_7", TCo_7, Sprache)
        TCo_8 = Ubsx("TCo_8", TCo_8, Sprache)
        TCo_9 = Ubsx("TCo_9", TCo_9, Sprache)
        TCo_10 = Ubsx("TCo_10", TCo_10, Sprache)
        TCo_11 = Ubsx("TCo_11", TCo_11, Sprache)
        TCo_12 = Ubsx("TCo_12", TCo_12, Sprache)
        TCo_13 = Ubsx("TCo_13", TCo_13, Sprache)
        TCo_14a = Ubsx("TCo_14a", TCo_14a, Sprache)
        TCo_14b = Ubsx("TCo_14b", TCo_14b, Sprache)
        TCo_14 = Ubsx("TCo_14", TCo_14, Sprache)
        TCo_15 = Ubsx("TCo_15", TCo_15, Sprache)
        TCo_16 = Ubsx("TCo_16", TCo_16, Sprache)
        TCo_17a = Ubsx("TCo_17a", TCo_17a, Sprache)
        TCo_17b = Ubsx("TCo_17b", TCo_17b, Sprache)
        TCo_17c = Ubsx("TCo_17c", TCo_17c, Sprache)
        TCo_18 = Ubsx("TCo_18", TCo_18, Sprache)
        TCo_19 = Ubsx("TCo_19", TCo_19, Sprache)
        TCo_19a = Ubsx("TCo_19a", TCo_19a, Sprache)
        TCo_19b = Ubsx("TCo_19b", TCo_19b, Sprache)
        ' TCo_19c and TCo_19d share their German default, so the miss list can show the same text
        ' under two labels.
        TCo_19c = Ubsx("TCo_19c", TCo_19c, Sprache)
        TCo_19c1 = Ubsx("TCo_19c1", TCo_19c1, Sprache)
        TCo_19d = Ubsx("TCo_19d", TCo_19d, Sprache)
        TCo_19d1 = Ubsx("TCo_19d1", TCo_19d1, Sprache)
        TCo_19e = Ubsx("TCo_19e", TCo_19e, Sprache)
        TCo_19f = Ubsx("TCo_19f", TCo_19f, Sprache)
        TCo_19g = Ubsx("TCo_19g", TCo_19g, Sprache)
        TCo_19h = Ubsx("TCo_19h", TCo_19h, Sprache)
        TCo_19i = Ubsx("TCo_19i", TCo_19i, Sprache)
        TCo_19j = Ubsx("TCo_19j", TCo_19j, Sprache)
        TCo_19k = Ubsx("TCo_19k", TCo_19k, Sprache)
        TCo_19l = Ubsx("TCo_19l", TCo_19l, Sprache)
        TCo_19m = Ubsx("TCo_19m", TCo_19m, Sprache)
        TCo_19n = Ubsx("TCo_19n", TCo_19n, Sprache)
        TCo_19o = Ubsx("TCo_19o", TCo_19o, Sprache)
        TCo_19p = Ubsx("TCo_19p", TCo_19p, Sprache)
        TCo_19q = Ubsx("TCo_19q", TCo_19q, Sprache)
        TCo_19r = Ubsx("TCo_19r", TCo_19r, Sprache)
        TCo_19s = Ubsx("TCo_19s", TCo_19s, Sprache)
        ' Each call replaces only its own field. A malformed block, such as one missing a closing
        ' caret, costs only that field its translation.
        TCo_20a = Ubsx("TCo_20a", TCo_20a, Sprache)
        TCo_20b = Ubsx("TCo_20b", TCo_20b, Sprache)
        TCo_20c = Ubsx("TCo_20c", TCo_20c, Sprache)
        TCo_20d = Ubsx("TCo_20d", TCo_20d, Sprache)
        TCo_20e = Ubsx("TCo_20e", TCo_20e, Sprache)
        TCo_20f = Ubsx("TCo_20f", TCo_20f, Sprache)
        TCo_20g = Ubsx("TCo_20g", TCo_20g, Sprache)
        TCo_50a = Ubsx("TCo_50a", TCo_50a, Sprache)
        TCo_50b = Ubsx("TCo_50b", TCo_50b, Sprache)
        TCo_50c = Ubsx("TCo_50c", TCo_50c, Sprache)
        TCo_50da = Ubsx("TCo_50da", TCo_50da, Sprache)
        TCo_50db = Ubsx("TCo_50db", TCo_50db, Sprache)
        TCo_50e = Ubsx("TCo_50e", TCo_50e, Sprache)
        TCo_50f = Ubsx("TCo_50f", TCo_50f, Sprache)
        TCo_50g = Ubsx("TCo_50g", TCo_50g, Sprache)
        TCo_50h = Ubsx("TCo_50h", TCo_50h, Sprache)
        TCo_50ha = Ubsx("TCo_50ha", TCo_50ha, Sprache)
        TCo_50hb = Ubsx("TCo_50hb", TCo_50hb, Sprache)
        TCo_50i = Ubsx("TCo_50i", TCo_50i, Sprache)
        TCo_50j = Ubsx("TCo_50j", TCo_50j, Sprache)
        TCo_50k = Ubsx("TCo_50k", TCo_50k, Sprache)
        TCo_50l = Ubsx("TCo_50l", TCo_50l, Sprache)
        TCo_60a = Ubsx("TCo_60a", TCo_60a, Sprache)
        TCo_60b = Ubsx("TCo_60b", TCo_60b, Sprache)
        TCo_60c = Ubsx("TCo_60c", TCo_60c, Sprache)

        ' Several TAw_10 texts run to five lines or more. If such a block is cut off by the '***'
        ' end mark, for instance because the file exceeded 9999 lines, the partial text is dropped
        ' and the German default kept.
        TAw_10a = Ubsx("TAw_10a", TAw_10a, Sprache)
        TAw_10b = Ubsx("TAw_10b", TAw_10b, Sprache)
        TAw_10c = Ubsx("TAw_10c", TAw_10c, Sprache)
        TAw_10d = Ubsx("TAw_10d", TAw_10d, Sprache)
        TAw_10e = Ubsx("TAw_10e", TAw_10e, Sprache)
        TAw_10f = Ubsx("TAw_10f", TAw_10f, Sprache)
        TAw_10g = Ubsx("TAw_10g", TAw_10g, Sprache)
        TAw_10h = Ubsx("TAw_10h", TAw_10h, Sprache)
        TAw_10i = Ubsx("TAw_10i", TAw_10i, Sprache)
        TAw_10j = Ubsx("TAw_10j", TAw_10j, Sprache)
        TAw_10k = Ubsx("TAw_10k", TAw_10k, Sprache)
        TAw_10l = Ubsx("TAw_10l", TAw_10l, Sprache)
        TAw_10m = Ubsx("TAw_10m", TAw_10m, Sprache)

        ' The keys for TAusw1 to TAusw3 match the declared names letter for letter.
        TAusw1 = Ubsx("TAusw1", TAusw1, Sprache)
        TAusw2 = Ubsx("TAusw2", TAusw2, Sprache)
        TAusw3 = Ubsx("TAusw3", TAusw3, Sprache)
        ' From here on the keys are spelled "TAusw...", while several of the fields are spelled
        ' "Tausw...".
        Tausw4 = Ubsx("TAusw4", Tausw4, Sprache)
        Tausw5 = Ubsx("TAusw5", Tausw5, Sprache)
        Tausw6 = Ubsx("TAusw6", Tausw6, Sprache)
        Tausw7a = Ubsx("TAusw7a", Tausw7a, Sprache)
        Tausw7b = Ubsx("TAusw7b", Tausw7b, Sprache)
        Tausw8 = Ubsx("TAusw8", Tausw8, Sprache)
        Tausw10a = Ubsx("TAusw10a", Tausw10a, Sprache)
        Tausw10b = Ubsx("TAusw10b", Tausw10b, Sprache)
        Tausw10c = Ubsx("TAusw10c", Tausw10c, Sprache)
        Tausw12 = Ubsx("TAusw12", Tausw12, Sprache)
        Tausw14 = Ubsx("TAusw14", Tausw14, Sprache)
        Tausw16a = Ubsx("TAusw16a", Tausw16a, Sprache)
        Tausw16b = Ubsx("TAusw16b", Tausw16b, Sprache)
        Tausw20 = Ubsx("TAusw20", Tausw20, Sprache)
        Tausw21 = Ubsx("TAusw21", Tausw21, Sprache)

        ' TGS_130a to TGS_130d, TGS_140 and TGS_141 have no call in this group. Blocks for them in
        ' a translation file are never read.
        TGS_1 = Ubsx("TGS_1", TGS_1, Sprache)
        TGS_2 = Ubsx("TGS_2", TGS_2, Sprache)
        TGS_10 = Ubsx("TGS_10", TGS_10, Sprache)
        TGS_10a = Ubsx("TGS_10a", TGS_10a, Sprache)
        TGS_10b = Ubsx("TGS_10b", TGS_10b, Sprache)
        TGS_20 = Ubsx("TGS_20", TGS_20, Sprache)
        TGS_21 = Ubsx("TGS_21", TGS_21, Sprache)
        TGS_22 = Ubsx("TGS_22", TGS_22, Sprache)
        TGS_30a = Ubsx("TGS_30a", TGS_30a, Sprache)
        TGS_30b = Ubsx("TGS_30b", TGS_30b, Sprache)
        TGS_30c = Ubsx("TGS_30c", TGS_30c, Sprache)
        TGS_30d = Ubsx("TGS_30d", TGS_30d, Sprache)
        TGS_30e = Ubsx("TGS_30e", TGS_30e, Sprache)
        TGS_30f = Ubsx("TGS_30f", TGS_30f, Sprache)
        TGS_40a = Ubsx("TGS_40a", TGS_40a, Sprache)
        TGS_40b = Ubsx("TGS_40b", TGS_40b, Sprache)
        TGS_40c = Ubsx("TGS_40c", TGS_40c, Sprache)
        TGS_40d = Ubsx("TGS_40d", TGS_40d, Sprache)
        TGS_40e = Ubsx("TGS_40e", TGS_40e, Sprache)
        TGS_40f = Ubsx("TGS_40f", TGS_40f, Sprache)
        TGS_40g = Ubsx("TGS_40g", TGS_40g, Sprache)
        TGS_50a = Ubsx("TGS_50a", TGS_50a, Sprache)
        TGS_50b = Ubsx("TGS_50b", TGS_50b, Sprache)
        TGS_50c = Ubsx("TGS_50c", TGS_50c, Sprache)
        TGS_50d = Ubsx("TGS_50d", TGS_50d, Sprache)
        TGS_60a = Ubsx("TGS_60a", TGS_60a, Sprache)
        TGS_60b = Ubsx("TGS_60b", TGS_60b, Sprache)
        TGS_60c = Ubsx("TGS_60c", TGS_60c, Sprache)
        TGS_60d = Ubsx("TGS_60d", TGS_60d, Sprache)
        TGS_60e = Ubsx("TGS_60e", TGS_60e, Sprache)
        TGS_60f = Ubsx("TGS_60f", TGS_60f, Sprache)
        TGS_60fa = Ubsx("TGS_60fa", TGS_60fa, Sprache)
        TGS_60g = Ubsx("TGS_60g", TGS_60g, Sprache)
        TGS_60h = Ubsx("TGS_60h", TGS_60h, Sprache)
        TGS_70a = Ubsx("TGS_70a", TGS_70a, Sprache)
        TGS_70b = Ubsx("TGS_70b", TGS_70b, Sprache)
        TGS_80a = Ubsx("TGS_80a", TGS_80a, Sprache)
        TGS_80b = Ubsx("TGS_80b", TGS_80b, Sprache)
        TGS_80c = Ubsx("TGS_80c", TGS_80c, Sprache)
        TGS_80d = Ubsx("TGS_80d", TGS_80d, Sprache)
        TGS_90a = Ubsx("TGS_90a", TGS_90a, Sprache)
        TGS_90b = Ubsx("TGS_90b", TGS_90b, Sprache)
        TGS_90c = Ubsx("TGS_90c", TGS_90c, Sprache)
        TGS_90d = Ubsx("TGS_90d", TGS_90d, Sprache)
        TGS_90e = Ubsx("TGS_90e", TGS_90e, Sprache)
        TGS_90f = Ubsx("TGS_90f", TGS_90f, Sprache)
        TGS_90g = Ubsx("TGS_90g", TGS_90g, Sprache)
        TGS_90h = Ubsx("TGS_90h", TGS_90h, Sprache)
        TGS_90i = Ubsx("TGS_90i", TGS_90i, Sprache)
        TGS_90j = Ubsx("TGS_90j", TGS_90j, Sprache)
        TGS_90k = Ubsx("TGS_90k", TGS_90k, Sprache)
        TGS_90l = Ubsx("TGS_90l", TGS_90l, Sprache)
        TGS_90m = Ubsx("TGS_90m", TGS_90m, Sprache)
        TGS_90n = Ubsx("TGS_90n", TGS_90n, Sprache)
        TGS_90o = Ubsx("TGS_90o", TGS_90o, Sprache)
        TGS_100a = Ubsx("TGS_100a", TGS_100a, Sprache)
        TGS_100b = Ubsx("TGS_100b", TGS_100b, Sprache)
        TGS_100c = Ubsx("TGS_100c", TGS_100c, Sprache)
        TGS_100d = Ubsx("TGS_100d", TGS_100d, Sprache)
        TGS_100e = Ubsx("TGS_100e", TGS_100e, Sprache)
        TGS_100f = Ubsx("TGS_100f", TGS_100f, Sprache)
        TGS_100g = Ubsx("TGS_100g", TGS_100g, Sprache)
        TGS_100g1 = Ubsx("TGS_100g1", TGS_100g1, Sprache)
        TGS_100h = Ubsx("TGS_100h", TGS_100h, Sprache)
        TGS_100i = Ubsx("TGS_100i", TGS_100i, Sprache)
        TGS_110a = Ubsx("TGS_110a", TGS_110a, Sprache)
        TGS_110b = Ubsx("TGS_110b", TGS_110b, Sprache)
        TGS_110c = Ubsx("TGS_110c", TGS_110c, Sprache)
        TGS_110d = Ubsx("TGS_110d", TGS_110d, Sprache)
        TGS_110e = Ubsx("TGS_110e", TGS_110e, Sprache)
        TGS_110f = Ubsx("TGS_110f", TGS_110f, Sprache)
        TGS_110g = Ubsx("TGS_110g", TGS_110g, Sprache)
        TGS_110h = Ubsx("TGS_110h", TGS_110h, Sprache)
        TGS_110i = Ubsx("TGS_110i", TGS_110i, Sprache)
        TGS_110j = Ubsx("TGS_110j", TGS_110j, Sprache)
        TGS_110k = Ubsx("TGS_110k", TGS_110k, Sprache)
        TGS_110l = Ubsx("TGS_110l", TGS_110l, Sprache)
        TGS_110m = Ubsx("TGS_110m", TGS_110m, Sprache)
        TGS_115a = Ubsx("TGS_115a", TGS_115a, Sprache)
        TGS_115b = Ubsx("TGS_115b", TGS_115b, Sprache)
        TGS_115c = Ubsx("TGS_115c", TGS_115c, Sprache)
        TGS_115d = Ubsx("TGS_115d", TGS_115d, Sprache)
        TGS_115e = Ubsx("TGS_115e", TGS_115e, Sprache)
        TGS_115f = Ubsx("TGS_115f", TGS_115f, Sprache)

        TGS_120a = Ubsx("TGS_120a", TGS_120a, Sprache)
        TGS_120b = Ubsx("TGS_120b", TGS_120b, Sprache)
        TGS_120c = Ubsx("TGS_120c", TGS_120c, Sprache)
        TGS_120d = Ubsx("TGS_120d", TGS_120d, Sprache)
        TGS_120e = Ubsx("TGS_120e", TGS_120e, Sprache)
        TGS_125 = Ubsx("TGS_125", TGS_125, Sprache)
        TGS_126 = Ubsx("TGS_126", TGS_126, Sprache)
        TGS_127 = Ubsx("TGS_127", TGS_127, Sprache)

        TAPI_10 = Ubsx("TAPI_10", TAPI_10, Sprache)
        TAPI_20 = Ubsx("TAPI_20", TAPI_20, Sprache)
        TAPI_30 = Ubsx("TAPI_30", TAPI_30, Sprache)
        TAPI_35 = Ubsx("TAPI_35", TAPI_35, Sprache)
        TAPI_40 = Ubsx("TAPI_40", TAPI_40, Sprache)
        TAPI_45 = Ubsx("TAPI_45", TAPI_45, Sprache)
        TAPI_50 = Ubsx("TAPI_50", TAPI_50, Sprache)
        TAPI_55 = Ubsx("TAPI_55", TAPI_55, Sprache)
        TAPI_60 = Ubsx("TAPI_60", TAPI_60, Sprache)
        TAPI_65 = Ubsx("TAPI_65", TAPI_65, Sprache)
        TAPI_70 = Ubsx("TAPI_70", TAPI_70, Sprache)
        TAPI_75 = Ubsx("TAPI_75", TAPI_75, Sprache)
        TAPI_80 = Ubsx("TAPI_80", TAPI_80, Sprache)
        TAPI_85 = Ubsx("TAPI_85", TAPI_85, Sprache)
        TAPI_90 = Ubsx("TAPI_90", TAPI_90, Sprache)

        ' TReg_2, TReg_107, TReg_108a, TReg_109a and TReg_116 start with two breaks. Ubsx builds
        ' them from '##' ahead of the opening caret, and a miss for any of them adds a fallback
        ' that begins with two empty lines.
        TReg_1 = Ubsx("TReg_1", TReg_1, Sprache)
        TReg_2 = Ubsx("TReg_2", TReg_2, Sprache)
        TReg_10a = Ubsx("TReg_10a", TReg_10a, Sprache)
        TReg_10b = Ubsx("TReg_10b", TReg_10b, Sprache)
        TReg_10c = Ubsx("TReg_10c", TReg_10c, Sprache)
        TReg_11 = Ubsx("TReg_11", TReg_11, Sprache)
        TReg_12 = Ubsx("TReg_12", TReg_12, Sprache)
        TReg_13 = Ubsx("TReg_13", TReg_13, Sprache)
        TReg_14 = Ubsx("TReg_14", TReg_14, Sprache)
        TReg_15 = Ubsx("TReg_15", TReg_15, Sprache)
        TReg_100 = Ubsx("TReg_100", TReg_100, Sprache)
        Treg_101 = Ubsx("Treg_101", Treg_101, Sprache)
        Treg_102 = Ubsx("Treg_102", Treg_102, Sprache)
        Treg_103 = Ubsx("Treg_103", Treg_103, Sprache)
        Treg_104 = Ubsx("Treg_104", Treg_104, Sprache)
        Treg_105 = Ubsx("Treg_105", Treg_105, Sprache)
        Treg_106 = Ubsx("Treg_106", Treg_106, Sprache)

        TReg_107 = Ubsx("TReg_107", TReg_107, Sprache)
        TReg_108a = Ubsx("TReg_108a", TReg_108a, Sprache)
        TReg_108b = Ubsx("TReg_108b", TReg_108b, Sprache)
        TReg_108c = Ubsx("TReg_108c", TReg_108c, Sprache)

        TReg_109a = Ubsx("TReg_109a", TReg_109a, Sprache)
        TReg_109b = Ubsx("TReg_109b", TReg_109b, Sprache)
        TReg_110a = Ubsx("TReg_110a", TReg_110a, Sprache)
        TReg_110b = Ubsx("TReg_110b", TReg_110b, Sprache)
        TReg_110c = Ubsx("TReg_110c", TReg_110c, Sprache)
        TReg_111 = Ubsx("TReg_111", TReg_111, Sprache)
        TReg_112 = Ubsx("TReg_112", TReg_112, Sprache)
        TReg_113 = Ubsx("TReg_113", TReg_113, Sprache)
        TReg_114 = Ubsx("TReg_114", TReg_114, Sprache)
        TReg_114a = Ubsx("TReg_114a", TReg_114a, Sprache)
        ' TReg_115's German default is a single blank. A miss for it adds the label followed by a
        ' line holding one blank.
        TReg_115 = Ubsx("TReg_115", TReg_115, Sprache)
        TReg_116 = Ubsx("TReg_116", TReg_116, Sprache)
        TReg_117 = Ubsx("TReg_117", TReg_117, Sprache)
        TReg_118 = Ubsx("TReg_118", TReg_118, Sprache)
        TReg_119 = Ubsx("TReg_119", TReg_119, Sprache)
        TReg_120 = Ubsx("TReg_120", TReg_120, Sprache)
        TReg_121 = Ubsx("TReg_121", TReg_121, Sprache)
        TReg_125 = Ubsx("TReg_125", TReg_125, Sprache)
        TReg_126 = Ubsx("TReg_126", TReg_126, Sprache)
        TReg_127 = Ubsx("TReg_127", TReg_127, Sprache)
        TReg_128 = Ubsx("TReg_128", TReg_128, Sprache)

        TDl_10 = Ubsx("TDl_10", TDl_10, Sprache)
        TDl_10a = Ubsx("TDl_10a", TDl_10a, Sprache)
        TDl_11 = Ubsx("TDl_11", TDl_11, Sprache)
        TDl_12 = Ubsx("TDl_12", TDl_12, Sprache)
        TDl_13 = Ubsx("TDl_13", TDl_13, Sprache)
        TDl_14 = Ubsx("TDl_14", TDl_14, Sprache)
        TDl_15 = Ubsx("TDl_15", TDl_15, Sprache)
        TDl_16 = Ubsx("TDl_16", TDl_16, Sprache)
        TDl_17 = Ubsx("TDl_17", TDl_17, Sprache)
        TDl_18 = Ubsx("TDl_18", TDl_18, Sprache)
        TDl_19 = Ubsx("TDl_19", TDl_19, Sprache)
        TDl_20 = Ubsx("TDl_20", TDl_20, Sprache)
        TDl_21 = Ubsx("TDl_21", TDl_21, Sprache)
        TDl_22 = Ubsx("TDl_22", TDl_22, Sprache)
        TDl_23 = Ubsx("TDl_23", TDl_23, Sprache)
        TDl_24 = Ubsx("TDl_24", TDl_24, Sprache)
        TDl_30 = Ubsx("TDl_30", TDl_30, Sprache)
        TDl_31 = Ubsx("TDl_31", TDl_31, Sprache)
        TDl_31a = Ubsx("TDl_31a", TDl_31a, Sprache)
        TDl_32 = Ubsx("TDl_32", TDl_32, Sprache)
        TDl_33 = Ubsx("TDl_33", TDl_33, Sprache)
        TDl_34 = Ubsx("TDl_34", TDl_34, Sprache)
        TDl_35 = Ubsx("TDl_35", TDl_35, Sprache)

        TUpd_1 = Ubsx("TUpd_1", TUpd_1, Sprache)
        TUpd_10a = Ubsx("TUpd_10a", TUpd_10a, Sprache)
        TUpd_10b = Ubsx("TUpd_10b", TUpd_10b, Sprache)
        TUpd_10c = Ubsx("TUpd_10c", TUpd_10c, Sprache)
        TUpd_11 = Ubsx("TUpd_11", TUpd_11, Sprache)
        TUpd_12 = Ubsx("TUpd_12", TUpd_12, Sprache)
        TUpd_14 = Ubsx("TUpd_14", TUpd_14, Sprache)
        TUpd_15 = Ubsx("TUpd_15", TUpd_15, Sprache)
        TUpd_16 = Ubsx("TUpd_16", TUpd_16, Sprache)
        ' The file keys are "TUph_1" and "TUph_5", not the field names TUhp_1 and TUhp_5.
        TUhp_1 = Ubsx("TUph_1", TUhp_1, Sprache)
        TUhp_5 = Ubsx("TUph_5", TUhp_5, Sprache)
        TUpdf_1 = Ubsx("TUpdf_1", TUpdf_1, Sprache)
        TUpdf_2 = Ubsx("TUpdf_2", TUpdf_2, Sprache)
        TUpde_1a = Ubsx("TUpde_1a", TUpde_1a, Sprache)


        TUpd_3a = Ubsx("TUpd_3a", TUpd_3a, Sprache)
        TUpd_4a = Ubsx("TUpd_4a", TUpd_4a, Sprache)
        ' The keys use "TUpd_" for the fields spelled "Tupd_".
        Tupd_4b = Ubsx("TUpd_4b", Tupd_4b, Sprache)
        Tupd_20 = Ubsx("TUpd_20", Tupd_20, Sprache)
        Tupd_21 = Ubsx("TUpd_21", Tupd_21, Sprache)
        Tupd_22 = Ubsx("TUpd_22", Tupd_22, Sprache)
        TUpd_30 = Ubsx("TUpd_30", TUpd_30, Sprache)
        TUpd_31 = Ubsx("TUpd_31", TUpd_31, Sprache)
        TUpd_35a = Ubsx("TUpd_35a", TUpd_35a, Sprache)
        TUpd_35b = Ubsx("TUpd_35b", TUpd_35b, Sprache)
        TUpd_35c = Ubsx("TUpd_35c", TUpd_35c, Sprache)
        TUpd_50 = Ubsx("TUpd_50", TUpd_50, Sprache)
        TUpd_51 = Ubsx("TUpd_51", TUpd_51, Sprache)
        TUpd_60 = Ubsx("TUpd_60", TUpd_60, Sprache)
        TUpd_60a = Ubsx("TUpd_60a", TUpd_60a, Sprache)
        TUpd_60b = Ubsx("TUpd_60b", TUpd_60b, Sprache)
        TUpd_60c = Ubsx("TUpd_60c", TUpd_60c, Sprache)
        TUpd_60d = Ubsx("TUpd_60d", TUpd_60d, Sprache)
        TUpd_60e = Ubsx("TUpd_60e", TUpd_60e, Sprache)
        TUpd_60f = Ubsx("TUpd_60f", TUpd_60f, Sprache)
        TUpd_60g = Ubsx("TUpd_60g", TUpd_60g, Sprache)
        TUpd_60h = Ubsx("TUpd_60h", TUpd_60h, Sprache)
        TUpd_60i = Ubsx("TUpd_60i", TUpd_60i, Sprache)
        TUpd_60j = Ubsx("TUpd_60j", TUpd_60j, Sprache)

        TUpd_70 = Ubsx("TUpd_70", TUpd_70, Sprache)
        TIn_10 = Ubsx("TIn_10", TIn_10, Sprache)

        ' Many TSm captions are only a few characters long. A longer translation is taken as it
        ' stands, since Ubsx sets no length limit on the text between the carets.
        TSm_3 = Ubsx("TSm_3", TSm_3, Sprache)
        TSm_4 = Ubsx("TSm_4", TSm_4, Sprache)
        TSm_5 = Ubsx("TSm_5", TSm_5, Sprache)
        TSm_6 = Ubsx("TSm_6", TSm_6, Sprache)
        TSm_7 = Ubsx("TSm_7", TSm_7, Sprache)
        TSm_8 = Ubsx("TSm_8", TSm_8, Sprache)
        TSm_9 = Ubsx("TSm_9", TSm_9, Sprache)
        TSm_10 = Ubsx("TSm_10", TSm_10, Sprache)
        TSm_11 = Ubsx("TSm_11", TSm_11, Sprache)
        TSm_12 = Ubsx("TSm_12", TSm_12, Sprache)
        TSm_13 = Ubsx("TSm_13", TSm_13, Sprache)
        TSm_14 = Ubsx("TSm_14", TSm_14, Sprache)
        TSm_15 = Ubsx("TSm_15", TSm_15, Sprache)
        TSm_17a = Ubsx("TSm_17a", TSm_17a, Sprache)
        TSm_17b = Ubsx("TSm_17b", TSm_17b, Sprache)
        TSm_18a = Ubsx("TSm_18a", TSm_18a, Sprache)
        TSm_18b = Ubsx("TSm_18b", TSm_18b, Sprache)
        TSm_1a = Ubsx("TSm_1a", TSm_1a, Sprache)
        TSm_1b = Ubsx("TSm_1b", TSm_1b, Sprache)
        TSm_19 = Ubsx("TSm_19", TSm_19, Sprache)
        TSm_20 = Ubsx("TSm_20", TSm_20, Sprache)
        TSm_2a = Ubsx("TSm_2a", TSm_2a, Sprache)
        TSm_2b = Ubsx("TSm_2b", TSm_2b, Sprache)
        TSm_21a = Ubsx("TSm_21a", TSm_21a, Sprache)
        TSm_21b = Ubsx("TSm_21b", TSm_21b, Sprache)
        TSm_22 = Ubsx("TSm_22", TSm_22, Sprache)
        TSm_23a = Ubsx("TSm_23a", TSm_23a, Sprache)
        TSm_23b = Ubsx("TSm_23b", TSm_23b, Sprache)
        TSm_24a = Ubsx("TSm_24a", TSm_24a, Sprache)
        TSm_24b = Ubsx("TSm_24b", TSm_24b, Sprache)
        TSm_24c = Ubsx("TSm_24c", TSm_24c, Sprache)
        TSm_25a = Ubsx("TSm_25a", TSm_25a, Sprache)
        TSm_25b = Ubsx("TSm_25b", TSm_25b, Sprache)
        TSm_26a = Ubsx("TSm_26a", TSm_26a, Sprache)
        TSm_26b = Ubsx("TSm_26b", TSm_26b, Sprache)
        TSm_27 = Ubsx("TSm_27", TSm_27, Sprache)
        TSm_28 = Ubsx("TSm_28", TSm_28, Sprache)
        TSm_29a = Ubsx("TSm_29a", TSm_29a, Sprache)
        TSm_29b = Ubsx("TSm_29b", TSm_29b, Sprache)
        TSm_29c = Ubsx("TSm_29c", TSm_29c, Sprache)
        TSm_30a = Ubsx("TSm_30a", TSm_30a, Sprache)
        TSm_30b = Ubsx("TSm_30b", TSm_30b, Sprache)
        TSm_31a = Ubsx("TSm_31a", TSm_31a, Sprache)
        TSm_31b = Ubsx("TSm_31b", TSm_31b, Sprache)
        TSm_32 = Ubsx("TSm_32", TSm_32, Sprache)
        TSm_33 = Ubsx("TSm_33", TSm_33, Sprache)
        TSm_34 = Ubsx("TSm_34", TSm_34, Sprache)
        TSm_35 = Ubsx("TSm_35", TSm_35, Sprache)
        TSm_36a = Ubsx("TSm_36a", TSm_36a, Sprache)
        TSm_36b = Ubsx("TSm_36b", TSm_36b, Sprache)
        TSm_37a = Ubsx("TSm_37a", TSm_37a, Sprache)
        TSm_37b = Ubsx("TSm_37b", TSm_37b, Sprache)
        TSm_37c = Ubsx("TSm_37c", TSm_37c, Sprache)
        TSm_37d = Ubsx("TSm_37d", TSm_37d, Sprache)
        TSm_37e = Ubsx("TSm_37e", TSm_37e, Sprache)
        TSm_37f = Ubsx("TSm_37f", TSm_37f, Sprache)
        TSm_37g = Ubsx("TSm_37g", TSm_37g, Sprache)
        TSm_38a = Ubsx("TSm_38a", TSm_38a, Sprache)
        TSm_38b = Ubsx("TSm_38b", TSm_38b, Sprache)
        TSm_38c = Ubsx("TSm_38c", TSm_38c, Sprache)
        TSm_38d = Ubsx("TSm_38d", TSm_38d, Sprache)
        TSm_38e = Ubsx("TSm_38e", TSm_38e, Sprache)
        TSm_39a = Ubsx("TSm_39a", TSm_39a, Sprache)
        TSm_39b = Ubsx("TSm_39b", TSm_39b, Sprache)
        TSm_40a = Ubsx("TSm_40a", TSm_40a, Sprache)
        TSm_40b = Ubsx("TSm_40b", TSm_40b, Sprache)
        ' The keys "TSm_40c" to "TSm_40g" belong to the fields spelled "TSM_40c" to "TSM_40g".
        TSM_40c = Ubsx("TSm_40c", TSM_40c, Sprache)
        TSM_40d = Ubsx("TSm_40d", TSM_40d, Sprache)
        TSM_40e = Ubsx("TSm_40e", TSM_40e, Sprache)
        TSM_40f = Ubsx("TSm_40f", TSM_40f, Sprache)
        TSM_40g = Ubsx("TSm_40g", TSM_40g, Sprache)
        TSm_41 = Ubsx("TSm_41", TSm_41, Sprache)
        TSm_42 = Ubsx("TSm_42", TSm_42, Sprache)
        TSm_44 = Ubsx("TSm_44", TSm_44, Sprache)

        TSm_F1 = Ubsx("TSm_F1", TSm_F1, Sprache)
        TSm_F2 = Ubsx("TSm_F2", TSm_F2, Sprache)
        TSm_F3 = Ubsx("TSm_F3", TSm_F3, Sprache)
        TSm_F4 = Ubsx("TSm_F4", TSm_F4, Sprache)
        TSm_F5 = Ubsx("TSm_F5", TSm_F5, Sprache)
        TSm_F6 = Ubsx("TSm_F6", TSm_F6, Sprache)
        TSm_F7 = Ubsx("TSm_F7", TSm_F7, Sprache)

        TF1_StL = Ubsx("TF1_StL", TF1_StL, Sprache)
        TF1_StS = Ubsx("TF1_StS", TF1_StS, Sprache)
        TF1_SchS = Ubsx("TF1_SchS", TF1_SchS, Sprache)
        TF1_SchSL = Ubsx("TF1_SchSL", TF1_SchSL, Sprache)
        TF1_Grup = Ubsx("TF1_Grup", TF1_Grup, Sprache)
        TF1_GrupR = Ubsx("TF1_GrupR", TF1_GrupR, Sprache)
        TF1_Noz = Ubsx("TF1_Noz", TF1_Noz, Sprache)
        TF1_ZIW = Ubsx("TF1_ZIW", TF1_ZIW, Sprache)
        TF1_StrTr = Ubsx("TF1_StrTr", TF1_StrTr, Sprache)
        TF1_StrZTr = Ubsx("TF1_StrZTr", TF1_StrZTr, Sprache)
        TF1_Hlp = Ubsx("TF1_Hlp", TF1_Hlp, Sprache)
        TF1_Einst = Ubsx("TF1_Einst", TF1_Einst, Sprache)
        TF1_StrR = Ubsx("TF1_StrR", TF1_StrR, Sprache)
        TF1_StrE = Ubsx("TF1_StrE", TF1_StrE, Sprache)
        TF1_StpS = Ubsx("TF1_StpS", TF1_StpS, Sprache)
        TF1_StpR = Ubsx("TF1_StpR", TF1_StpR, Sprache)
        TF1_StpE = Ubsx("TF1_StpE", TF1_StpE, Sprache)
        TF1_IBapi = Ubsx("TF1_IBapi", TF1_IBapi, Sprache)
        TF1_SmMod = Ubsx("TF1_SmMod", TF1_SmMod, Sprache)
        TF1_OPR = Ubsx("TF1_OPR", TF1_OPR, Sprache)
        TF1_SE = Ubsx("TF1_SE", TF1_SE, Sprache)
        TF1_StAusw = Ubsx("TF1_StAusw", TF1_StAusw, Sprache)
        TF1_CKV = Ubsx("TF1_CKV", TF1_CKV, Sprache)
        TF1_CKVola = Ubsx("TF1_CKVola", TF1_CKVola, Sprache)
        TF1_COMBOTg = Ubsx("TF1_COMBOTg", TF1_COMBOTg, Sprache)
        TF1_CKBoerse = Ubsx("TF1_CKBoerse", TF1_CKBoerse, Sprache)
        TF1_CKHandelstag = Ubsx("TF1_CKHandelstag", TF1_CKHandelstag, Sprache)
        TF1_CKBasiswert = Ubsx("TF1_CKBasiswert", TF1_CKBasiswert, Sprache)
        TF1_Ordermodul = Ubsx("TF1_Ordermodul", TF1_Ordermodul, Sprache)
        TF1_Advisormodul = Ubsx("TF1_Advisormodul", TF1_Advisormodul, Sprache)
        TF1_Optimizermodul = Ubsx("TF1_Optimizermodul", TF1_Optimizermodul, Sprache)
        TF1_NeuSyn = Ubsx("TF1_NeuSyn", TF1_NeuSyn, Sprache)

        TSmd_SmTgclac = Ubsx("TSmd_SmTgclac", TSmd_SmTgclac, Sprache)
        Tsmd_Smsvt = Ubsx("Tsmd_Smsvt", Tsmd_Smsvt, Sprache)
        Tsmd_SmSaz = Ubsx("Tsmd_SmSaz", Tsmd_SmSaz, Sprache)
        Tsmd_SmFK = Ubsx("Tsmd_SmFK", Tsmd_SmFK, Sprache)
        Tsmd_SmVT = Ubsx("Tsmd_SmVT", Tsmd_SmVT, Sprache)
        Tsmd_SmabPr = Ubsx("Tsmd_SmabPr", Tsmd_SmabPr, Sprache)
        Tsmd_Smreset = Ubsx("Tsmd_Smreset", Tsmd_Smreset, Sprache)
        Tsmd_SmDaz = Ubsx("Tsmd_SmDaz", Tsmd_SmDaz, Sprache)
        Tsmd_SmSKE = Ubsx("Tsmd_SmSKE", Tsmd_SmSKE, Sprache)
        Tsmd_SmTgIVPr = Ubsx("Tsmd_SmTgIVPr", Tsmd_SmTgIVPr, Sprache)
        Tsmd_Sm3D = Ubsx("Tsmd_Sm3D", Tsmd_Sm3D, Sprache)
        Tsmd_SmKS = Ubsx("Tsmd_SmKS", Tsmd_SmKS, Sprache)
        Tsmd_Sm1F3F = Ubsx("Tsmd_Sm1F3F", Tsmd_Sm1F3F, Sprache)
        Tsmd_SmDA = Ubsx("Tsmd_SmDA", Tsmd_SmDA, Sprache)
        Tsmd_SmDB = Ubsx("Tsmd_SmDB", Tsmd_SmDB, Sprache)
        Tsmd_SmDC = Ubsx("Tsmd_SmDC", Tsmd_SmDC, Sprache)
        Tsmd_SmBr = Ubsx("Tsmd_SmBr", Tsmd_SmBr, Sprache)
        Tsmd_Smpmivd = Ubsx("Tsmd_Smpmivd", Tsmd_Smpmivd, Sprache)
        Tsmd_Smpmivu = Ubsx("Tsmd_Smpmivu", Tsmd_Smpmivu, Sprache)
        Tsmd_Smotm = Ubsx("Tsmd_Smotm", Tsmd_Smotm, Sprache)
        Tsmd_SmBCKo = Ubsx("Tsmd_SmBCKo", Tsmd_SmBCKo, Sprache)
        Tsmd_Smalldefault = Ubsx("Tsmd_Smalldefault", Tsmd_Smalldefault, Sprache)
        Tsmd_SmMMF = Ubsx("Tsmd_SmMMF", Tsmd_SmMMF, Sprache)
        Tsmd_SmZmgr = Ubsx("Tsmd_SmZmgr", Tsmd_SmZmgr, Sprache)
        Tsmd_SmZmkl = Ubsx("Tsmd_SmZmkl", Tsmd_SmZmkl, Sprache)

        TGSentw_GP4XI = Ubsx("TGSentw_GP4XI", TGSentw_GP4XI, Sprache)
        TGSentw_GP4Ske = Ubsx("TGSentw_GP4Ske", TGSentw_GP4Ske, Sprache)
        TGSentw_GP4Fk = Ubsx("TGSentw_GP4Fk", TGSentw_GP4Fk, Sprache)
        TGSentw_GP4Det = Ubsx("TGSentw_GP4Det", TGSentw_GP4Det, Sprache)
        TGSentw_GP4res = Ubsx("TGSentw_GP4res", TGSentw_GP4res, Sprache)
        TGSentw_GP4Lin = Ubsx("TGSentw_GP4Lin", TGSentw_GP4Lin, Sprache)
        TGSentw_GSeGtg = Ubsx("TGSentw_GSeGtg", TGSentw_GSeGtg, Sprache)
        TGSentw_GP3Tst = Ubsx("TGSentw_GP3Tst", TGSentw_GP3Tst, Sprache)
        TGSentw_GSeTscl = Ubsx("TGSentw_GSeTscl", TGSentw_GSeTscl, Sprache)
        TGSentw_GP2BPIVD = Ubsx("TGSentw_GP2BPIVD", TGSentw_GP2BPIVD, Sprache)
        TGSentw_GP9BLE = Ubsx("TGSentw_GP9BLE", TGSentw_GP9BLE, Sprache)
        TGSentw_GP9BEE = Ubsx("TGSentw_GP9BEE", TGSentw_GP9BEE, Sprache)
        TGSentw_GP9BEVf = Ubsx("TGSentw_GP9BEVf", TGSentw_GP9BEVf, Sprache)
        TGSentw_GP9BLVf = Ubsx("TGSentw_GP9BLVf", TGSentw_GP9BLVf, Sprache)
        TGSentw_GP9BGd = Ubsx("TGSentw_GP9BGd", TGSentw_GP9BGd, Sprache)
        TGSentw_GP9BSM = Ubsx("TGSentw_GP9BSM", TGSentw_GP9BSM, Sprache)
        TGSentw_GP9BArb = Ubsx("TGSentw_GP9BArb", TGSentw_GP9BArb, Sprache)
        TGSentw_GP9BSml = Ubsx("TGSentw_GP9BSml", TGSentw_GP9BSml, Sprache)
        TGSentw_GP9BGZg = Ubsx("TGSentw_GP9BGZg", TGSentw_GP9BGZg, Sprache)
        TGSentw_GP9BAPI = Ubsx("TGSentw_GP9BAPI", TGSentw_GP9BAPI, Sprache)
        TGSentw_GP9BAS = Ubsx("TGSentw_GP9BAS", TGSentw_GP9BAS, Sprache)
        TGSentw_GP9BGZk = Ubsx("TGSentw_GP9BGZk", TGSentw_GP9BGZk, Sprache)
        TGSentw_GP9BMov = Ubsx("TGSentw_GP9BMov", TGSentw_GP9BMov, Sprache)
        TGSentw_GP9BSns = Ubsx("TGSentw_GP9BSns", TGSentw_GP9BSns, Sprache)
        TGSentw_GP9BBer = Ubsx("TGSentw_GP9BBer", TGSentw_GP9BBer, Sprache)
        TGSentw_GP9BVtf = Ubsx("TGSentw_GP9BVtf", TGSentw_GP9BVtf, Sprache)
        TGSentw_GP9BSnl = Ubsx("TGSentw_GP9BSnl", TGSentw_GP9BSnl, Sprache)
        TGSentw_GP9BAW = Ubsx("TGSentw_GP9BAW", TGSentw_GP9BAW, Sprache)
        TGSentw_GP9B1 = Ubsx("TGSentw_GP9B1", TGSentw_GP9B1, Sprache)
        TGSentw_GP9B2 = Ubsx("TGSentw_GP9B2", TGSentw_GP9B2, Sprache)
        TGSentw_GP9BDiv = Ubsx("TGSentw_GP9BDiv", TGSentw_GP9BDiv, Sprache)
        TGSentw_GP9LDiv = Ubsx("TGSentw_GP9LDiv", TGSentw_GP9LDiv, Sprache)
        TGSentw_GP9LDivV = Ubsx("TGSentw_GP9LDivV", TGSentw_GP9LDivV, Sprache)
        TGSentw_GP9LNDivT = Ubsx("TGSentw_GP9LNDivT", TGSentw_GP9LNDivT, Sprache)
        TGSentw_GP9BGr = Ubsx("TGSentw_GP9BGr", TGSentw_GP9BGr, Sprache)
        TGSentw_GP9BWb = Ubsx("TGSentw_GP9BWb", TGSentw_GP9BWb, Sprache)
        TGSentw_GP9BDh = Ubsx("TGSentw_GP9BDh", TGSentw_GP9BDh, Sprache)
        TGSentw_GP9L1 = Ubsx("TGSentw_GP9L1", TGSentw_GP9L1, Sprache)
        TGSentw_GP9LDh = Ubsx("TGSentw_GP9LDh", TGSentw_GP9LDh, Sprache)
        TGSentw_GP9nOpt = Ubsx("TGSentw_GP9nOpt", TGSentw_GP9nOpt, Sprache)
        TGSentw_GP9A1 = Ubsx("TGSentw_GP9A1", TGSentw_GP9A1, Sprache)
        TGSentw_GP9A2 = Ubsx("TGSentw_GP9A2", TGSentw_GP9A2, Sprache)
        TGSentw_GP9A3 = Ubsx("TGSentw_GP9A3", TGSentw_GP9A3, Sprache)
        TGSentw_GP9A4 = Ubsx("TGSentw_GP9A4", TGSentw_GP9A4, Sprache)
        TGSentw_GP9Hiup = Ubsx("TGSentw_GP9Hiup", TGSentw_GP9Hiup, Sprache)
        TGSentw_GP9Hidn = Ubsx("TGSentw_GP9Hidn", TGSentw_GP9Hidn, Sprache)
        TGSentw_GP9HiDU = Ubsx("TGSentw_GP9HiDU", TGSentw_GP9HiDU, Sprache)
        TGSentw_GP5B1 = Ubsx("TGSentw_GP5B1", TGSentw_GP5B1, Sprache)
        TGSentw_GP5B2 = Ubsx("TGSentw_GP5B2", TGSentw_GP5B2, Sprache)
        TGSentw_GP5B3 = Ubsx("TGSentw_GP5B3", TGSentw_GP5B3, Sprache)
        TGSentw_GP6B1 = Ubsx("TGSentw_GP6B1", TGSentw_GP6B1, Sprache)
        TGSentw_GP6B2 = Ubsx("TGSentw_GP6B2", TGSentw_GP6B2, Sprache)
        TGSentw_GP6B3 = Ubsx("TGSentw_GP6B3", TGSentw_GP6B3, Sprache)
        TGSentw_GP6B4 = Ubsx("TGSentw_GP6B4", TGSentw_GP6B4, Sprache)
        TGSentw_GP7L14 = Ubsx("TGSentw_GP7L14", TGSentw_GP7L14, Sprache)
        TGSentw_GP7L15 = Ubsx("TGSentw_GP7L15", TGSentw_GP7L15, Sprache)
        TGSentw_CopyButton = Ubsx("TGSentw_CopyButton", TGSentw_CopyButton, Sprache)
        TGSentw_SaveImageButton = Ubsx("TGSentw_SaveImageButton", TGSentw_SaveImageButton, Sprache)
        TGSentw_IVSmileglaetten = Ubsx("TGSentw_IVSmileglaetten", TGSentw_IVSmileglaetten, Sprache)
        TGSentw_HTTPButton = Ubsx("TGSentw_HTTPButton", TGSentw_HTTPButton, Sprache)
        FrmCMBO_CMBRes = Ubsx("FrmCMBO_CMBRes", FrmCMBO_CMBRes, Sprache)
        FrmCMBO_CMBTB1 = Ubsx("FrmCMBO_CMBTB1", FrmCMBO_CMBTB1, Sprache)
        FrmCMBO_CMBSe = Ubsx("FrmCMBO_CMBSe", FrmCMBO_CMBSe, Sprache)
        FrmCMBO_CMBop = Ubsx("FrmCMBO_CMBop", FrmCMBO_CMBop, Sprache)
        FrmCMBO_CMBcl = Ubsx("FrmCMBO_CMBcl", FrmCMBO_CMBcl, Sprache)
        FrmCMBO_CBTypEp = Ubsx("FrmCMBO_CBTypEp", FrmCMBO_CBTypEp, Sprache)
        FrmCMBO_CBtypGp = Ubsx("FrmCMBO_CBtypGp", FrmCMBO_CBtypGp, Sprache)
        FrmCMBO_CBGsC = Ubsx("FrmCMBO_CBGsC", FrmCMBO_CBGsC, Sprache)
        FrmCMBO_CBGsaP = Ubsx("FrmCMBO_CBGsaP", FrmCMBO_CBGsaP, Sprache)
        FrmCMBO_CBGpaP = Ubsx("FrmCMBO_CBGpaP", FrmCMBO_CBGpaP, Sprache)
        FrmCMBO_RealtD = Ubsx("FrmCMBO_RealtD", FrmCMBO_RealtD, Sprache)
        FrmCMBO_SendOrd = Ubsx("FrmCMBO_SendOrd", FrmCMBO_SendOrd, Sprache)
        TAuwY = Ubsx("TAuwY", TAuwY, Sprache)
        TAuwY2 = Ubsx("TAuwY2", TAuwY2, Sprache)
        TAuwT1 = Ubsx("TAuwT1", TAuwT1, Sprache)
        TAuwT = Ubsx("TAuwT", TAuwT, Sprache)
        TAuwG = Ubsx("TAuwG", TAuwG, Sprache)
        TAuwV = Ubsx("TAuwV", TAuwV, Sprache)
        TAuwb = Ubsx("TAuwb", TAuwb, Sprache)
        TAuwVerf = Ubsx("TAuwVerf", TAuwVerf, Sprache)
        ' A translation of TAuwnG keeps the backslash-n pair only as two plain characters. Writing
        ' '#' instead puts a real vbCrLf into the field, which is a different value from the
        ' default.
        TAuwnG = Ubsx("TAuwnG", TAuwnG, Sprache)
        TAuwnV = Ubsx("TAuwnV", TAuwnV, Sprache)
        TAuwnI = Ubsx("TAuwnI", TAuwnI, Sprache)
        TAuwLSer_01 = Ubsx("TAuwLSer_01", TAuwLSer_01, Sprache)
        TAuwLser_02 = Ubsx("TAuwLser_02", TAuwLser_02, Sprache)

        TSA_10 = Ubsx("TSA_10", TSA_10, Sprache)
        TSA_11 = Ubsx("TSA_11", TSA_11, Sprache)
        TSA_12 = Ubsx("TSA_12", TSA_12, Sprache)
        TSA_20 = Ubsx("TSA_20", TSA_20, Sprache)
        TSA_21 = Ubsx("TSA_21", TSA_21, Sprache)
        TSA_22 = Ubsx("TSA_22", TSA_22, Sprache)
        TSA_23 = Ubsx("TSA_23", TSA_23, Sprache)
        TSA_24 = Ubsx("TSA_24", TSA_24, Sprache)
        TSA_25 = Ubsx("TSA_25", TSA_25, Sprache)
        TSA_26 = Ubsx("TSA_26", TSA_26, Sprache)
        TSA_27 = Ubsx("TSA_27", TSA_27, Sprache)
        TSA_28 = Ubsx("TSA_28", TSA_28, Sprache)
        TSA_29 = Ubsx("TSA_29", TSA_29, Sprache)
        TSA_30 = Ubsx("TSA_30", TSA_30, Sprache)
        TSA_31 = Ubsx("TSA_31", TSA_31, Sprache)
        TSA_32 = Ubsx("TSA_32", TSA_32, Sprache)
        TSA_33 = Ubsx("TSA_33", TSA_33, Sprache)
        TSA_34 = Ubsx("TSA_34", TSA_34, Sprache)
        TSA_35 = Ubsx("TSA_35", TSA_35, Sprache)
        TSA_36 = Ubsx("TSA_36", TSA_36, Sprache)
        TSA_50 = Ubsx("TSA_50", TSA_50, Sprache)
        TSA_51 = Ubsx("TSA_51", TSA_51, Sprache)
        TSA_52 = Ubsx("TSA_52", TSA_52, Sprache)
        TSA_53 = Ubsx("TSA_53", TSA_53, Sprache)
        TSA_60 = Ubsx("TSA_60", TSA_60, Sprache)
        TSA_61 = Ubsx("TSA_61", TSA_61, Sprache)
        TSA_62 = Ubsx("TSA_62", TSA_62, Sprache)
        ' This is the last lookup of a pass. After it Ubsfix returns, and on the first pass MLPA
        ' writes the gathered Fkgh1 to the report file.
        TSA_63 = Ubsx("TSA_63", TSA_63, Sprache)

    End Sub

End Module
