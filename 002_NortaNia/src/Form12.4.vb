' Fetches directory listings from a download server, picks out date-named data files that are not
' yet held locally, and downloads each one into a per-list folder under VLG, updating the status
' label and progress bar as it goes. ServerListe drives this flow: IaufrufU reads the listing,
' Berein drops dates already in LM and stores the rest in XM, AboKl builds a symbol list for the
' subscription downloads, and SWDld fetches each file either synchronously or asynchronously. The
' asynchronous path of SWDld shares wrtdld, bytesIn and bytesInalt with client_ProgressChanged,
' client_DownloadFileCompleted and TimerInt_Tick, and resets them before each download. IaufrufU
' reports its outcome only through the shared IVbf flag, so callers test IVbf right after each
' call. TestLizenz and VersVergl use the same fetch to check access and to compare a local version
' string with the server copy.
Imports System.IO
Imports System.Math
Imports System.Net
Imports System.Drawing.Color
Imports Ionic.Zip
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices
Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' x selects the list: "1" takes the branch driven by a dated index file, and any other value
    ''' reads that list's directory page. For "2", downloads are limited to dates up to DemoDt, and
    ''' for "10" each saved file is post-processed. The list display and F12Ausg run both before and
    ''' after the downloads.
    ''' </summary>
    Private Sub ServerListe(ByVal x As String)
        'Das Original dieser Funktion wurde als ServerListe() für DatHistServer Version 1.1 programmiert.
        'Es wurde auf OTracker 2.4  modifiziert.
        'OTracker 2.4 verwendet das Funktionsmuster von OTracker 1.9.6.9 für den Download
        '----------------------------------------------------------------------------------------------------------------------------
        Korrli(x)           'KORRIGIERE DEN LISTENINHALT
        ELEintrag(IORtn.Vali(x))  'Listenanzeige 
        F12Ausg()           'DEFAULT SICHERN
        Dim IC As Int32

        ' Stays empty except for list 2, where it adds TUpd_35c into the final status message.
        Dim AlleListen As String = ""
        Dim AktNr As Int32                   'Nr dieser Liste
        Dim AktNrS As String                 'Anlage 10.08.2014
        Dim ServAdr As String                 'Serveradresse
        Dim getString As String        'Servertext
        Dim Zserv() As String                'Servertext in Zeilen aufgesplittet   
        Dim Svt As String
        Dim ISecs As Int32
        Dim NdMMX As Int32

        Dim ZeiZ As String
        Dim SNmmx As String
        Dim Ndp As Int32
        Dim DRg As String

        Dim UKennung As String
        Dim SDatI As Int32                'Startdatums-Integer


        Dim ServLst() As String
        Dim NanzD As Int32

        Dim SaKnz As String
        Dim SAx As String
        Dim DatenNmr As String      'Liste der Dateien, die der Server enthält.
        Dim ZahlDtn, ZDtn As Int32
        Dim DatumX As String
        Dim ADomZ As String
        Dim Amarktph As String
        '
        If x <> "1" Then
            If x = "2" Then
                AlleListen = TUpd_35c
            End If
            ' The numeric list number indexes F12UPF for every later read and write of SL, SM, XM
            ' and AD.
            AktNr = IORtn.Vali(x)
            AktNrS = Trim(AktNr)                                        'ANLAGE 10.08.2014
            ' List 1 has its own folder name, and every other number n maps to FBRSE_n. ADomZ
            ' repeats the same mapping below for the download paths.
            If AktNrS = "1" Then
                ServAdr = VT_Dir & "/EUREX_1/DIRB.php"
            Else
                ServAdr = VT_Dir & "/FBRSE_" & AktNrS & "/DIRB.php"
            End If

            'Überprüfen der Internet-Verfügbarkeit über Abfrage von VGT (0 Bytes) 17.02.2014
            getString = IaufrufU(ServAdr)
            ' IaufrufU sets IVBF to "Fehler" on an exception, on a non-OK status or on a reply
            ' under 30 characters. Clearing SL marks the list as unusable, and the method returns
            ' before SM or XM are touched.
            If IVBF = "Fehler" Then
                F12UPF(AktNr).SL = ""       'Das Zusammenstellen der Liste verhindern.
                Exit Sub
            End If
            ' A reply shorter than 20 characters cannot hold even one file name, so it is treated
            ' the same way as a failed request.
            If getString.Length < 20 Then
                F12UPF(AktNr).SL = ""       'Das Zusammenstellen der Liste verhindern.
                Exit Sub
            End If
            ' Removing the list-item tags leaves one file name per line. Splitting on LF and then
            ' trimming also drops any trailing CR.
            getString = Replace(getString, "<li>", "")
            getString = Replace(getString, "</li>", "")
            Zserv = Split(getString, Chr(10))
            NdMMX = Zserv.Length - 1
            SNmmx = ""

            For ISecs = 0 To NdMMX
                Svt = Trim(Zserv(ISecs))
                ZeiZ = Mid(Svt, 1, 8)
                ' Reading the first eight characters as hexadecimal keeps their digit order, so a
                ' name starting 20140305 becomes &H20140305 and can be range-checked as a number.
                NdP = IORtn.Vali("&H" & ZeiZ)
                ' Only names whose first eight digits fall between 20000101 and 21001231 in this
                ' hex reading pass; any other line, such as leftover markup, is ignored.
                If NdP >= &H20000101 And NdP <= &H21001231 Then           '2.9.7
                    ' The full pattern is eight digits, an underscore, two characters, then
                    ' "ooo.dat", 18 characters in total. For example, "20140305_05ooo.dat" appends
                    ' "20140305," to SNmmx.
                    If Mid(Svt, 9, 1) = "_" Then
                        If Mid(Svt, 12, 7) = "ooo.dat" Then
                            If Svt.Length = 18 Then
                                SNmmx = SNmmx & ZeiZ & ","
                            End If
                        End If
                    End If
                End If
            Next
            ' SM now holds a comma-terminated list of the dates offered by the server; Berein
            ' turns it into XM.
            F12UPF(AktNr).SM = SNmmx

            'Ausschließen der schon vorhandenen Dateien
            Berein(AktNrS)                                                  'ANLAGE 10.08.2014

            ' The update code is the first two characters of AD. It is forced to "05" further down
            ' for lists 1 to 6 and 10.
            UKennung = Mid(F12UPF(AktNr).AD, 1, 2)                          'Updatekennung der Anwendung
            'ANLAGE 10.08.2014
            '      Hier wird festgestellt um welche Listengruppe es sich handelt.
            '      Der Suffix für die Downloaddateien wird ermittelt
            Dim Suffix As String
            ' Builds the file-name ending used for this list: list 10 gives "_10ooo.dat" and list
            ' 7 gives "_07ooo.dat", the same shape that the listing filter accepts.
            Suffix = "10"
            If AktNrS <> "10" Then
                Suffix = "0" & AktNrS
            End If
            Suffix = "_" & Suffix & "ooo.dat"
            '---------------------------------------------------------------------------


            ServLst = Split(F12UPF(AktNr).XM & ",,,", ",")
            NanzD = ServLst.Length - 1

            '1.9.1.5
            If AktNr = 1 Then
                ADomZ = "EUREX_1"
            Else
                ADomZ = "FBRSE_" & AktNrS
            End If
            ' These lists always use code "05", which means a plain file download with no symbol
            ' list.
            If AktNr = 1 Or AktNr = 2 Or AktNr = 3 Or AktNr = 4 Or AktNr = 5 Or AktNr = 6 Or AktNr = 10 Then
                UKennung = "05"
            End If

            ' Codes "01" to "04" fetch a symbol list sized by AboKl; any other code falls back to
            ' "05".
            If UKennung = "01" Or UKennung = "02" Or UKennung = "03" Or UKennung = "04" Then
                Amarktph = AboKl(ADomZ, UKennung)
            Else
                UKennung = "05"
            End If

            ' First pass only counts the valid eight-character dates, so the status label can show
            ' the total before any download starts.
            ZahlDtn = 0
            For IC = 0 To NanzD
                DatenNmr = ServLst(IC)
                If DatenNmr <> "" Then
                    If DatenNmr.Length = 8 Then
                        ZahlDtn = ZahlDtn + 1
                    End If
                End If
            Next
            ZDtn = 1

            For IC = 0 To NanzD
                DatenNmr = ServLst(IC)
                NDP = IORtn.Vali("&h" & DatenNmr)
                ' For list 2, dates whose hex value exceeds DemoDt are skipped; every other list
                ' downloads all remaining dates.
                If Not (x = "2" And NDP > DemoDt) Then
                    ' Rearranges the date name into day.month.year, e.g. "20140305" becomes
                    ' "05.03.2014".
                    DatumX = Mid(DatenNmr, 7, 2) & "." & Mid(DatenNmr, 5, 2) & "." & Mid(DatenNmr, 1, 4)
                    If DatenNmr <> "" Then
                        If DatenNmr.Length = 8 Then
                            DatenNmr = DatenNmr & Suffix

                            ' The server address joins folder and file with "/", while the local
                            ' path under VLG uses "\".
                            SaKnz = VT_Dir & ADomZ & "/" & DatenNmr
                            SAx = VLG & ADomZ & "\" & DatenNmr
                            Application.DoEvents()
                            ' The status shows the date, then the total count, then the running
                            ' number, e.g. "05.03.2014     12/3".
                            UPDATEEND.Text = DatumX & "     " & Trim(CStr(ZahlDtn)) & "/" & Trim(CStr(ZDtn))

                            ZDtn = ZDtn + 1
                            ' Code "05" downloads the dated file directly. Otherwise MARKTB.php is
                            ' asked for that date and the symbol list, and the reply is saved
                            ' under the same local name.
                            If UKennung = "05" Then
                                ' The third argument 0 means no session cookie header is added.
                                SWDld(SaKnz, SAx, 0)
                            Else
                                '1.9.1.5
                                SaKnz = VT_Dir & ADomZ & "/MARKTB.php?datum=" & Mid(DatenNmr, 1, 8) & "&symbols=" & Amarktph
                                SWDld(SaKnz, SAx, 0)
                                '---------

                            End If
                            ' Each pass of Replace skips past its own replacement, so overlapping
                            ' runs need several passes: ";-.;-.;" becomes ";;-.;" after one pass
                            ' and ";;;" after the second.
                            If x = "10" AndAlso File.Exists(SAx) Then
                                Dim Gdatei As String = My.Computer.FileSystem.ReadAllText(SAx)

                                Do While InStr(Gdatei, ";-.;") > 0
                                    Gdatei = Replace(Gdatei, ";-.;", ";;")
                                Loop
                                My.Computer.FileSystem.WriteAllText(SAx, Gdatei, False)
                            End If
                        End If
                    End If
                End If
            Next
        Else
            '************************************************************************************************************************************
            'DOWNLOADLISTE 1
            'Los gehts bin zum Skript DatHistB1.txt

            '-------------------------------------
            '************************************************************************************************************************************
            If F12UPF(1).SL = "" Then Exit Sub
            ' List 1 needs a start date in SL; without one nothing is fetched. The date index is
            ' read from DatHistB1.txt.
            ServAdr = VT_Dir & "/EUREX_1/DatHistB1.txt"
            getString = IaufrufU(ServAdr)
            If IVBF = "Fehler" Then F12UPF(1).SL = "" : Exit Sub
            If getString.Length < 20 Then F12UPF(1).SL = "" : Exit Sub

            Zserv = Split(getString, Chr(10))
            NdMMX = Zserv.Length - 1
            ' Only index lines whose hex value lies from the start date SDatI up to, but not
            ' including, AkDtI are kept.
            SDatI = DatStI(F12UPF(1).SL)
            SNmmx = ""
            For ISecs = 0 To NdMMX
                DRg = Zserv(ISecs)
                NdP = IORtn.Vali("&H" & DRg)
                If NdP >= SDatI And NdP < AkDtI Then
                    SNmmx = SNmmx & DRg & ","
                End If
            Next
            F12UPF(1).SM = SNmmx
            ' Removes dates already listed in LM for list 1 and writes the rest to XM.
            Berein("1")

            ServLst = Split(F12UPF(1).XM & ",,,", ",")
            NanzD = ServLst.Length - 1
            ZahlDtn = 0
            For IC = 0 To NanzD
                DatenNmr = ServLst(IC)
                If DatenNmr <> "" Then
                    If DatenNmr.Length = 8 Then
                        ZahlDtn = ZahlDtn + 1
                    End If
                End If
            Next
            ZDtn = 1
            For IC = 0 To NanzD
                DatenNmr = ServLst(IC)
                DatumX = Mid(DatenNmr, 7, 2) & "." & Mid(DatenNmr, 5, 2) & "." & Mid(DatenNmr, 1, 4)
                If DatenNmr <> "" Then
                    If DatenNmr.Length = 8 Then
                        Application.DoEvents()
                        ' Unlike the other branch, the second number here is the array position IC
                        ' + 1.
                        UPDATEEND.Text = DatumX & "     " & Trim(CStr(ZahlDtn)) & "/" & Trim(CStr(IC + 1))
                        SaKnz = Mid(DatenNmr, 7, 2) & "." & Mid(DatenNmr, 5, 2) & "." & Mid(DatenNmr, 1, 4)
                        ' SaKnz is in day.month.year form, so a date equal to AkDt is never
                        ' downloaded in this branch.
                        If SaKnz <> AkDt Then
                            ' The request URL adds the KMG and OHLC parts stored for list 1, plus
                            ' the start date.
                            ServAdr = BSBGB1 & "?EXCHANGE=DTB&INSTRUMENT=PAKET01" & F12UPF(1).KMG & F12UPF(1).OHLC & "&Startdate=" & SaKnz
                            SAx = VLG & "EUREX_1\" & DatenNmr & "_01ooo.dat"
                            ' ZDtn starts at 1, so only the first download passes Cooc = 1 and
                            ' adds the session cookie header. Setting it to 0 afterwards keeps
                            ' later calls from adding the header again.
                            SWDld(ServAdr, SAx, ZDtn)
                            ZDtn = 0                'Hier wird erkannt, dass es sich um die Einzeldatei- Wiederholung handelt
                        End If
                    End If
                End If
            Next
        End If
        ' Final status names the processed list; the display and saved defaults are refreshed
        ' again.
        UPDATEEND.Text = TUpd_35a & x & AlleListen & TUpd_35b 'Durchlauf Liste
        ELEintrag(IORtn.Vali(x))  'Listenanzeige
        F12Ausg()           'Default sichern
    End Sub


    ''' <summary>
    ''' Reads the ABOKunde.txt file in list folder Qh and returns its non-empty entries, trimmed,
    ''' upper-cased and joined with ";", limited to a count set by Asg. It returns an empty string
    ''' when the file is absent.
    ''' </summary>
    Private Function AboKl(Qh As String, Asg As String) As String
        Dim Kundenziel As String
        Dim Pgsb As String
        Dim ArrKu() As String
        Dim Zcnt, Nst As Int32

        Kundenziel = VLG & "\" & Qh & "\ABOKunde.txt"

        If Not File.Exists(Kundenziel) Then
            AboKl = ""
        Else
            Pgsb = My.Computer.FileSystem.ReadAllText(Kundenziel)
            CRLF(Pgsb)
            ' Each CR LF pair becomes a separator, so the file may list names one per line or
            ' separated by semicolons. The added semicolons only create empty entries, which the
            ' loop skips.
            Pgsb = Replace(Pgsb, Chr(13) & Chr(10), ";") & _
                        ";;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;" & _
                        ";;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;"
            ArrKu = Split(Pgsb, ";")
            Zcnt = ArrKu.Length - 1
            ' Default limits are 30, 50, 100 and 200 for codes "01" to "04". Folder FBRSE_8 uses
            ' 10, 20, 30 and 40 instead, and FBRSE_7 and FBRSE_9 repeat the defaults.
            If Asg = "01" Then
                Nst = 30
            End If
            If Asg = "02" Then
                Nst = 50
            End If
            If Asg = "03" Then
                Nst = 100
            End If
            If Asg = "04" Then
                Nst = 200
            End If
            If Qh = "FBRSE_7" Then
                If Asg = "01" Then
                    Nst = 30
                End If
                If Asg = "02" Then
                    Nst = 50
                End If
                If Asg = "03" Then
                    Nst = 100
                End If
                If Asg = "04" Then
                    Nst = 200
                End If
            End If
            If Qh = "FBRSE_8" Then
                If Asg = "01" Then
                    Nst = 10
                End If
                If Asg = "02" Then
                    Nst = 20
                End If
                If Asg = "03" Then
                    Nst = 30
                End If
                If Asg = "04" Then
                    Nst = 40
                End If

            End If
            If Qh = "FBRSE_9" Then
                If Asg = "01" Then
                    Nst = 30
                End If
                If Asg = "02" Then
                    Nst = 50
                End If
                If Asg = "03" Then
                    Nst = 100
                End If
                If Asg = "04" Then
                    Nst = 200
                End If

            End If

            ' iz counts entries plus one, so the loop stops right after the Nst-th entry; with Nst
            ' = 30, the 30th entry raises iz to 31 and ends the loop.
            Dim i, iz As Int32
            Dim Pgsb1 As String = ""
            iz = 1
            For i = 0 To Zcnt
                If Trim(ArrKu(i)) <> "" Then
                    If Pgsb1 <> "" Then
                        Pgsb1 = Pgsb1 & ";"
                    End If
                    Pgsb1 = Pgsb1 & Trim(UCase(ArrKu(i)))
                    iz = iz + 1
                    If iz > Nst Then
                        Exit For
                    End If
                End If
            Next

            AboKl = Pgsb1


        End If


    End Function
    ''' <summary>
    ''' Removes from SM every eight-character date that already occurs anywhere in the LM text and
    ''' stores the rest, comma-terminated, in XM. For example, SM "20140303,20140304," with LM
    ''' containing 20140303 gives XM "20140304,".
    ''' </summary>
    Private Sub Berein(x As String)         'DoubletteVerhinderung
        Dim Sx As Int32
        Dim diffList() As String
        Dim ILO, ILGR As Int32
        Dim DtGR As String
        Dim Dtx As String
        Dim sumList As String
        Sx = IORtn.Vali(x)
        ' Appending ",,," makes SM end in empty elements, which both loops skip.
        F12UPF(Sx).SM = F12UPF(Sx).SM & ",,,"
        diffList = Split(F12UPF(Sx).SM, ",")
        ILGR = diffList.Length - 1
        DtGR = F12UPF(Sx).LM

        For ILO = 0 To ILGR
            Dtx = diffList(ILO)
            If Dtx <> "" Then
                If Dtx.Length = 8 Then
                    ' This is a substring test on the whole LM string, not a match against
                    ' separate entries.
                    If InStr(DtGR, Dtx) > 0 Then
                        diffList(ILO) = ""
                    End If
                End If
            End If
        Next
        sumList = ""
        For ILO = 0 To ILGR
            Dtx = diffList(ILO)
            If Dtx <> "" Then
                sumList = sumList & Trim(Dtx) & ","
            End If
        Next
        F12UPF(Sx).XM = sumList
    End Sub '-----------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Fetches the text at TV_26S and returns "k" when the reply has at most 10 characters or IVbf
    ''' reports an error. It returns "o" when FPLNr does not occur anywhere in the text, and "a"
    ''' when it does.
    ''' </summary>
    Public Function TestLizenz(ByVal FPLNr As String) As Char
        'Funktion -----------------------------------------------------------------
        'Entscheidung, ob das Programm in der ZugangsName-Liste steht.
        'Wenn nicht, dann 'o'
        'Wenn ja, 'a'
        'Wenn fehlerhaftes Internet, dann 'k'.
        'Internetzugang zu Github
        '1.1.1    02-06-2020

        Dim LiNr, WL_Name As String
        LiNr = TV_26S
        WL_Name = Updabfr(LiNr)
        If Len(WL_Name) <= 10 Or IVbf = "Fehler" Then
            TestLizenz = "k" : Exit Function
        End If
        If InStr(WL_Name, FPLNr) <= 0 Then 'Lizenznummer ist nicht im ZugangsName-Text
            TestLizenz = "o" : Exit Function
        End If
        TestLizenz = "a"
    End Function
    ''' <summary>
    ''' Returns "o" when there is no local parameter file yet, after trying to download it, or when
    ''' the local file lacks two colons, after downloading it again. Returns "a" when the server
    ''' copy cannot be read or parsed, "o" when both version strings are equal, and "e" otherwise.
    ''' </summary>
    Public Function VersVergl() As Char
        'Funktion -----------------------------------------------------------------
        'Entscheidung, ob eine neue Programmversion vorhanden ist.
        'Wenn ja, dann 'e'.
        'Wenn die gleiche Version vorhanden ist, dann 'o'
        'Wenn die Internetverbindung fehlerhaft ist, dann 'a'
        'Internetzugang zu Github
        '1.1.1       

        Dim bx As String
        Dim X1t2, X1t, X2t As String
        Dim Ina, Inl, Ink As Int32
        Dim s2 As String

        'Download der Versionsdaten, die in der Datei 'vparam.otr' im Unterordner \Param auf dem Server stehen.
        If Not File.Exists(Tp_20) Then
            '14.05.2022 Erweiterung
            Try
                SWDld1(TV_15S, Tp_20)
            Catch ex As Exception

            End Try
            VersVergl = "o" : Exit Function
        End If

        X1t = ""
        X2t = ""

        'Die Versionszahl von LOKAL ermitteln            '
        Dim InFile As New System.IO.FileStream(Tp_20, FileMode.Open)
        Dim inStr1 As New System.IO.StreamReader(InFile)
        ' ReadToEnd takes the whole file in one pass, so the loop runs at most once.
        While inStr1.Peek <> -1
            X2t = inStr1.ReadToEnd
        End While
        inStr1.Close()
        InFile.Close()
        ' Checking for a second colon first makes sure the scanning loops below will find both
        ' separators before running past the text.
        If InStr(InStr(X2t, ":") + 1, X2t, ":") = 0 Then
            SWDld1(TV_15S, Tp_20)
            VersVergl = "o" : Exit Function
        End If
        ' The version is the text after the second colon, without leading spaces, up to CR, LF, a
        ' space or the end. For example, "A:B: 1.2.3" finds colons at 2 and 4, starts at 6 and
        ' returns "1.2.3".
        Ink = 0
        Do
            Ink = Ink + 1
        Loop Until Mid(X2t, Ink, 1) = ":"         'Datumtrenner 
        Do
            Ink = Ink + 1
        Loop Until Mid(X2t, Ink, 1) = ":"         'Uhrzeittrenner 
        Do
            Ink = Ink + 1  'Trennzeichen
        Loop Until Mid(X2t, Ink, 1) <> " "        'Beginn VersionString
        Ina = Ink
        Do
            Ink = Ink + 1
            s2 = Mid(X2t, Ink, 1)
        Loop Until s2 = Chr(13) Or s2 = Chr(10) Or s2 = " " Or s2 = ""     'Trennzeichen Ende VersionString
        Inl = Ink - 1
        X2t = Mid(X2t, Ina, Inl - Ina + 1)

        'Die Versionszahl von GITHUB ermitteln
        X1t2 = TV_15S
        bx = Updabfr(X1t2)      'Download der Version von GitHub. Datei Vparam.otr  
        ' A server reply under 20 characters, or one flagged as an error, counts as no connection.
        If Len(bx) < 20 Or IVbf = "Fehler" Then
            VersVergl = "a" : Exit Function
        End If

        'Die Versionszahl von GITHUB
        If InStr(InStr(bx, ":") + 1, bx, ":") = 0 Then
            VersVergl = "a" : Exit Function
        End If
        Ink = 0
        Do
            Ink = Ink + 1
        Loop Until Mid(bx, Ink, 1) = ":"         'Datumtrenner ein
        Do
            Ink = Ink + 1
        Loop Until Mid(bx, Ink, 1) = ":"         'Uhrzeittrenner      
        Do
            Ink = Ink + 1  'Trennzeichen
        Loop Until Mid(bx, Ink, 1) <> " "        'Beginn ZugriffsCode 
        Ina = Ink
        Do
            Ink = Ink + 1
            s2 = Mid(bx, Ink, 1)
        Loop Until s2 = Chr(13) Or s2 = Chr(10) Or s2 = " " Or s2 = ""     'Trennzeichen Ende Programmversionsstring
        Inl = Ink - 1
        X1t2 = Mid(bx, Ina, Inl - Ina + 1)
        ' The full server text is kept in SInfotext for use elsewhere.
        SInfotext = bx

        ' This is a plain string comparison, so any difference between the two strings, in either
        ' direction, gives "e".
        If X1t2 = X2t Then
            VersVergl = "o" : Exit Function
        End If
        VersVergl = "e" : Exit Function
    End Function
    ''' <summary>
    ''' Passes through IaufrufU's text and returns an empty string if the call throws. IVbf still
    ''' carries the status set by IaufrufU.
    ''' </summary>
    Private Function Updabfr(ByVal sts As String) As String
        'Funktion -------------------------------------------------------------------------
        'Überprüfung der Internet-Verfügbarkeit über Abfrage von VGT (5 Bytes) 17.02.2014
        Dim cvsx As String
        Try
            cvsx = IaufrufU(sts)
        Catch ex As Exception
            Updabfr = "" : Exit Function
        End Try
        Updabfr = cvsx
    End Function
    ''' <summary>
    ''' Performs a blocking GET request and returns the response body, or an empty string on
    ''' failure. IVbf is set to "Fehler" before the request, so any exception leaves it marking
    ''' failure. It becomes "o.k." only after a body of at least 30 characters has been read.
    ''' </summary>
    Public Function IaufrufU(ByVal adra As String) As String
        'Funktion -------------------------------------------------------------------
        'Ladet von einem vorgegebenen Server (adra) Ergebnisstring in die Variable getString
        Dim ldx As Long
        Dim wt As WebResponse
        Dim getString As String = ""
        Application.DoEvents()
        Try
            ' ServicePointManager settings are process-wide, so this forces TLS 1.2 for every
            ' later request in the program as well.
            ServicePointManager.Expect100Continue = True
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            IVbf = "Fehler"
            Dim sUrl As String = adra
            Dim wReq As WebRequest = WebRequest.Create(sUrl)
            wt = wReq.GetResponse
            wReq.Credentials = CredentialCache.DefaultCredentials
            ' Only the literal status description "OK" is accepted; any other description closes
            ' the response and reports failure.
            If (CType(wt, HttpWebResponse).StatusDescription = "OK") Then
                Dim responseStream As Stream = wt.GetResponseStream
                Dim iStream As New StreamReader(responseStream)
                getString = iStream.ReadToEnd
                ldx = Len(getString)
                iStream.Close()
                wt.Close()
                IVbf = "o.k."
                ' A short body is still returned to the caller but flagged as an error; callers
                ' apply their own length limits on top of this.
                If ldx < 30 Then
                    IVbf = "Fehler"
                End If  'Kein existierender Benutzer 
            Else
                IVbf = "Fehler"
                wt.Close()
            End If
        Catch We As System.Net.WebException
            IVbf = "Fehler"
        Catch ex As Exception
            IVbf = "Fehler"
        End Try
        Application.DoEvents()
        Return getString
    End Function
    ''' <summary>
    ''' Downloads Sadr to the file Ladr and returns "o" on success or TUpd_12 on failure. SynAsyn =
    ''' 0 selects a blocking download; any other value starts an asynchronous download and waits for
    ''' it in a loop. After the download, CopyProhibir and DbIndizierung.Indizieren are run on the
    ''' local file.
    ''' </summary>
    Private Function SWDld(ByVal Sadr As String, ByVal Ladr As String, ByVal Cooc As Int32) As String
        'Funktion -------------------------------------------------------------------------------------
        'Diese Funktion hdl. den Download             .
        'Sadr = Source-Adresse
        'Ladr = Lokale Adresse
        'Funktion "SWDld" --- Funktioniert asynchron mit Progress-Bar. Es wird die Timer-Funktion benötigt.
        'Diese Funktion ist eingebunden in die Funktion "SWDld(ByVal Sadr As String, ByVal Ladr As String) As String"
        'Übergabeparameter in einer Web-Adresse als String wie Strings
        'Synchron (nicht asynchron) (aus Programm ProgSync.vbp entnommen)
        Dim Fx As String = "o"
        If SynAsyn = 0 Then
            '------------------------------------------------------------------------------------------
            'hierhin kommt eine Synchrone Downloadfunktion von
            Try
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                LUHELPT.Font = New System.Drawing.Font("Arial", 10, FontStyle.Bold)
                LUHELPT.ForeColor = VHrt1
                LUHELPT.Text = "download active"
                Application.DoEvents()
                ' Cooc = 1 adds the SessionCookie header to freadx before the request.
                If Cooc = 1 Then freadx.Headers.Add("Cookie", SessionCookie)
                freadx.DownloadFile(Sadr, Ladr)
                '
                LUHELPT.Font = New System.Drawing.Font("Arial", 8.25, FontStyle.Regular)
                LUHELPT.ForeColor = Vsf
                LUHELPT.Text = "- - -"
                Application.DoEvents()
                ' In the blocking path, these follow-up steps sit inside the Try, so they run only
                ' after a successful download.
                CopyProhibir(Ladr)
                DbIndizierung.Indizieren(Ladr)
            Catch ex As Exception
                Fx = TUpd_12
            End Try

            SWDld = Fx : Exit Function
            '
        Else
            '-----------------------------------------------------------------------------------------
            'hierhin kommt eine asynchrone Downloadfunktion (SWDld) mit ProgressPar 
            wrtdld = "g"c                                               'Programmstatus "Daten werden aus.Internet geladen" 
            AddHandler freadx.DownloadProgressChanged, AddressOf client_ProgressChanged     'ProgressChanged-Routine wird aufgerufen.
            AddHandler freadx.DownloadFileCompleted, AddressOf client_DownloadFileCompleted 'DownloadCompleted-Routine wird aufgerufen.
            ' bytesInalt starts at -1, so the first timer tick counts as progress even if no bytes
            ' have arrived yet (0 > -1).
            bytesIn = 0
            bytesInalt = -1
            Try
                ServicePointManager.Expect100Continue = True
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                Application.DoEvents()
                If Cooc = 1 Then freadx.Headers.Add("Cookie", SessionCookie)
                freadx.DownloadFileAsync(New Uri(Sadr), Ladr)
            Catch ex1 As System.Net.HttpListenerException
                Fx = TUpd_12
            Catch ex As Exception
                Fx = TUpd_12
            End Try
            '--------------
            'Timerincr.start und decr.start
            TimerInt.Start()
            ' DoEvents lets the progress and completion events and the timer ticks run on this
            ' thread while the loop waits; each round sleeps 50 ms.
            Do
                Try
                    Application.DoEvents()
                Catch ex As Exception
                    Call System.Threading.Thread.Sleep(500)
                End Try
                System.Threading.Thread.Sleep(50)
            Loop Until wrtdld = "t"c Or wrtdld = "s"c Or Fx <> "o"
            'is wrtdld = "t" if internetconnection is broken
            'is wrtdld = "s" if download is successful completed
            TimerInt.Stop()
            ' The handlers are removed so the next asynchronous call does not attach them a second
            ' time.
            RemoveHandler freadx.DownloadProgressChanged, AddressOf client_ProgressChanged
            RemoveHandler freadx.DownloadFileCompleted, AddressOf client_DownloadFileCompleted
            '--------------
            CopyProhibir(Ladr)
            DbIndizierung.Indizieren(Ladr)
            SWDld = Fx : Exit Function
        End If
        '---------------------------------------------------------------------------------------------
    End Function
    ''' <summary>
    ''' Turns the received byte count into a percentage for ProgressBar1; for example, 512000 of
    ''' 1024000 bytes gives 50. When the total size is not known, the bar shows 0.
    ''' </summary>
    Public Sub client_ProgressChanged(ByVal sender As Object, _
                        ByVal e As System.Net.DownloadProgressChangedEventArgs)
        'Procedure wird aufgerufen, wenn sich der Fortschritt der Downloadfunktion verändert
        'Manuelle Auslösung der Prozedur: client_ProgressChanged(Nothing, Nothing) 'Manueller Aufruf ohne Parameter
        bytesIn = Long.Parse(e.BytesReceived.ToString)                     '
        Dim ci As Long = Long.Parse(e.TotalBytesToReceive.ToString)        '
        If ci > 0 Then
            totalbytes = CInt(ci)
            Dim percentage As Long = (bytesIn * 100) \ totalbytes          '
            ProgressBar1.Value = Integer.Parse(Math.Truncate(percentage).ToString)
        Else
            totalbytes = 0
            ProgressBar1.Value = 0
        End If

        ' Receiving all expected bytes ends the wait loop in SWDld even before the completion
        ' event fires.
        If totalbytes > 0 And bytesIn >= totalbytes Then
            wrtdld = "s"c
        End If
    End Sub

    Public Sub client_DownloadFileCompleted(ByVal sender As Object,
                   ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        ' The completion event also fires on errors or cancellation, and it ends the wait loop in
        ' the same way.
        wrtdld = "s"c                                                'wrtdld = "s" bedeutet: Download beendet 
    End Sub

    ''' <summary>
    ''' Works as a stall detector: if bytesIn has not grown since the previous tick, wrtdld becomes
    ''' "t" and SWDld stops waiting. The TimerInt interval therefore sets the timeout.
    ''' </summary>
    Private Sub TimerInt_Tick(sender As Object, e As EventArgs) Handles TimerInt.Tick
        'Timerdaten erhöhen oder verringern
        'LabelI und LabelD sind sichtbar geschaltet 
        If bytesIn > bytesInalt Then
            bytesInalt = bytesIn                                    'Tanspeichern des bisher höchsten Wertes
        Else
            wrtdld = "t"c
        End If
        '
    End Sub

    ''' <summary>
    ''' Shows unzip progress as a percentage on ProgressBar1, updating only when both byte counts
    ''' are positive; e.g. 300 of 1200 bytes gives 25.
    ''' </summary>
    Private Sub MyextractProgress(ByVal sender As Object,
          ByVal e As ExtractProgressEventArgs)
        'Procedure wird aufgerufen, wenn sich der Fortschritt beim Entpacken verändert
        Dim bytesTransferred As Long
        Dim totalBytesToTransfer As Long
        Dim percentage As Long
        bytesTransferred = e.BytesTransferred
        totalBytesToTransfer = e.TotalBytesToTransfer
        If bytesTransferred > 0 AndAlso totalBytesToTransfer > 0 Then
            percentage = bytesTransferred * 100 \ totalBytesToTransfer
            ProgressBar1.Value = percentage
        End If
    End Sub
    ''' <summary>
    ''' Downloads Ser to Ziel with a new WebClient and returns "o" on success or "e" on any
    ''' exception, disposing the client in both cases.
    ''' </summary>
    Public Function SWDld1(ByVal Ser As String, ByVal Ziel As String) As String
        'Funktion -------------------------------------------------------------------------------------
        'Das ist eine synchrone Downloadfunktion, die einen plötzlichen Programmabort
        'verhindert und bei fehlerhafter Datenverbindung den Fehlercode 'e' zurückgibt.
        'Diese Funktion wird überall da eingesetzt, wo während des Programmablaufs während des Downloads 
        'keine Bildschirmanzeige erfolgt und wo das Einlesen der Resultate synchron, nacheinander erfolgen sollen.
        'Sie wird daher für das Laden kleinerer Dateien verwendet. 
        'Version: OTracker 1.5.2.6
        'Weitergabe ----- Programm Form1.vb --- SWDld1( sourcelocation,  targetlocation) wird verwendet.
        'Datum 05.05.2017
        Dim wc As New System.Net.WebClient
        Try
            ServicePointManager.Expect100Continue = True
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            wc.DownloadFile(Ser, Ziel)
        Catch ex As Exception
            wc.Dispose()
            Return "e"
        End Try
        wc.Dispose()
        Return "o"
    End Function
    ''' <summary>
    ''' One handler serves all ten input fields. It saves the defaults first, does nothing while
    ''' SAbruf is "a", and otherwise clears the clicked field and sets its colour to Vfbr. The field
    ''' is identified by its control name.
    ''' </summary>
    Private Sub F12U1_Click(sender As Object, e As EventArgs) Handles F12U1.Click,
            F12U2.Click, F12U3.Click, F12U4.Click, F12U5.Click, F12U6.Click, F12U7.Click, F12U8.Click,
            F12U9.Click, F12U10.Click
        'Dateinamen eingeben
        F12Ausg()
        If SAbruf = "a" Then Exit Sub
        Dim objName As String = sender.name.ToString
        If objName = "F12U1" Then
            Me.F12U1.Text = "" : F12U1.ForeColor = Vfbr
            Exit Sub
        End If
        If objName = "F12U2" Then
            Me.F12U2.Text = "" : F12U2.ForeColor = Vfbr
            Exit Sub
        End If
        If objName = "F12U3" Then
            Me.F12U3.Text = "" : F12U3.ForeColor = Vfbr
            Exit Sub
        End If
        If objName = "F12U4" Then
            Me.F12U4.Text = "" : F12U4.ForeColor = Vfbr
            Exit Sub
        End If
        If objName = "F12U5" Then
            Me.F12U5.Text = "" : F12U5.ForeColor = Vfbr
            Exit Sub
        End If
        If objName = "F12U6" Then
            Me.F12U6.Text = "" : F12U6.ForeColor = Vfbr
            Exit Sub
        End If
        If objName = "F12U7" Then
            Me.F12U7.Text = "" : F12U7.ForeColor = Vfbr
            Exit Sub
        End If
        If objName = "F12U8" Then
            Me.F12U8.Text = "" : F12U8.ForeColor = Vfbr
            Exit Sub
        End If
        If objName = "F12U9" Then
            Me.F12U9.Text = "" : F12U9.ForeColor = Vfbr
            Exit Sub
        End If
        If objName = "F12U10" Then
            Me.F12U10.Text = "" : F12U10.ForeColor = Vfbr
            Exit Sub
        End If
    End Sub
End Class
