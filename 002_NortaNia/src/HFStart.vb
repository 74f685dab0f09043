Imports System.Windows.Forms.Application
Imports System.Data.OleDb
Imports System.Globalization
Imports System.Threading
Imports System.IO

Imports OTDatabaseModuleT
''' <summary>
''' Startup form and main menu. Load prepares paths, settings, license state and window layout;
''' FormClosing writes them back. Several routines share plain-text files: the settings file Tp_40
''' with its checksum file Tp_40a, the slot list Tp_19a, and one layout file per slot under Tp_45.
''' Readers and writers of each file must agree on line order and prefixes.
''' </summary>
Public Class HFStart

    ''' <summary>
    ''' Language index chosen in the first-install dialog of Erstinst (1 to 5). It stays 0 when that
    ''' dialog is not shown. Load copies it into F9ESprI only when it is above 0, so a fresh choice
    ''' overrides the stored language.
    ''' </summary>
    Dim SprwEi As Integer = 0
    ''' <summary>
    ''' Fade-in factor for THFSt_Tick. It starts at 1.0 and is multiplied by 1.01 per tick, and
    ''' opacity is einbl minus 1. Any value above 2 marks the fade as finished, so the next tick
    ''' stops the timer.
    ''' </summary>
    Dim einbl As Single = 1.0
    ''' <summary>
    ''' Constant XORed with the numeric value of FPlvgt to form the key for the numeric settings
    ''' lines. setles and settingsstore both build the key this way; if either changes, every stored
    ''' number reads back as a different value.
    ''' </summary>
    Dim Verschl As Integer = &HE3AD472
    ''' <summary>
    ''' True only between MouseDown and MouseUp on the form surface. MouseMove moves the window only
    ''' while it is set.
    ''' </summary>
    Private FensterBewegen As Boolean = False
    ''' <summary>
    ''' Cursor position inside the form at MouseDown. Keeping it lets the window follow the cursor
    ''' with the same grab offset instead of jumping its corner to the cursor.
    ''' </summary>
    Private differencePoint As Point = New Point

    ''' <summary>
    ''' The public Image fields are filled once by DPIAnp with DPI-scaled copies of the resources,
    ''' for this form and any other code that reads them. Hover handlers swap between pairs such as
    ''' C1R/C2R, so each field must be set before its control can raise MouseEnter.
    ''' </summary>
    Public C1R As Image
    Public C2R As Image
    Public M1R As Image
    Public M2R As Image
    Public A1R As Image
    Public A2R As Image
    Public A3R As Image
    Public A4R As Image
    Public B1R As Image
    Public B2R As Image
    Public B3R As Image
    Public B4R As Image
    Public wleeraR As Image
    Public CLenterR As Image
    Public CLleaveR As Image
    Public BUdnR As Image
    Public BUdgoR As Image
    Public BUdhoR As Image
    Public C1F5R As Image
    Public C2F5R As Image
    Public Form1BackR As Image
    Public Trade_Button_F1_hooverR As Image
    Public Trade_Button_F1_normalR As Image
    Public Trade_Button_F1_aktivR As Image
    Public Trade_Button_F1_inaktivR As Image
    Public SR99 As Image
    Public S1R99 As Image
    Public Markt1R As Image
    Public Markt2R As Image
    Public cblueR As Image
    Public SumR As Image
    Public Sum1R As Image
    Public DeltaR As Image
    Public Smile_F1_NormalR As Image
    Public Smile_F1_HooverR As Image
    Public File_Back2R As Image
    Public up1R As Image
    Public up2R As Image
    Public down1R As Image
    Public down2R As Image
    Public Kopfz1_bR As Image
    Public Kopfz2_bR As Image
    Public Kopfz1_b_enR As Image
    Public Kopfz2_b_enR As Image
    Public OKUEdR As Image
    Public OKUEd_enR As Image
    Public Basisz_gbR As Image
    Public Basisz_gb_enR As Image
    Public VBBaR As Image
    Public VBBhR As Image
    Public VBBsR As Image
    Public VodsR As Image
    Public VodgR As Image
    Public VodhR As Image
    Public AuslgoR As Image
    Public AuslstopR As Image
    Public AuslhooverR As Image
    Public COMBOstopR As Image
    Public COMBOgoR As Image
    Public COMBOhooverR As Image
    Public SmT_normalR As Image
    Public SMT_inaktivR As Image
    Public SMT_aktivR As Image
    Public SMT_hooverR As Image
    Public GSeGiR As Image
    Public GSeGhR As Image
    Public GSeGuR As Image
    Public GSeGaR As Image
    Public GSeGA1hR As Image
    Public GSeGB2hR As Image
    Public GSeGC3hR As Image
    Public GSeGD4hR As Image
    Public GSeGA1aR As Image
    Public GSeGB2aR As Image
    Public GSeGC3aR As Image
    Public GSeGD4aR As Image
    Public GSeGA1iR As Image
    Public GSeGB2iR As Image
    Public GSeGC3iR As Image
    Public GSeGD4iR As Image
    Public GSeThR As Image
    Public GSeTuR As Image
    Public GSeTaR As Image
    Public GSeTiR As Image
    Public up1aR As Image
    Public up1bR As Image
    Public down1aR As Image
    Public down1bR As Image
    Public HgPGinfo_1R As Image
    Public NnormhR As Image
    Public NmaxhR As Image
    Private hhh As Image

    Private Sub HFStart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim RegPFxx As String = ""
        Dim sea As Char
        Dim Platte As String
        Dim DPBnX As String

        ' DPISkF must be computed before DPIAnp, because every ResizeImage call inside DPIAnp
        ' reads it.
        DIPFktBerechnen()
        DPIAnp()

        FrmCMBO.OrderDateiLoeschen()


        ' FPlvgt is read first because setles and settingsstore derive their XOR key from it, and
        ' the license checks below compare it with the stored RegFPNr.
        FPlvgt = FPNrlesb()
        ' The window is placed at 100/50 straight away, then XHFStart/YHFStart are cleared to 0.
        ' That lets the check after Loadwindow tell whether a stored position was actually
        ' restored.
        XHFStart = 100
        YHFStart = 50
        Me.Left = XHFStart
        Me.Top = YHFStart
        XHFStart = 0
        YHFStart = 0


        CopyBegDat = 539103509


        ' Only the first character of the executable's folder is used, as a drive letter.
        EgnPfd = System.IO.Path.GetDirectoryName(Application.ExecutablePath)
        Platte = Mid(EgnPfd, 1, 1)
        RegPFxx = Platte & ":"
        ' Only the letters A to K count as a drive. For an executable under "D:\x", Platte is "D"
        ' and RegPFxx becomes "D:". A path that starts with a backslash or any other character
        ' leaves RegPFxx empty, so all paths below stay without a drive prefix.
        If Platte = "A" Or Platte = "B" Or Platte = "C" Or Platte = "D" Or Platte = "E" Or
               Platte = "F" Or Platte = "G" Or Platte = "H" Or Platte = "I" Or Platte = "J" Or Platte = "K" Then
            RegPFxx = Platte & ":"
        Else
            RegPFxx = ""
        End If

        ' EFxq keeps the same prefix for later calls such as BrbDb and UpdSCdel, which need the
        ' install drive after Load has finished.
        EFxq = RegPFxx
        ' The Erstinst shown here returns "V" when the install folder exists and "N" after
        ' creating it. The "F" branch skips every remaining startup step.
        sea = Erstinst(RegPFxx)
        If sea = "F" Then   'Fehler
        Else
            ' Each Tp_ path and both BPfad paths get the drive prefix exactly once. If this block
            ' ran a second time the prefix would be doubled, so Load must run only once per
            ' process.
            Tp_10 = RegPFxx & Tp_10
            VLG = Tp_10
            Tp_11 = RegPFxx & Tp_11
            Tp_12 = RegPFxx & Tp_12
            Tp_13 = RegPFxx & Tp_13
            Tp_14 = RegPFxx & Tp_14
            Tp_15 = RegPFxx & Tp_15
            Tp_15a = RegPFxx & Tp_15a
            Tp_15b = RegPFxx & Tp_15b
            Tp_16 = RegPFxx & Tp_16
            Tp_16a = RegPFxx & Tp_16a
            Tp_16b = RegPFxx & Tp_16b
            Tp_16X = RegPFxx & Tp_16X
            Tp_19 = RegPFxx & Tp_19
            Tp_19a = RegPFxx & Tp_19a
            Tp_20 = RegPFxx & Tp_20
            Tp_20T = RegPFxx & Tp_20T
            Tp_21I = RegPFxx & Tp_21I
            Tp_25a = RegPFxx & Tp_25a
            Tp_25b = RegPFxx & Tp_25b
            Tp_25c = RegPFxx & Tp_25c
            Tp_27 = RegPFxx & Tp_27
            Tp_28 = RegPFxx & Tp_28
            Tp_28a = RegPFxx & Tp_28a
            Tp_29 = RegPFxx & Tp_29
            Tp_40 = RegPFxx & Tp_40
            Tp_40a = RegPFxx & Tp_40a
            Tp_45 = RegPFxx & Tp_45
            Tp_46 = RegPFxx & Tp_46
            Tp_47 = RegPFxx & Tp_47
            Tp_50 = RegPFxx & Tp_50
            Tp_51 = RegPFxx & Tp_51
            BPfadld = RegPFxx & BPfadld
            BPfadsp = RegPFxx & BPfadsp

            ' PrevInstance returns 0 only for the first running copy of this executable. That copy
            ' resets the slot file so all nine slots are free, clearing claims left by copies that
            ' never closed. Later copies keep the existing claims so they receive a different
            ' slot.
            If PrevInstance() = 0 Then
                WindGrndinit("0")
            End If

            ' The slot number claimed in Tp_19a is shown in the label and the title. It is also
            ' the index of the layout file that Loadwindow reads and that FormClosing writes back.
            AnzOTs = AnzOtserh()
            Zllbl.Text = AnzOTs
            Me.Text = AnzOTs & "  " & Me.Text

            ' Settings must be loaded before the checksum test, the language choice and the
            ' license checks below, because all three read globals that setles fills.
            setles()

            ' UntRelD("r") compares a checksum of the settings file with the copy kept in Tp_40a.
            ' Results "b", "c" and "m" (companion file present with a short settings file,
            ' companion file missing or unreadable, or values differing) reset the license type to
            ' "_". Results "r" and "a" leave it unchanged.
            Dim RelErg As Char = UntRelD("r")
            If RelErg = "r"c Then
                'OK
            ElseIf RelErg = "a"c Then
                'OK
            ElseIf RelErg = "b"c Then
                RegKfA = "_"
            ElseIf RelErg = "c"c Then
                RegKfA = "_"
            ElseIf RelErg = "m"c Then
                RegKfA = "_"
            End If
            ' A language picked during a fresh install overrides the one read from the settings
            ' file.
            If SprwEi > 0 Then F9ESprI = SprwEi

            ' On a fresh install the data path starts at the drive prefix instead of the default
            ' that setles wrote.
            If sea = "N" Then   'NEU
                TEPfDb = RegPFxx
            End If

            ' setles masks F9ESprI to 0 to 15, so values 0 and 7 to 15 skip MLPA and leave the
            ' current language.
            If F9ESprI >= 1 And F9ESprI <= 6 Then
                MLPA(F9ESprI)
            End If

            ' When TestLizenz returns "a", the settings file is deleted, a message is shown and
            ' End stops the process at once. End does not raise FormClosing, so settingsstore
            ' cannot write Tp_40 back afterwards.
            If Form12.TestLizenz(FPlvgt) = "a" Then
                If File.Exists(Tp_40) Then My.Computer.FileSystem.DeleteFile(Tp_40)
                Msgbtxt = TL_00
                StepMsg.StepMsgT()
                End
            End If

            ' The license type read from the settings is kept only when the number stored in the
            ' file equals the FPlvgt read at this start and differs from the placeholder compared
            ' here; otherwise it falls back to "_". RegFPNr is read back through Hex, which drops
            ' leading zeros, so it only matches when the two strings have the same form.
            If FPlvgt = RegFPNr And FPlvgt <> "00000000" Then
                'bleibt in RegKfA
            Else
                RegKfA = "_"
            End If
            ' The German culture is set before any date or number formatting. From here on, Format
            ' writes a comma as the decimal separator; UntJinz relies on this and UntJinza turns
            ' the comma back into a period.
            Dim cultureInfo As CultureInfo = New CultureInfo("de-DE")
            System.Threading.Thread.CurrentThread.CurrentCulture = cultureInfo
            ' RegaDatum is today's value as returned by HtDat. RegaDatum2 and DemoDt are derived
            ' from it through DtneE with offsets of 2 and -30.
            RegaDatum = HtDat()
            RegaDatum2 = DtneE(RegaDatum, 2)
            DemoDt = DtneE(RegaDatum, -30)

            ' Only the side effect of PVerl is used here: for license types P and T it queries the
            ' server and updates RegAbfs. Its return code is discarded.
            PVerl(RegKNr)
            If RegKfA = "P" Or RegKfA = "T" Then
                Dim PVerlDate = RegAbfs
            End If

            ' "n" remains the registration result for a fresh install; only an existing
            ' installation asks Registrierung.SWRegueb.
            RegistrierungsErgebnis = "n"
            If sea = "V" Then       'VORH
                RegistrierungsErgebnis = Registrierung.SWRegueb()   'Akt ergebn 
            End If

            Me.Left = 100
            Me.Top = 50

            ' The version comparison runs only for an existing installation. Any exception it
            ' throws is swallowed so that a failed check does not stop startup.
            If sea = "V" Then       'VORH
                Try
                    If Form12.VersVergl() = "e" Then
                        Msgbtxt = TUpd_10c
                        StepMsg.StepMsgT()
                    End If
                Catch ex As Exception
                End Try
            End If

            UpdSCdel(TEPfDb, EFxq)
            UpdBdt(TEPfDb, RegPFxx)
            ' Loadwindow may set XHFStart/YHFStart from the layout file of this slot. Values it
            ' rejects leave both at the 0 set earlier.
            Loadwindow(AnzOTs) ' Mit Nr

            ' Both still 0 means no usable stored position, so the default 150/50 is used.
            If XHFStart = 0 And YHFStart = 0 Then
                XHFStart = 150          '20 / 50
                YHFStart = 50           'sonst von mybackground aus
            End If
            ' Stored positions outside these bounds fall back to the default. For example, a
            ' stored X of -800 or 30500 is replaced by 150/50.
            If XHFStart < -700 Or XHFStart > 30000 Or YHFStart <= -400 Or YHFStart > 6000 Then    'left   20  70
                XHFStart = 150
                YHFStart = 50
            End If

            Me.Left = XHFStart
            Me.Top = YHFStart

            ZTLoesch("d")       'lösch aller Zeitfiles
            ' Label texts are set only here, after the language was applied above.
            HFStartButtonsinit()

            KuSpLgErst()

            ' The customer number sent is FPlvgt for license type "D" and RegKNr otherwise. The
            ' fields are separated by three spaces, and the call is made only when
            ' Kundenaktivitaet returns a positive value for RegKNr read as hex.
            Dim linkSt As String = "http://service.example/cgixbin/vdmnr.php?knx="
            Dim KndNr As String = ""
            If RegKfA = "D" Then
                KndNr = FPlvgt
            Else
                KndNr = RegKNr
            End If
            linkSt = linkSt & KndNr & "   " & RegKfA & "   " & FPlvgt & "   "
            Dim linkKdAkti As Int16 = Kundenaktivitaet(Vali("&H" + RegKNr))
            If linkKdAkti > 0 Then PIaufruf(linkSt)             'für Kundenerfassung, Newsletter etc.

            WiInfotextEinblenden()

            ' Opacity is set to 0 right after the timer starts, and each tick then raises it.
            ' Because 1.01^70 is about 2.007, the fade takes about 70 ticks, which is at least 350
            ' ms at the 5 ms interval.
            Me.Refresh()
            THFSt.Interval = 5
            THFSt.Start()
            Opacity = 0

        End If

    End Sub

    ''' <summary>
    ''' Fetches an info block and shows it in WiInfoText only when its leading id is new. The id is
    ''' the first eight characters read as hex and must lie within the two bounds. The block is
    ''' written to Tp_20T before it is shown, so the next start finds the same id there and skips
    ''' the window.
    ''' </summary>
    Private Sub WiInfotextEinblenden()
        Dim bid10K As Integer
        Dim fileK As Integer

        Dim ErhstBlck As String = OHLCextEinholen.Intvb(TV_15T)
        ' A fetch that returned "FEHLER", or whose first eight characters do not form a hex value
        ' within the bounds, shows nothing and leaves Tp_20T unchanged.
        If ErhstBlck <> "FEHLER" Then
            Dim bid10NS As String = Mid(ErhstBlck, 1, 8)
            bid10K = Vali("&H" + bid10NS)
            If bid10K >= &H20100101 And bid10K <= &H20501231 Then
                If File.Exists(Tp_20T) Then     'Infotext schon da
                    Dim fileNS As String = Mid(My.Computer.FileSystem.ReadAllText(Tp_20T), 1, 8)
                    fileK = Vali("&H" + fileNS)
                    If fileK >= &H20100101 And fileK <= &H20501231 Then
                        ' An existing Tp_20T whose stored id is outside the bounds counts as
                        ' different, so the new block replaces it.
                        If bid10K = fileK Then Exit Sub     'gleicher Datensatz
                    End If
                End If
                'Anzeige Infotext
                My.Computer.FileSystem.WriteAllText(Tp_20T, ErhstBlck, False)
                WiInfoText.Show()
                WiInfoText.WiText.Text = ErhstBlck
                WiInfoText.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the customer logo. KdNrBand = 0 hides the control; otherwise the default image Bildd is
    ''' shown and the MouseEnter/MouseLeave handlers below swap it with Bildh.
    ''' </summary>
    Private Sub KuSpLgErst()
        Dim KdaN As KdNrSpz = KdspzfL()
        If KdaN.KdNrBand = 0 Then
            KdSpLg.Visible = False
        Else
            KdSpLg.Image = KdaN.Bildd
        End If

    End Sub

    ''' <summary>
    ''' Public, so it can be called again after the TEB_ strings change; it only copies them into
    ''' the eight menu labels.
    ''' </summary>
    Public Sub HFStartButtonsinit()
        LHFA1.Text = TEB_A1
        LHFA2.Text = TEB_A2a
        LHFA3.Text = TEB_A3
        LHFA4.Text = TEB_A4
        LHFB1.Text = TEB_B1
        LHFB2.Text = TEB_B2
        LHFB3.Text = TEB_B3
        LHFB4.Text = TEB_B4
    End Sub

    ''' <summary>
    ''' Order on close: settings first (settingsstore also refreshes the checksum in Tp_40a), then
    ''' the API disconnect, then the slot is freed and the layout is written under that same slot
    ''' number. Storewindow is called with AnzOTs, which is at least 1 here, so it writes a file
    ''' instead of taking the delete-all path reserved for 0.
    ''' </summary>
    Private Sub HFStart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        settingsstore()

        Eingabe("K", 0, "API", "TRENNEN", "")
        AnzOtsern()
        Storewindow(AnzOTs)
        If Straktiv = "a" Then
            ' DoEvents lets pending window messages be handled before each open child form is
            ' closed. Each child is closed only when its flag shows it is open.
            DoEvents()
            fmStrategie.Close()
        End If
        If PellaniaInfo = "a" Then
            DoEvents()
            Form11.Close()
        End If
        If Registraktiv = "a" Then
            DoEvents()
            Registrierung.Close()
        End If
        If Downlaktiv = "a" Then
            DoEvents()
            Download10.Close()      '10.02
        End If
        If Updateaktiv = "a" Then
            DoEvents()
            Form12.Close()
        End If


    End Sub

    ''' <summary>
    ''' Ends the fade by stopping and disposing the timer on the first tick after einbl has passed
    ''' 2. Setting einbl to 3 on the last fade step makes that next tick take this exit.
    ''' </summary>
    Private Sub THFSt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles THFSt.Tick
        If einbl > 2.0 Then
            THFSt.Interval = 10000
            THFSt.Stop()
            THFSt.Dispose()
            einbl = 3.0
            Exit Sub
        End If
        ' Worked example: the first tick gives einbl 1.01 and opacity 0.01. Once einbl reaches 2,
        ' opacity is fixed at exactly 1 instead of a value slightly above it.
        einbl = einbl * 1.01F
        If einbl >= 2 Then
            Opacity = 1
            einbl = 3.0
        Else
            Opacity = einbl - 1.0F
        End If
    End Sub

    Private Sub Zllbl_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Zllbl.DoubleClick
        ' A double-click on the slot label rewrites Tp_19a with only slot 1 taken, deletes every
        ' layout file and shows slot 1.
        WindGrndinit("1")
    End Sub

    ''' <summary>
    ''' Dispatches a menu action by its exact text, so callers must pass these strings unchanged.
    ''' Each child form is opened only when its flag is "n", which keeps a second copy from opening.
    ''' "Quit" does nothing here; LHFB4_Click closes the form itself.
    ''' </summary>
    Private Sub HFabarb(ByVal WPFAusw As String)
        Select Case WPFAusw
            Case "Quit"
                Exit Sub
            Case "Strategie Entwicklung"
                ' Strategy development needs registration result "o". BrbDb must also find filled
                ' data folders; otherwise message TE_04 is shown and the form is not opened.
                If Registrierung.SWRegueb = "o" Then
                    If Straktiv = "n" Then
                        Dim sea As Char = BrbDb(EFxq)
                        If sea = "e" Then
                            Msgbtxt = TE_04
                            StepMsg.StepMsgT()      'Aufruf aus StepMsg
                            Exit Sub
                        End If

                        fmStrategie.Show()
                        Installationsflag = "i"
                    End If
                End If
            Case "Help"
                If Helpaktiv = "n" Then
                    Try
                        ' Starting the default browser can throw when no browser is registered;
                        ' the exception is swallowed so the menu stays usable.
                        Process.Start("http://service.example/PELLANIA/HELP/lokstrt.html")
                    Catch ex As Exception       'kein Browser
                    End Try

                    HelpEnt = "H"
                End If
            Case "Rallenex - Site"
                If Vdmsite = "n" Then
                    Try
                        Process.Start("http://www.vendor.example/")
                    Catch ex As Exception       'kein Browser
                    End Try
                End If
            Case "Info"
                If PellaniaInfo = "n" Then
                    Form11.Show()
                End If
            Case "Registrierung"
                If Registraktiv = "n" Then
                    Registrierung.Show()

                    ' Show returns at once because the form is not modal, so setles re-reads the
                    ' settings right after the registration form opens, not after the user
                    ' finishes with it.
                    setles()
                End If
            Case "Datenbankuebersicht"
                If Downlaktiv = "n" Then Download10.Show()
            Case "Update"
                ' The update form opens only when the registration check returns "o".
                If Registrierung.SWRegueb = "o" Then
                    If Updateaktiv = "n" Then Form12.Show()
                End If
        End Select

    End Sub

    Private Function AnzOtserh() As Integer
        Dim inh(12) As String
        Dim inh5 As String
        Dim ilg As Integer
        Dim AnzO As Integer

        AnzOtserh = 1
        AnzOTs = 1

        ' Without the file a new one is written with slot 1 taken, and 1 is returned.
        If File.Exists(Tp_19a) Then     'letzter OT der genommen wurde
            ' Split replaces the 13-element array with one element per CRLF-separated line. A file
            ' written with other line endings would end up as a single element.
            inh = Split(My.Computer.FileSystem.ReadAllText(Tp_19a), vbCrLf)
            Dim bez As Integer = 1
            AnzO = 9
            Dim flg As Integer = 0
            Do
                If Val(inh(bez)) = 0 Then
                    inh(bez) = bez
                    AnzO = bez          'nächster freier Platz
                    flg = 1
                End If
                bez = bez + 1
            Loop Until Val(inh(bez)) = -1 Or bez = 10 Or flg = 1

            inh5 = "0" & vbCrLf
            For bez = 1 To 9
                inh5 = inh5 & inh(bez) & vbCrLf
            Next bez
            inh5 = inh5 & "-1"
            My.Computer.FileSystem.WriteAllText(Tp_19a, inh5, False)
        Else
            inh5 = "0" & vbCrLf &
                "1" & vbCrLf &
                "0" & vbCrLf &
                "0" & vbCrLf &
                "0" & vbCrLf &
                "0" & vbCrLf &
                "0" & vbCrLf &
                "0" & vbCrLf &
                "0" & vbCrLf &
                "0" & vbCrLf &
                "-1"
            My.Computer.FileSystem.WriteAllText(Tp_19a, inh5, False)
            AnzO = 1
        End If

        AnzOtserh = AnzO

    End Function

    Public Function AnzlOTs() As Integer
        Dim inh As String
        Dim inh9() As String
        Dim i As Integer
        Dim ilg As Integer
        Dim AnzO As Integer

        If File.Exists(Tp_19a) Then     'letzter OT der genommen wurde
            inh = My.Computer.FileSystem.ReadAllText(Tp_19a)
            If InStr(inh, vbCrLf) <= 0 Then
                If InStr(inh, vbCr) > 0 Then
                    inh = Replace(inh, vbCr, vbCrLf)
                ElseIf InStr(inh, vbLf) > 0 Then
                    inh = Replace(inh, vbLf, vbCrLf)
                End If
            End If
            If inh <> "" Then
                inh9 = Split(inh, vbCrLf)
                If inh9.Length >= 11 Then
                    AnzO = 0
                    For i = 1 To 9
                        If Trim(inh9(i)) <> "0" Then AnzO = AnzO + 1
                    Next i
                    AnzlOTs = AnzO
                    Exit Function
                End If
            End If
            AnzO = 0
            AnzlOTs = 0
        Else
            AnzlOTs = 0
            Exit Function
        End If
    End Function


    ''' <summary>
    ''' Frees this process's slot by writing "0" into line AnzOTs of Tp_19a. Up to 11 lines are read
    ''' and the file is rebuilt in the same 11-line layout. A missing file is recreated with all
    ''' slots free.
    ''' </summary>
    Private Sub AnzOtsern()
        Dim inh(12) As String
        Dim inh5 As String
        Dim ilg As Integer
        Dim AnzO As Integer

        If File.Exists(Tp_19a) Then     'letzter OT der genommen wurde
            Dim filesr As New IO.FileStream(Tp_19a, IO.FileMode.Open)

            Dim filer As New IO.StreamReader(filesr)
            Dim bez As Integer = 0
            inh(0) = ""
            Do Until filer.Peek = -1 Or bez = 11
                inh(bez) = filer.ReadLine
                bez = bez + 1
            Loop
            inh(bez) = "-1"
            ' The reader, and with it the FileStream, must be closed before WriteAllText rewrites
            ' the same file; writing while it is still open would fail.
            filer.Close()
            ' AnzOTs is 1 to 9 as set by AnzOtserh or WindGrndinit, so this writes a slot line and
            ' never the leading "0" line.
            inh(AnzOTs) = "0"
            inh5 = "0" & vbCrLf
            For bez = 1 To 9
                inh5 = inh5 & inh(bez) & vbCrLf
            Next bez
            inh5 = inh5 & "-1"
            My.Computer.FileSystem.WriteAllText(Tp_19a, inh5, False)
        Else
            inh5 = "0" & vbCrLf & "0" & vbCrLf & "0" & vbCrLf & "0" & vbCrLf & "0" & vbCrLf &
                "0" & vbCrLf & "0" & vbCrLf & "0" & vbCrLf & "0" & vbCrLf & "0" & vbCrLf & "-1"
            My.Computer.FileSystem.WriteAllText(Tp_19a, inh5, False)
        End If

    End Sub

    ''' <summary>
    ''' Returns 1 when another process has the same name and the same executable file path as this
    ''' one, and 0 otherwise. A copy of the program started from a different folder therefore counts
    ''' as a separate first instance.
    ''' </summary>
    Public Shared Function PrevInstance() As Integer
        ' Section to determine uniqueness of the context or the current process.

        Dim CurrentProcess As Process = Process.GetCurrentProcess()
        ' Enumerating all processes and comparing
        ' their paths with that of the current one
        For Each Possible_PrevInstance As Process In Process.GetProcessesByName(CurrentProcess.ProcessName)
            If Possible_PrevInstance.Id <> CurrentProcess.Id Then
                If Possible_PrevInstance.MainModule.FileName = CurrentProcess.MainModule.FileName Then
                    PrevInstance = 1                     'Doppelt
                    Exit Function
                End If

            End If
        Next Possible_PrevInstance

        PrevInstance = 0        'Erste

    End Function
    #Region "Mes"

    ''' <summary>
    ''' The borderless form is dragged by its background: MouseDown records the grab point,
    ''' MouseMove moves the window, MouseUp ends the drag.
    ''' </summary>
    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        FensterBewegen = True
        differencePoint = e.Location
    End Sub

    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If FensterBewegen = True Then
            Me.Opacity = 0.9
            ' The new position is the old position plus how far the cursor moved from the grab
            ' point, both in client coordinates. Example: grabbed at (10,10), cursor now at
            ' (15,12), so the window moves by (5,2).
            Dim X As Integer = Me.Location.X - differencePoint.X + e.X
            Dim Y As Integer = Me.Location.Y - differencePoint.Y + e.Y
            Me.Location = New Point(X, Y)
        End If
    End Sub

    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        FensterBewegen = False
        Me.Opacity = 1
        ' A minimized form's Left/Top do not describe its normal place, so the position for the
        ' layout file is taken only when the form is not minimized.
        If Me.WindowState <> FormWindowState.Minimized Then
            XHFStart = Me.Left
            YHFStart = Me.Top
        End If
    End Sub

#End Region


    #Region "Buttons"

    Private Sub CKClose_Click(sender As Object, e As EventArgs) Handles CKClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The close and minimize buttons swap between the hover and normal images prepared in DPIAnp.
    ''' </summary>
    Private Sub CKClose_MouseEnter(sender As Object, e As EventArgs) Handles CKClose.MouseEnter
        CKClose.BackgroundImage = C1R
    End Sub

    Private Sub CKClose_MouseLeave(sender As Object, e As EventArgs) Handles CKClose.MouseLeave
        CKClose.BackgroundImage = C2R
    End Sub

    Private Sub CKMiniM_Click(sender As Object, e As EventArgs) Handles CKMiniM.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub CKMiniM_MouseEnter(sender As Object, e As EventArgs) Handles CKMiniM.MouseEnter
        CKMiniM.BackgroundImage = M1R
    End Sub

    Private Sub CKMiniM_MouseLeave(sender As Object, e As EventArgs) Handles CKMiniM.MouseLeave
        CKMiniM.BackgroundImage = M2R
    End Sub

    ''' <summary>
    ''' A minimized form gets a tool-window border. Both Normal and Maximized are forced back to
    ''' Normal without a border, so the form cannot stay maximized.
    ''' </summary>
    Private Sub fmStrategie_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Or Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
            Me.FormBorderStyle = FormBorderStyle.None
        End If
    End Sub

    ''' <summary>
    ''' For license type "D" the demo check runs first. Result 0 shows a message and downgrades the
    ''' type to "_" for this run. Result 2 shows a message and ends the process at once, without
    ''' FormClosing. The menu action itself still runs for results 0 and 1.
    ''' </summary>
    Private Sub LHFA1_Click(sender As Object, e As EventArgs) Handles LHFA1.Click
        If RegKfA = "D" Then
            Dim DemAbglf As Integer = DemoAbgelaufen()
            If DemAbglf = 0 Then
                Msgbtxt = TDl_31a
                StepMsg.StepMsgT()

                RegKfA = "_"
            End If
            If DemAbglf = 2 Then
                Msgbtxt = TUpd_12
                StepMsg.StepMsgT()

                End
            End If
        End If

        HFabarb("Strategie Entwicklung")
    End Sub

    Private Sub LHFA1_MouseEnter(sender As Object, e As EventArgs) Handles LHFA1.MouseEnter
        LHFA1.BackgroundImage = A1R
    End Sub

    Private Sub LHFA1_MouseLeave(sender As Object, e As EventArgs) Handles LHFA1.MouseLeave
        LHFA1.BackgroundImage = wleeraR
    End Sub

    Private Sub LHFA2_Click(sender As Object, e As EventArgs) Handles LHFA2.Click
        HFabarb("Datenbankuebersicht")

    End Sub

    Private Sub LHFA2_MouseEnter(sender As Object, e As EventArgs) Handles LHFA2.MouseEnter
        LHFA2.BackgroundImage = A2R
    End Sub

    Private Sub LHFA2_MouseLeave(sender As Object, e As EventArgs) Handles LHFA2.MouseLeave
        LHFA2.BackgroundImage = wleeraR
    End Sub

    Private Sub LHFA3_Click(sender As Object, e As EventArgs) Handles LHFA3.Click
        HFabarb("Help")
    End Sub

    Private Sub LHFA3_MouseEnter(sender As Object, e As EventArgs) Handles LHFA3.MouseEnter
        LHFA3.BackgroundImage = A3R
    End Sub

    Private Sub LHFA3_MouseLeave(sender As Object, e As EventArgs) Handles LHFA3.MouseLeave
        LHFA3.BackgroundImage = wleeraR
    End Sub

    Private Sub LHFA4_Click(sender As Object, e As EventArgs) Handles LHFA4.Click
        HFabarb("Info")
    End Sub

    Private Sub LHFA4_MouseEnter(sender As Object, e As EventArgs) Handles LHFA4.MouseEnter
        LHFA4.BackgroundImage = A4R
    End Sub

    Private Sub LHFA4_MouseLeave(sender As Object, e As EventArgs) Handles LHFA4.MouseLeave
        LHFA4.BackgroundImage = wleeraR
    End Sub

    Private Sub LHFB1_Click(sender As Object, e As EventArgs) Handles LHFB1.Click
        HFabarb("Rallenex - Site")

    End Sub

    Private Sub LHFB1_MouseEnter(sender As Object, e As EventArgs) Handles LHFB1.MouseEnter
        LHFB1.BackgroundImage = B1R
    End Sub

    Private Sub LHFB1_MouseLeave(sender As Object, e As EventArgs) Handles LHFB1.MouseLeave
        LHFB1.BackgroundImage = wleeraR
    End Sub

    Private Sub LHFB2_Click(sender As Object, e As EventArgs) Handles LHFB2.Click
        HFabarb("Registrierung")
    End Sub

    Private Sub LHFB2_MouseEnter(sender As Object, e As EventArgs) Handles LHFB2.MouseEnter
        LHFB2.BackgroundImage = B2R
    End Sub

    Private Sub LHFB2_MouseLeave(sender As Object, e As EventArgs) Handles LHFB2.MouseLeave
        LHFB2.BackgroundImage = wleeraR
    End Sub

    Private Sub LHFB3_Click(sender As Object, e As EventArgs) Handles LHFB3.Click
        HFabarb("Update")
    End Sub

    Private Sub LHFB3_MouseEnter(sender As Object, e As EventArgs) Handles LHFB3.MouseEnter
        LHFB3.BackgroundImage = B3R
    End Sub

    Private Sub LHFB3_MouseLeave(sender As Object, e As EventArgs) Handles LHFB3.MouseLeave
        LHFB3.BackgroundImage = wleeraR
    End Sub

    Private Sub LHFB4_Click(sender As Object, e As EventArgs) Handles LHFB4.Click
        ' "Quit" is a no-op in HFabarb; closing the form runs FormClosing, which saves settings
        ' and layout.
        HFabarb("Quit")
        Me.Close()
    End Sub

    Private Sub LHFB4_MouseEnter(sender As Object, e As EventArgs) Handles LHFB4.MouseEnter
        LHFB4.BackgroundImage = B4R
    End Sub

    Private Sub LHFB4_MouseLeave(sender As Object, e As EventArgs) Handles LHFB4.MouseLeave
        LHFB4.BackgroundImage = wleeraR
    End Sub

#End Region

    ''' <summary>
    ''' Loads all settings globals. Defaults are set first; then Tp_40, if it has at least 45 lines,
    ''' overrides them line by line at fixed positions. Each line is a fixed prefix with a value
    ''' after it: a character at a fixed position, hex text XORed with the key, or a flag that is
    ''' true only when the whole line equals one exact text. Line order and prefix lengths must stay
    ''' in step with settingsstore.
    ''' </summary>
    Sub setles()
        Dim Key2 As String

        F9Trnzi = "."                   'Tausendertrenzeichen
        F9hlpm = True                   'direkthilfe
        F9Akustm = False                'akustisches Signal

        EAPIBr = 1                  '1-15   API Breite 
        EAPIMi = "i"                '"a/i"      API Mittel a oder Markt i 
        EAPIOZl = "a"               '"a/i"      API In opt Zellen a api i nicht

        RegAnz1 = &H2DCF109       'Anzahl der P=0 disp Regel und Regel < max
        RegAnz2 = &H1CA99EB       'Anzahl der N=@ disp Regel und Regel < max
        RegAnz3 = &H3CCA01E       'Anzahl der Markträume disp und Regel < max
        RegAnz4 = &H16AB395C      'Anzahl der Markträume disp und Regel < max
        RegAnz5 = &H35949A7       'Anzahl der Markträume disp und Regel < max
        RegAnz6 = &H510650C       'Anzahl der Markträume disp und Regel < max

        RegKNr = "00000000"     'Eigenkennung
        RegAbfs = 0              'Datum Abfläufe
        RegKfA = "_"              'K/T/P/D     Kollegenversion   Testversion    Paidversion   Demoversion
        RegZM = 0                'Zeitmultiplikator
        RegFPNr = "."
        Daboe1 = &H20101231      'Pot kn für Form1 bis Strategie
        Daboe2 = &H20101231      'SpielKennGrenze
        Daboe3 = &H20101231      'HöchstraumGrenze(DeltaGrenze)
        Daboe4 = &H20101231      '
        Daboe5 = &H20101231      '
        Daboe6 = &H20101231      '
        Daboe7 = &H20101231
        Daboe8 = &H20101231
        Daboe9 = &H20101231
        Daboe10 = &H20101231

        F9Dokm = True              'Dokumentationsdatei
        F9ESprI = 1                 'Sprache
        'Update
        FTPUsernamem = "xxxxxx"
        FTPPasswordm = "xxxxxx"
        FTPAdressem = "ftp://"
        FTPStoSm = False
        FTPFilenamem = ""
        FTPSstoSm = False
        FTPSfitsm = True
        HTTPAdressem = "http://www.vendor.example/ic/"
        HTTPFilenamem = ""          'auskommentiert
        HTTPUpldm = True
        Updvbi = True   'Directdownload
        RegRC = 0
        RegOM = 0

        TEPfDb = "C:\"

        BAiBi = "B"
        ' All eleven account entries are cleared, so entries missing from the file stay empty.
        For Us = 0 To 10
            F12UPF(Us).UN = ""
            F12UPF(Us).PW = ""
            F12UPF(Us).AD = ""
            F12UPF(Us).EE = ""
            F12UPF(Us).LE = ""
        Next Us

        If File.Exists(Tp_40) Then    'Settings
            Const vgw As Integer = 100
            ' Room for 100 read lines plus the "***" sentinel written after the last one. Reading
            ' stops at 100 lines.
            Dim QVek(vgw + 2) As String

            Dim filest As New IO.FileStream(Tp_40, IO.FileMode.Open)

            Dim filer As New IO.StreamReader(filest)
            Dim bez As Integer = 0
            Dim alt As String
            QVek(0) = ""
            Do Until filer.Peek = -1 Or bez = vgw
                QVek(bez) = filer.ReadLine
                bez = bez + 1
            Loop
            QVek(bez) = "***"
            filer.Close()

            ' A file with fewer than 45 lines is ignored entirely, and the defaults above stay in
            ' force.
            If bez < 45 Then
                'unvollst.
            Else
                ' The same key as in settingsstore: FPlvgt read as hex, XORed with Verschl. Each
                ' value written as (value Xor key) reads back as the original, because XOR with
                ' the same key undoes itself.
                Dim KeysRl As Integer = Verschl
                Dim RegFPNy As Integer = Val("&H" + FPlvgt)      'ersetzt FPNr  
                RegFPNy = RegFPNy Xor KeysRl

                Dim neu As Integer
                Dim neu9 As String = ""

                neu9 = QVek(0)
                ' settingsstore writes a 15-character prefix, the separator, then the suffix, so
                ' character 16 is the separator. The exact text without a separator means "none".
                ' Any character other than ".", "," or "'" also becomes "none".
                If neu9 = "MeacendevioGrsTxWSddSaeuKlO2EF7" Then
                    F9Trnzi = ""
                Else
                    F9Trnzi = Mid(neu9, 16, 1)
                End If
                If F9Trnzi = "" Or F9Trnzi = "." Or F9Trnzi = "," Or F9Trnzi = "'" Then
                Else
                    F9Trnzi = ""        'Tausendertrenzeichen
                End If

                'direkthilfe
                neu9 = QVek(1)
                ' settingsstore writes this exact text for true and a variant with one character
                ' changed for false. Any other content also reads as false.
                If neu9 = "Alewan7erDDfTZui" Then
                    F9hlpm = True
                Else
                    F9hlpm = False
                End If


                'akustisches Signal
                neu9 = QVek(2)
                If neu9 = "FhUi88TdQQaPoIjlBvnn" Then
                    F9Akustm = True
                Else
                    F9Akustm = False
                End If

                'API Breite mit RegFPNr XOr 1-15
                neu9 = QVek(3)
                Dim lgf = Len(neu9)
                neu9 = Mid(neu9, 7, lgf - 6)
                neu = Val("&H" + neu9)      'ersetzt Signal
                neu = neu Xor RegFPNy       '
                neu = neu And &HF

                If neu < 1 Or neu > 15 Then neu = 1
                EAPIBr = neu                 '1-15   API Breite

                neu9 = QVek(4)          '8+,6+,14-,24-,
                neu9 = Mid(neu9, 14, 1)
                EAPIMi = neu9
                If EAPIMi = "a" Or EAPIMi = "i" Then
                Else
                    EAPIMi = "a"
                End If
                neu9 = QVek(5)
                neu9 = Mid(neu9, 9, 1)
                EAPIOZl = neu9
                If EAPIOZl = "a" Or EAPIOZl = "i" Then
                Else
                    EAPIOZl = "a"
                End If

                'Weiter, Anzahl der P=0 disp Regel und Regel < max
                neu9 = QVek(6)
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr. Die Oxors auch mit Timerxor
                neu = neu Xor RegFPNy
                RegAnz1 = neu

                'Anzahl der N=@ disp Regel und Regel < max
                neu9 = QVek(7)
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                RegAnz2 = neu

                'Anzahl der Markträume disp und Regel < max
                neu9 = QVek(8)
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                RegAnz3 = neu

                'Anzahl der Markträume disp und Regel < max
                neu9 = QVek(10)
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                RegAnz4 = neu

                'Anzahl der Markträume disp und Regel < max
                neu9 = QVek(11)
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                RegAnz5 = neu

                'Anzahl der Markträume disp und Regel < max
                neu9 = QVek(12)
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                RegAnz6 = neu

                neu9 = QVek(13)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                ' Hex drops leading zeros, so the customer number read back can be shorter than
                ' the eight characters of its default.
                RegKNr = Hex(neu)
                neu9 = QVek(14)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                RegAbfs = neu

                'K/T/P/D     Kollegenversion   Testversion    Paidversion   Demoversion
                neu9 = QVek(15)     '+Profil
                ' The license type is the single character after the 10-character prefix. Only K,
                ' P, T and D are accepted, and anything else becomes "_".
                neu9 = Mid(neu9, 11, 1)
                RegKfA = neu9
                If RegKfA = "K" Or RegKfA = "P" Or RegKfA = "T" Or RegKfA = "D" Then
                Else
                    RegKfA = "_"
                End If
                '------------------------------------------------------------------
                neu9 = QVek(16)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                ' The multiplier is masked to 0 to 15. A masked 0 becomes 2, not 1 as for the API
                ' width.
                neu = neu And &HF                'zwischen 1 und 15
                RegZM = neu
                If RegZM < 1 Or RegZM > 15 Then RegZM = 2

                neu9 = QVek(17)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                Daboe1 = neu        'Pot kn für Form1 bis Strategie

                neu9 = QVek(18)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                Daboe2 = neu        'Pot kn für Form1 bis Strategie

                neu9 = QVek(19)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                Daboe3 = neu        'Pot kn für Form1 bis Strategie

                neu9 = QVek(21)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                Daboe4 = neu        'Pot kn für Form1 bis Strategie

                neu9 = QVek(22)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                Daboe5 = neu        'Pot kn für Form1 bis Strategie

                neu9 = QVek(23)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                Daboe6 = neu        'Pot kn für Form1 bis Strategie

                neu9 = QVek(24)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                Daboe7 = neu        'Pot kn für Form1 bis Strategie

                neu9 = QVek(25)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                Daboe8 = neu        'Pot kn für Form1 bis Strategie

                neu9 = QVek(26)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                Daboe9 = neu        'Pot kn für Form1 bis Strategie

                neu9 = QVek(27)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 11, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                Daboe10 = neu        'Pot kn für Form1 bis Strategie

                'Eigenkennung
                neu9 = QVek(28)
                lgf = Len(neu9)
                neu9 = Mid(neu9, 12, lgf - 11)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                RegFPNr = Hex(neu)

                neu9 = QVek(29)
                If neu9 = "GWrtHJzUl9AEA" Then
                    F9Dokm = True
                Else
                    F9Dokm = False
                End If

                neu9 = QVek(30)
                lgf = Len(neu9)
                neu9 = Mid(neu9, 12, lgf - 11)
                neu = Val("&H" + neu9)
                neu = neu Xor RegFPNy
                neu = neu And &HF                'zwischen 1 und 15
                ' The language index is masked to 0 to 15. Load applies it only when it is 1 to 6.
                F9ESprI = neu

                FTPUsernamem = ""
                neu9 = QVek(32)
                lgf = Len(neu9)
                If lgf >= 3 Then
                    neu9 = Mid(neu9, 3, lgf - 2)
                    FTPUsernamem = neu9
                End If

                FTPPasswordm = ""
                neu9 = QVek(33)
                lgf = Len(neu9)
                If lgf >= 3 Then
                    neu9 = Mid(neu9, 3, lgf - 2)
                    FTPPasswordm = neu9
                End If

                FTPAdressem = ""
                neu9 = QVek(34)
                lgf = Len(neu9)
                If lgf >= 3 Then
                    neu9 = Mid(neu9, 3, lgf - 2)
                    FTPAdressem = neu9
                End If

                neu9 = QVek(35)
                If neu9 = "GHZ6T3J0IAKL" Then
                    FTPStoSm = True
                Else
                    FTPStoSm = False
                End If

                FTPFilenamem = ""
                neu9 = QVek(36)
                lgf = Len(neu9)
                If lgf >= 3 Then
                    neu9 = Mid(neu9, 3, lgf - 2)
                    FTPFilenamem = neu9
                End If

                neu9 = QVek(37)
                If neu9 = "PENED57718WM" Then
                    FTPSstoSm = True
                Else
                    FTPSstoSm = False
                End If

                neu9 = QVek(38)

                If neu9 = "HJuiJkl09" Then
                    FTPSfitsm = True
                Else
                    FTPSfitsm = False
                End If

                HTTPAdressem = ""
                neu9 = QVek(39)
                lgf = Len(neu9)
                If lgf >= 3 Then
                    neu9 = Mid(neu9, 3, lgf - 2)
                    HTTPAdressem = neu9
                End If

                HTTPFilenamem = ""
                neu9 = QVek(40)
                lgf = Len(neu9)
                If lgf >= 3 Then
                    neu9 = Mid(neu9, 3, lgf - 2)
                    HTTPFilenamem = neu9
                End If

                neu9 = QVek(41)
                If neu9 = "KU8VVH7WHJ816FW" Then
                    HTTPUpldm = True
                Else
                    HTTPUpldm = False
                End If

                neu9 = QVek(43)         'SWOT aktualisieren
                If neu9 = "KU8KLO005RT" Then
                    Updvbi = True
                Else
                    Updvbi = False
                End If

                neu9 = QVek(44)     '+Profil
                lgf = Len(neu9)
                neu9 = Mid(neu9, 12, lgf - 10)
                neu = Val("&H" + neu9)       'ersetzt FPNr
                neu = neu Xor RegFPNy
                neu = neu And &HF                'zwischen 1 und 15
                RegRC = neu

                RegOM = 0
                If bez >= 45 And Mid(QVek(45), 1, 11) = "RCM4E292NH0" Then
                    neu9 = QVek(45)     '+Profil
                    lgf = Len(neu9)
                    neu9 = Mid(neu9, 12, lgf - 10)
                    neu = Val("&H" + neu9)       'ersetzt FPNr
                    neu = neu Xor RegFPNy
                    neu = neu And &HF                'zwischen 1 und 15
                    RegOM = neu
                End If

                'Tactics Platte
                If bez >= 46 And Mid(QVek(46), 1, 10) = "HGTE7TV5H1" Then
                    neu9 = QVek(46)     '+Profil
                    lgf = Len(neu9)
                    ' The data path is the rest of the line after the 10-character prefix, taken
                    ' as written, without XOR.
                    TEPfDb = Mid(neu9, 11, lgf - 10)
                End If

                If bez >= 47 And Mid(QVek(47), 1, 12) = "N134BH7D88Gy" Then
                    neu9 = QVek(47)     '+Profil
                    lgf = Len(neu9)
                    ' settingsstore writes 12 + 1 + 12 = 25 characters, so a full line has the
                    ' value at character 13. Shorter lines keep "B".
                    If lgf >= 25 Then BAiBi = Mid(neu9, 13, 1)      'kommt aus backtest
                End If

                If bez >= 61 And Mid(QVek(50), 1, 24) = "A77BJ9KLTH2UV4(Z1SQ32WD4" Then
                    Try
                        For i As Integer = 0 To 10
                            Dim wert As String = Mid(QVek(50 + i), 25)
                            Dim vala() As String = Split(wert, ";")
                            If vala(0) <> "" Then F12UPF(i).UN = vala(0)
                            If vala(1) <> "" Then F12UPF(i).PW = vala(1)
                            If vala(2) <> "" Then F12UPF(i).AD = vala(2)
                            If vala(3) <> "" Then F12UPF(i).EE = vala(3)
                            If vala(4) <> "" Then F12UPF(i).LE = vala(4)
                        Next
                    Catch ex As Exception
                    End Try
                End If

            End If
        End If
        ' Form9's checkboxes are set to match the loaded API settings each time setles runs, also
        ' when no settings file exists.
        If EAPIMi = "a" Then    'Einstellung API Mittelkurs 
            Form9.Mittelkurs.Checked = True
            Form9.Marktkurs.Checked = False
        Else
            Form9.Mittelkurs.Checked = False
            Form9.Marktkurs.Checked = True
        End If
        If EAPIOZl = "a" Then               'IOPZeit von API
            Form9.InOpZllad.Checked = True
        Else
            Form9.InOpZllad.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the 61-line settings file in the fixed order that setles reads: flags as exact texts,
    ''' numbers as Hex(value Xor key) after fixed prefixes, text after short prefixes, separator
    ''' lines at 9, 20, 31 and 42, then the account block. Any exception is swallowed and the old
    ''' file stays. UntRelD("w") at the end then stores the checksum of whatever file is on disk, so
    ''' the next start's "r" check matches.
    ''' </summary>
    Public Sub settingsstore()
        Dim Outx As String = ""
        Dim Key2 As String = ""

        ' The key must be built the same way as in setles; otherwise the values in the file read
        ' back as different numbers.
        Dim KeysRl As Integer = Verschl
        Dim RegFPNy As Integer = Val("&H" + FPlvgt)      'ersetzt FPNr  
        RegFPNy = RegFPNy Xor KeysRl

        System.Windows.Forms.Application.DoEvents()
        Try
            'ersetzt FPNr. Die Oxors auch mit Timerxor

            If F9Trnzi = "" Then                                'wird in settingsstore geändert
                Key2 = "MeacendevioGrsTxWSddSaeuKlO2EF7"    'Tausendertrenzeichen
            Else
                ' The separator becomes character 16 of this line, which is where setles reads it.
                Key2 = "MeacendevioGrsT" & F9Trnzi & "WSddSaeuKlO2EF7"
            End If
            Outx = Outx & Key2 & vbCrLf
            If F9hlpm = True Then          'direkthilfe
                Key2 = "Alewan7erDDfTZui"
            Else
                Key2 = "Alewan7erDDtTZui"
            End If
            Outx = Outx & Key2 & vbCrLf
            If F9Akustm = True Then         'akustisches Signal
                Key2 = "FhUi88TdQQaPoIjlBvnn"
            Else
                Key2 = "FhUi88TdQQaPoIjtBvnn"
            End If
            Outx = Outx & Key2 & vbCrLf

            Dim KNr As Integer
            Dim KNr9 As String
            Dim lgf As Integer
            Dim KNrk As Integer

            KNr = EAPIBr Xor RegFPNy
            KNr9 = Hex(KNr)            'es wird nicht verschlüsselt
            lgf = Len(KNr9)
            If Mid(KNr9, 1, 1) = " " Then KNr9 = Mid(KNr9, 2, lgf - 1)
            ' setles skips exactly 6 characters of this prefix before reading the hex value.
            Key2 = "At74DE" & KNr9

            Outx = Outx & Key2 & vbCrLf

            Key2 = "GhlupN6F7TghU" & EAPIMi & "D3F7GTz8"
            Outx = Outx & Key2 & vbCrLf
            Key2 = "FD9A0B32" & EAPIOZl & "HGB4T9HO8P"
            Outx = Outx & Key2 & vbCrLf

            KNr = RegAnz1 Xor RegFPNy
            KNr9 = Hex(KNr)            'es wird nicht verschlüsselt
            lgf = Len(KNr9)
            If Mid(KNr9, 1, 1) = " " Then KNr9 = Mid(KNr9, 2, lgf - 1)
            Key2 = "A7FHlUZ63S" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = RegAnz2 Xor RegFPNy
            KNr9 = Hex(KNr)            'es wird nicht verschlüsselt
            lgf = Len(KNr9)
            If Mid(KNr9, 1, 1) = " " Then KNr9 = Mid(KNr9, 2, lgf - 1)
            Key2 = "BH8IkLU87H" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = RegAnz3 Xor RegFPNy
            KNr9 = Hex(KNr)            'es wird nicht verschlüsselt
            lgf = Len(KNr9)
            If Mid(KNr9, 1, 1) = " " Then KNr9 = Mid(KNr9, 2, lgf - 1)
            Key2 = "BHUOkA887H" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf

            Outx = Outx & "9 ===================================" & vbCrLf

            KNr = RegAnz4 Xor RegFPNy
            KNr9 = Hex(KNr)            'es wird nicht verschlüsselt
            lgf = Len(KNr9)
            If Mid(KNr9, 1, 1) = " " Then KNr9 = Mid(KNr9, 2, lgf - 1)
            Key2 = "ZH8IkOI879" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = RegAnz5 Xor RegFPNy
            KNr9 = Hex(KNr)            'es wird nicht verschlüsselt
            lgf = Len(KNr9)
            If Mid(KNr9, 1, 1) = " " Then KNr9 = Mid(KNr9, 2, lgf - 1)
            Key2 = "SD82BHUZD9" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = RegAnz6 Xor RegFPNy
            KNr9 = Hex(KNr)            'es wird nicht verschlüsselt
            lgf = Len(KNr9)
            If Mid(KNr9, 1, 1) = " " Then KNr9 = Mid(KNr9, 2, lgf - 1)
            Key2 = "HBV6V54SPR" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf

            KNrk = Val("&H" + RegKNr)
            KNrk = KNrk Xor RegFPNy
            Key2 = "HBV6V54SPR" & Hex(KNrk)

            Outx = Outx & Key2 & vbCrLf

            KNr = RegAbfs Xor RegFPNy
            Key2 = "8HU8545GHz" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            ' License type as one character after a 10-character prefix, which setles reads at
            ' character 11.
            Key2 = "HEE43D5GRH" & RegKfA & "WENH7T44SE57"        'er=_
            Outx = Outx & Key2 & vbCrLf

            KNr = RegZM Xor RegFPNy
            Key2 = "H55DJK93AF" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = Daboe1 Xor RegFPNy
            Key2 = "897FreSW4z" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = Daboe2 Xor RegFPNy
            Key2 = "HUijBn90Og" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = Daboe3 Xor RegFPNy
            Key2 = "8Ubnj5dr0u" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf


            Outx = Outx & "20 ===================================" & vbCrLf

            KNr = Daboe4 Xor RegFPNy
            Key2 = "ZG7509HiJK" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = Daboe5 Xor RegFPNy
            Key2 = "JHN57dF88S" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = Daboe6 Xor RegFPNy
            Key2 = "XuBnKlzz70" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = Daboe7 Xor RegFPNy
            Key2 = "BINESTOIJL" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = Daboe8 Xor RegFPNy
            Key2 = "LL76TG0GVB" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = Daboe9 Xor RegFPNy
            Key2 = "GHNCHI9IJ8" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = Daboe10 Xor RegFPNy
            Key2 = "PIM59JH55H" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf

            KNr = Val("&H" + RegFPNr)
            KNr = KNr Xor RegFPNy
            Key2 = "PIM59JH55HV" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf

            If F9Dokm = True Then          'Doku
                Key2 = "GWrtHJzUl9AEA"
            Else
                ' The false variant differs in one character, so it never equals the text setles
                ' compares against.
                Key2 = "GWrtHJzU19AEA"          '1 statt l
            End If
            Outx = Outx & Key2 & vbCrLf

            KNr = F9ESprI Xor RegFPNy
            Key2 = "HU26HEAF7B0" & Hex(KNr)                         'Sprache

            Outx = Outx & Key2 & vbCrLf

            Outx = Outx & "31 ===================================" & vbCrLf

            ' FTP and HTTP values are written as plain text after 2-character prefixes.
            Key2 = "F1" & FTPUsernamem
            Outx = Outx & Key2 & vbCrLf
            Key2 = "F2" & FTPPasswordm
            Outx = Outx & Key2 & vbCrLf
            Key2 = "F3" & FTPAdressem
            Outx = Outx & Key2 & vbCrLf

            If FTPStoSm = True Then          'FTPStoS
                Key2 = "GHZ6T3J0IAKL"
            Else
                Key2 = "GHZ6T3JOIAKL"
            End If
            Outx = Outx & Key2 & vbCrLf


            Key2 = "F4" & FTPFilenamem
            Outx = Outx & Key2 & vbCrLf

            If FTPSstoSm = True Then          'Passive state With Message
                Key2 = "PENED57718WM"
            Else
                Key2 = "PENED577l8WM"          'l statt 1
            End If
            Outx = Outx & Key2 & vbCrLf

            'nr 37 Ftp:// anzeigen
            If FTPSfitsm = True Then          'nr 37 ftp:// anzeigen result = vbYes
                Key2 = "HJuiJkl09"
            Else
                Key2 = "HJujJkl09"
            End If
            Outx = Outx & Key2 & vbCrLf

            Key2 = "H1" + HTTPAdressem
            Outx = Outx & Key2 & vbCrLf
            Key2 = "H2" & HTTPFilenamem
            Outx = Outx & Key2 & vbCrLf
            If HTTPUpldm = True Then   'HTTPupload
                Key2 = "KU8VVH7WHJ816FW"
            Else
                Key2 = "KU8vvH7WHJ816FW"      'v statt V
            End If
            Outx = Outx & Key2 & vbCrLf

            Outx = Outx & "42 ===================================" & vbCrLf

            If Updvbi = True Then   'Directdownload
                Key2 = "KU8KLO005RT"
            Else
                Key2 = "KU8KLOO05RT"        'O statt 0
            End If
            Outx = Outx & Key2 & vbCrLf

            KNr = RegRC Xor RegFPNy
            Key2 = "RC45FD921JF" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf
            KNr = RegOM Xor RegFPNy
            Key2 = "RCM4E292NH0" & Hex(KNr)

            Outx = Outx & Key2 & vbCrLf

            ' The data path is written as plain text after its 10-character prefix.
            Key2 = "HGTE7TV5H1" & TEPfDb              'Tactis Pfad
            Outx = Outx & Key2 & vbCrLf


            ' BAiBi becomes character 13 of a 25-character line, which meets the length check in
            ' setles.
            Key2 = "N134BH7D88Gy" & BAiBi & "S4DD63VhG7iJ"
            Outx = Outx & Key2 & vbCrLf

            Key2 = "A77BJ9KLTH2UV4(Z1SQ32WD4"
            Outx = Outx & Key2 & vbCrLf

            Key2 = "B78BJ3HPTH2S0UV4Y231X438Z798"
            Outx = Outx & Key2 & vbCrLf

            ' Each account line ends with ";", giving six fields after Split. setles uses only the
            ' first five.
            For Us = 0 To 10
                Key2 = "A77BJ9KLTH2UV4(Z1SQ32WD4" & F12UPF(Us).UN & ";" &
                    F12UPF(Us).PW & ";" & F12UPF(Us).AD & ";" &
                    F12UPF(Us).EE & ";" & F12UPF(Us).LE & ";"
                Outx = Outx & Key2 & vbCrLf
            Next Us

            My.Computer.FileSystem.WriteAllText(Tp_40, Outx, False)
        Catch exp As Exception

        End Try

        System.Windows.Forms.Application.DoEvents()

        ' The checksum is refreshed even when writing failed, so it then describes the file that
        ' is still on disk.
        UntRelD("w")

    End Sub

    ''' <summary>
    ''' With "w" it computes the settings checksum and writes it into Tp_40a, returning "o".
    ''' Otherwise it returns a status. "r": settings file missing, under 700 characters, or
    ''' unreadable. "a": under 50 lines and no Tp_40a. "b": under 50 lines with Tp_40a. "c": Tp_40a
    ''' missing or too short. "m": both values differ by more than 0.003. "o": match.
    ''' </summary>
    Function UntRelD(ByVal rw As Char) As Char
        Dim ReljdZf As Double
        Dim RelZf As Double

        If rw = "w"c Then
            Dim ReljdW As Double = UntJinx()
            UntJinz(ReljdW)

            UntRelD = "o"
            Exit Function
        End If

        ReljdZf = UntJinx()
        ' A real checksum is cos² plus 28.37, so it always lies between 28.37 and 29.37. Only the
        ' negative error values can come within 0.1 of -1, -2 or -3.
        If Math.Abs(ReljdZf - (-1)) < 0.1 Then UntRelD = "r" : Exit Function      '____
        If Math.Abs(ReljdZf - (-2)) < 0.1 Then UntRelD = "a" : Exit Function        'es liegt kein Reltext vor
        If Math.Abs(ReljdZf - (-3)) < 0.1 Then UntRelD = "b" : Exit Function      '_
        'Anzahl in File.txta muss mindestens 50 Zeilen sein

        RelZf = UntJinza()
        If Math.Abs(RelZf - (-1)) < 0.1 Then UntRelD = "c" : Exit Function      '_
        'es liegt kein Reltext vor

        If Math.Abs(ReljdZf - RelZf) > 0.003 Then UntRelD = "m" : Exit Function      '_          'sollte das eine falsche Einrastung der Festplatte ergeben einfach wdhol nehmen
        UntRelD = "o"

    End Function

    ''' <summary>
    ''' Checksum of the settings file. All spaces and line breaks are removed, then the character
    ''' codes are summed, with 360 subtracted whenever the running sum passes 360. The result is
    ''' cos² of that sum in degrees plus 28.37. Example: a final sum of 60 gives cos 60° = 0.5, so
    ''' the result is 0.25 + 28.37 = 28.62. Errors return -1.
    ''' </summary>
    Private Function UntJinx() As Double
        Dim ReljdR As Double
        Dim Reljd16 As Double = -1.0
        Dim Reljd16a As Double = -2.0
        Dim Reljd16b As Double = -3.0
        Dim Reljd16c As Double

        Dim RelReinUni16 As String
        Dim RelReinUni As String

        Try
            If Not File.Exists(Tp_40) Then UntJinx = Reljd16 : Exit Function      '8  es liegt kein Reltext vor
            RelReinUni16 = My.Computer.FileSystem.ReadAllText(Tp_40)            'normaler Reltext mit Strukturstandard

            Dim anz2 As Integer = Split(RelReinUni16, vbCrLf).Length
            ' A file with fewer than 50 CRLF-separated parts returns -2 or -3, depending on
            ' whether Tp_40a exists.
            If anz2 < 50 Then
                If Not File.Exists(Tp_40a) Then UntJinx = Reljd16a : Exit Function      '8  es liegt kein Reltext vor
                UntJinx = Reljd16b : Exit Function
            End If

            'Anzahl in File.txta muss mindestens 50 Zeilen sein
            If RelReinUni16.Length < 700 Then UntJinx = Reljd16 : Exit Function      '  es liegt kein Reltext vor

            ' Removing spaces, CR and LF makes the sum independent of line-ending style and
            ' padding.
            RelReinUni16 = RelReinUni16.Replace(" ", "")
            RelReinUni16 = RelReinUni16.Replace(vbCr, "")
            RelReinUni16 = RelReinUni16.Replace(vbLf, "")
            If RelReinUni16.Length < 700 Then UntJinx = Reljd16 : Exit Function      '  es liegt kein Reltext vor

            Dim ReljdS As String
            Dim RelsummeG As Long = 0
            Dim ReljdSl As Integer
            Dim RelsummeR As Double

            'RelsummeG / 360  Rest jetzt berechnen
            For ReljdSl = 1 To RelReinUni16.Length
                ReljdS = Mid(RelReinUni16, ReljdSl, 1)
                RelsummeG = RelsummeG + Asc(ReljdS)
                If RelsummeG > 360 Then RelsummeG = RelsummeG - 360        'Hochzählen nach Winkelnorm
            Next ReljdSl
            RelsummeR = RelsummeG
            ReljdR = Math.Cos(3.1415926535 * RelsummeR / 180)
            ReljdR = ReljdR * ReljdR + 28.37
        Catch ex As Exception
            ReljdR = Reljd16
        End Try
        UntJinx = ReljdR

    End Function


    ''' <summary>
    ''' Writes 16 lines to Tp_40a. Line index 9 holds the checksum with five decimals; the other 15
    ''' lines hold random values. Floor(700001 × Rnd) gives 0 to 700000, so each random value lies
    ''' between 24.00000 and 31.00000. Every real checksum (28.37 to 29.37) falls inside that range.
    ''' </summary>
    Private Sub UntJinz(ByVal ErgReljd As Double)
        Dim ErgReljd1 As String = Format(ErgReljd, "0.00000")
        Dim Rnda As Single
        Dim dfs As String = ""
        Dim rnfz As String
        Dim rnfz1 As String

        Dim i As Integer
        Randomize()
        For i = 0 To 15
            rnfz = Format((CInt(Math.Floor(700001 * Rnd())) + 2400000) / 100000.0F, "0.00000")
            If i <> 9 Then
                rnfz1 = rnfz
            Else
                rnfz1 = ErgReljd1
            End If
            dfs = dfs & rnfz1 & vbCrLf
        Next i

        My.Computer.FileSystem.WriteAllText(Tp_40a, dfs, False)
    End Sub

    ''' <summary>
    ''' Reads the checksum back from line index 9 of Tp_40a. The file written by UntJinz ends with
    ''' CRLF and so splits into 17 parts; fewer than 16 parts, or a missing file, return -1.
    ''' </summary>
    Private Function UntJinza() As Double
        Dim RelrwA As Double
        Dim ZwerfS() As String
        Dim ZwerfsR As String
        Dim Z As Double
        Dim Y As Integer


        Dim Reljd16 As Double = -1.0
        'es liegt kein Reltext vor

        If Not File.Exists(Tp_40a) Then UntJinza = Reljd16 : Exit Function      '  es liegt kein Reltext vor

        Dim dfs As String = My.Computer.FileSystem.ReadAllText(Tp_40a)

        ZwerfS = Split(dfs, vbCrLf)
        If ZwerfS.Length < 16 Then UntJinza = Reljd16 : Exit Function      ' es liegt kein Reltext vor

        ZwerfsR = ZwerfS(9)                         'immer das 9 te
        ' The value was written under the German culture with a comma, which is replaced by a
        ' period before Vals parses it.
        UntJinza = Vals(ZwerfsR.Replace(",", "."))

    End Function

    ''' <summary>
    ''' Rewrites the slot file with slot 1 set to N. "0" frees every slot; "1" marks slot 1 as taken
    ''' and also deletes all layout files through Storewindow(0). In both cases the displayed slot
    ''' becomes 1.
    ''' </summary>
    Private Sub WindGrndinit(ByVal N As String)
        Dim inh5 As String

        inh5 = "0" & vbCrLf & N & vbCrLf &
            "0" & vbCrLf &
            "0" & vbCrLf &
            "0" & vbCrLf &
            "0" & vbCrLf &
            "0" & vbCrLf &
            "0" & vbCrLf &
            "0" & vbCrLf &
            "0" & vbCrLf &
            "-1"
        My.Computer.FileSystem.WriteAllText(Tp_19a, inh5, False)


        If N = "1" Then Storewindow(0)  'Alle Files löschen

        AnzOTs = 1
        Zllbl.Text = AnzOTs

    End Sub

    ''' <summary>
    ''' Nr = 0 deletes the layout files for slots 1 to 9 and zeroes all stored window positions and
    ''' counts. Any other Nr writes 47 values, one per line, to Tp_45 &amp; Nr &amp; ".txt", in
    ''' exactly the order that Loadwindow reads them.
    ''' </summary>
    Private Sub Storewindow(ByVal Nr As Integer)
        Dim TpAdSt As String = ""
        Dim outp As String = ""

        If Nr = 0 Then
            Dim i As Integer                    'alle Files löschen
            For i = 1 To 9
                TpAdSt = Tp_45 & i & ".txt"
                If File.Exists(TpAdSt) Then My.Computer.FileSystem.DeleteFile(TpAdSt)
            Next i
            ' Zeroing XHFStart/YHFStart makes Load fall back to its default position on the next
            ' start.
            XHFStart = 0
            YHFStart = 0
            BacktestformAz = 0
            XBacktestForm = 0
            YBacktestForm = 0
            WBacktestForm = 0
            HBacktestForm = 0
            DirectHelpAz = 0
            XDirectHelp = 0
            YDirectHelp = 0
            WDirectHelp = 0
            HDirectHelp = 0
            Form1Az = 0
            XForm1 = 0
            YForm1 = 0
            Form10Az = 0
            XForm10 = 0
            YForm10 = 0
            WForm10 = 0
            HForm10 = 0
            Form6Az = 0
            XForm6 = 0
            YForm6 = 0
            Form7aAz = 0
            XForm7a = 0
            YForm7a = 0
            WForm7a = 0
            HForm7a = 0
            FSIAnalyseAz = 0
            XFSIAnalyse = 0
            YFSIAnalyse = 0
            GSentwAz = 0
            XGSentw = 0
            YGSentw = 0
            WGSentw = 0
            HGSentw = 0
            SmdstAz = 0
            XSmdst = 0
            YSmdst = 0
            StepMsgAz = 0
            XStepMsg = 0
            YStepMsg = 0
            FrmDBAz = 0
            XFrmDB = 0
            YFrmDB = 0
            WFrmDB = 0
            HFrmDB = 0

            Exit Sub
        End If
        outp = outp & XHFStart & vbCrLf
        outp = outp & YHFStart & vbCrLf
        outp = outp & BacktestformAz & vbCrLf
        outp = outp & XBacktestForm & vbCrLf
        outp = outp & YBacktestForm & vbCrLf
        outp = outp & WBacktestForm & vbCrLf
        outp = outp & HBacktestForm & vbCrLf
        outp = outp & DirectHelpAz & vbCrLf
        outp = outp & XDirectHelp & vbCrLf
        outp = outp & YDirectHelp & vbCrLf
        outp = outp & WDirectHelp & vbCrLf
        outp = outp & HDirectHelp & vbCrLf
        outp = outp & Form1Az & vbCrLf
        outp = outp & XForm1 & vbCrLf
        outp = outp & YForm1 & vbCrLf
        outp = outp & Form10Az & vbCrLf
        outp = outp & XForm10 & vbCrLf
        outp = outp & YForm10 & vbCrLf
        outp = outp & WForm10 & vbCrLf
        outp = outp & HForm10 & vbCrLf
        outp = outp & Form6Az & vbCrLf
        outp = outp & XForm6 & vbCrLf
        outp = outp & YForm6 & vbCrLf
        outp = outp & Form7aAz & vbCrLf
        outp = outp & XForm7a & vbCrLf
        outp = outp & YForm7a & vbCrLf
        outp = outp & WForm7a & vbCrLf
        outp = outp & HForm7a & vbCrLf
        outp = outp & FSIAnalyseAz & vbCrLf
        outp = outp & XFSIAnalyse & vbCrLf
        outp = outp & YFSIAnalyse & vbCrLf
        outp = outp & GSentwAz & vbCrLf
        outp = outp & XGSentw & vbCrLf
        outp = outp & YGSentw & vbCrLf
        outp = outp & WGSentw & vbCrLf
        outp = outp & HGSentw & vbCrLf
        outp = outp & SmdstAz & vbCrLf
        outp = outp & XSmdst & vbCrLf
        outp = outp & YSmdst & vbCrLf
        outp = outp & StepMsgAz & vbCrLf
        outp = outp & XStepMsg & vbCrLf
        outp = outp & YStepMsg & vbCrLf
        outp = outp & FrmDBAz & vbCrLf
        outp = outp & XFrmDB & vbCrLf
        outp = outp & YFrmDB & vbCrLf
        outp = outp & WFrmDB & vbCrLf
        outp = outp & HFrmDB & vbCrLf
        TpAdSt = Tp_45 & Nr & ".txt"
        My.Computer.FileSystem.WriteAllText(TpAdSt, outp, False)
    End Sub


    ''' <summary>
    ''' Reads the 47 layout values for one slot, in Storewindow's order. A file with fewer than 42
    ''' lines is ignored. Each value is taken only when it is at least 0 (at least -700 for X and
    ''' -400 for Y of this form); otherwise the global keeps its previous value. Example: a stored X
    ''' of -800 is skipped, XHFStart stays 0, and Load uses 150/50.
    ''' </summary>
    Private Sub Loadwindow(ByVal nr As Integer)

        Const vgwx As Integer = 100
        Dim TpAdSt As String
        Dim Werte As String
        Dim QVekw(vgwx + 2) As String
        TpAdSt = Tp_45 & nr & ".txt"
        If File.Exists(TpAdSt) Then

            Dim filesr As New IO.FileStream(TpAdSt, IO.FileMode.Open)

            Dim filer As New IO.StreamReader(filesr)
            Dim bez As Integer = 0
            QVekw(0) = ""
            Do Until filer.Peek = -1 Or bez = vgwx
                QVekw(bez) = filer.ReadLine
                bez = bez + 1
            Loop
            ' The sentinel after the last line read gives 0 through Val, so files with 42 to 46
            ' lines set the missing trailing values to 0.
            QVekw(bez) = "***"
            filer.Close()
            If bez < 42 Then
                'unvollst.
            Else
                bez = 0
                Dim qZahl As Integer


                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= -700 Then XHFStart = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= -400 Then YHFStart = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then BacktestformAz = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then XBacktestForm = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then YBacktestForm = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then WBacktestForm = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then HBacktestForm = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then DirectHelpAz = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then XDirectHelp = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then YDirectHelp = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then WDirectHelp = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then HDirectHelp = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then Form1Az = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then XForm1 = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then YForm1 = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then Form10Az = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then XForm10 = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then YForm10 = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then WForm10 = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then HForm10 = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then Form6Az = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then XForm6 = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then YForm6 = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then Form7aAz = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then XForm7a = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then YForm7a = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then WForm7a = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then HForm7a = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then FSIAnalyseAz = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then XFSIAnalyse = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then YFSIAnalyse = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then GSentwAz = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then XGSentw = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then YGSentw = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then WGSentw = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then HGSentw = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then SmdstAz = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then XSmdst = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then YSmdst = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then StepMsgAz = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then XStepMsg = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then YStepMsg = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then FrmDBAz = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then XFrmDB = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then YFrmDB = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then WFrmDB = qZahl
                qZahl = Val(QVekw(bez))
                bez = bez + 1
                If qZahl >= 0 Then HFrmDB = qZahl
            End If

        End If


    End Sub

    ''' <summary>
    ''' Returns "V" when the install folder already exists under Plat. Otherwise it asks for a
    ''' language with option buttons 1 to 5 in StepMsg, applies it, creates the folder tree and
    ''' returns "N". With an empty Plat the path starts with "\", which is the root of the current
    ''' drive.
    ''' </summary>
    Private Function Erstinst(ByVal Plat As String) As Char
        'Erweiterung in 2 Schritten
        Dim VzVs As String
        Dim VzPlat As String

        Dim Key2 As String
        Dim Key3 As String
        Dim Key4 As String
        Dim Key5 As String
        Dim Key6 As String
        Dim Key7 As String
        Dim Key8 As String
        Dim Key9 As String
        Dim Key10 As String
        Dim Key11 As String
        Dim Key12 As String
        Dim Key13 As String
        Dim Key14 As String
        Dim Key15 As String
        Dim Key16 As String
        Dim Key17 As String
        Dim Key18 As String
        Dim Key19 As String
        Dim Key20 As String
        Dim Key21 As String
        Dim Key22 As String
        Dim Key23 As String
        Dim Bnr As Integer

        SprwEi = 0

        ' The language option panel is hidden by default so that it appears only in the
        ' first-install dialog.
        StepMsg.Msbpy.Visible = False

        VzPlat = Plat
        Installationsflag = "i"

        VzVs = VzPlat & "\" & Tp_Inst
        If fctVerzeichnisExists(VzVs) = True Then           'vorhanden
            Erstinst = "V"
            Exit Function
        End If

        StepMsg.Msbpy.Visible = True
        ' Option 1 is preselected, so closing the dialog without a change yields language 1. The
        ' Else branch gives 1 as well.
        StepMsg.Msbpy1.Checked = True : StepMsg.Msbpy2.Checked = False : StepMsg.Msbpy3.Checked = False : StepMsg.Msbpy4.Checked = False
        StepMsg.Msbpy5.Checked = False
        Msgbtxt = TE_St
        StepMsg.StepMsgT()
        If StepMsg.Msbpy1.Checked = True Then
            SprwEi = 1
        ElseIf StepMsg.Msbpy2.Checked = True Then
            SprwEi = 2
        ElseIf StepMsg.Msbpy3.Checked = True Then
            SprwEi = 3
        ElseIf StepMsg.Msbpy4.Checked = True Then
            SprwEi = 4
        ElseIf StepMsg.Msbpy5.Checked = True Then
            SprwEi = 5
        Else
            SprwEi = 1
        End If
        StepMsg.Msbpy.Visible = False
        MLPA(SprwEi)

        Msgbtxt = TE_02 '"Installation wird durchgeführt."
        StepMsg.StepMsgT()

        'Alles neu
        Key2 = VzVs
        ' Each parent folder is created before its subfolders: BOERSEN before the exchange
        ' folders, HELP before Bilder_Help, UPDATE before its three subfolders.
        MkDir(Key2)
        SetAttr(Key2, FileAttribute.Normal)

        Key3 = VzVs & "\BOERSEN"
        MkDir(Key3)
        SetAttr(Key3, FileAttribute.Normal)
        Key4 = VzVs & "\BOERSEN\EUREX_1"
        MkDir(Key4)
        SetAttr(Key4, FileAttribute.Normal)
        Key5 = VzVs & "\BOERSEN\FBRSE_2"
        MkDir(Key5)
        SetAttr(Key5, FileAttribute.Normal)
        Key6 = VzVs & "\BOERSEN\FBRSE_3"
        MkDir(Key6)
        SetAttr(Key6, FileAttribute.Normal)
        Key7 = VzVs & "\BOERSEN\FBRSE_4"
        MkDir(Key7)
        SetAttr(Key7, FileAttribute.Normal)
        Key8 = VzVs & "\BOERSEN\FBRSE_5"
        MkDir(Key8)
        SetAttr(Key8, FileAttribute.Normal)
        Key9 = VzVs & "\BOERSEN\FBRSE_6"
        MkDir(Key9)
        SetAttr(Key9, FileAttribute.Normal)
        Key10 = VzVs & "\BOERSEN\FBRSE_7"
        MkDir(Key10)
        SetAttr(Key10, FileAttribute.Normal)
        Key11 = VzVs & "\BOERSEN\FBRSE_8"
        MkDir(Key11)
        SetAttr(Key11, FileAttribute.Normal)
        Key12 = VzVs & "\BOERSEN\FBRSE_9"
        MkDir(Key12)
        SetAttr(Key12, FileAttribute.Normal)
        Key13 = VzVs & "\BOERSEN\FBRSE_10"
        MkDir(Key13)
        SetAttr(Key13, FileAttribute.Normal)

        Key14 = VzVs & "\DOKUMENTATION"
        MkDir(Key14)
        SetAttr(Key14, FileAttribute.Normal)
        Key15 = VzVs & "\HELP"
        MkDir(Key15)
        SetAttr(Key15, FileAttribute.Normal)
        Key16 = VzVs & "\HELP\Bilder_Help"
        MkDir(Key16)
        SetAttr(Key16, FileAttribute.Normal)

        Key17 = VzVs & "\STRATEGIEN"
        MkDir(Key17)
        SetAttr(Key17, FileAttribute.Normal)
        Key18 = VzVs & "\UPDATE"
        MkDir(Key18)
        SetAttr(Key18, FileAttribute.Normal)
        Key19 = VzVs & "\UPDATE\SWOT"
        MkDir(Key19)
        SetAttr(Key19, FileAttribute.Normal)
        Key20 = VzVs & "\UPDATE\SWOTLAST"
        MkDir(Key20)
        SetAttr(Key20, FileAttribute.Normal)
        Key21 = VzVs & "\UPDATE\UPDATEHANDLER"
        MkDir(Key21)
        SetAttr(Key21, FileAttribute.Normal)

        Key22 = VzVs & "\VDSYST"
        MkDir(Key22)
        SetAttr(Key22, FileAttribute.Normal)
        Key23 = VzVs & "\VM_Setup"
        MkDir(Key23)
        SetAttr(Key23, FileAttribute.Normal)
        'Datein wird installiert."
        Msgbtxt = TE_03
        StepMsg.StepMsgT()
        ' Installationsflag goes from "i" to "a" only after every folder was created and the last
        ' message was shown.
        Installationsflag = "a"

        Erstinst = "N"
    End Function

    Function fctVerzeichnisExists(ByVal strPfad As String) As Boolean
        If Directory.Exists(strPfad) Then
            fctVerzeichnisExists = True
        Else
            fctVerzeichnisExists = False
        End If
        Exit Function
    End Function


    ''' <summary>
    ''' Returns "o" only when the install folder has at least 6 subfolders, at least one exchange
    ''' folder under BOERSEN has more than 10 entries, and UpdBdt returns at least 23 strings of
    ''' which at least one is neither empty nor "No Data". Every other case returns "e". Note that
    ''' Platte here receives a trailing "\" before Tp_Inst.
    ''' </summary>
    Private Function BrbDb(ByVal Platte As String) As Char
        Dim Pfad As String
        Platte = Platte & "\"
        Pfad = Platte & Tp_Inst
        If fctVerzeichnisExists(Pfad) Then          'vorhanden
            Dim liste1 = Directory.GetDirectories(Pfad)
            Dim strbv As Integer = liste1.Length
            If strbv >= 6 Then
                Dim glf As Integer
                glf = Directory.GetFileSystemEntries(Pfad & "\BOERSEN\EUREX_1").Length
                ' The first folder with more than 10 entries jumps to the data check. Only when
                ' FBRSE_10, the last one, also has 10 or fewer entries is the result "e" without
                ' checking data.
                If glf > 10 Then GoTo Vorh
                glf = Directory.GetFileSystemEntries(Pfad & "\BOERSEN\FBRSE_2").Length
                If glf > 10 Then GoTo Vorh
                glf = Directory.GetFileSystemEntries(Pfad & "\BOERSEN\FBRSE_2").Length
                If glf > 10 Then GoTo Vorh
                glf = Directory.GetFileSystemEntries(Pfad & "\BOERSEN\FBRSE_3").Length
                If glf > 10 Then GoTo Vorh
                glf = Directory.GetFileSystemEntries(Pfad & "\BOERSEN\FBRSE_4").Length
                If glf > 10 Then GoTo Vorh
                glf = Directory.GetFileSystemEntries(Pfad & "\BOERSEN\FBRSE_5").Length
                If glf > 10 Then GoTo Vorh
                glf = Directory.GetFileSystemEntries(Pfad & "\BOERSEN\FBRSE_6").Length
                If glf > 10 Then GoTo Vorh
                glf = Directory.GetFileSystemEntries(Pfad & "\BOERSEN\FBRSE_7").Length
                If glf > 10 Then GoTo Vorh
                glf = Directory.GetFileSystemEntries(Pfad & "\BOERSEN\FBRSE_8").Length
                If glf > 10 Then GoTo Vorh
                glf = Directory.GetFileSystemEntries(Pfad & "\BOERSEN\FBRSE_9").Length
                If glf > 10 Then GoTo Vorh
                glf = Directory.GetFileSystemEntries(Pfad & "\BOERSEN\FBRSE_10").Length
                If glf <= 10 Then GoTo Reins

Vorh:
                Try
                    UpdSCdel(TEPfDb, EFxq)
                    Dim strB() As String = UpdBdt(TEPfDb, EFxq)
                    glf = strB.Length
                    If glf >= 23 Then
                        Dim eier As Char = "e"
                        ' eier starts as "e" and flips to "o" at the first usable entry. Fewer
                        ' than 23 entries, or an exception, fall through to "e".
                        For i = 0 To glf - 1
                            If strB(i) <> "" And strB(i) <> "No Data" Then eier = "o" : Exit For
                        Next i

                        If eier <> "e" Then BrbDb = "o" : Exit Function
                    End If
                Catch ex As Exception
                End Try
            End If
        End If

Reins:                 'noch breiter zu füllen

        BrbDb = "e"
        Exit Function
    End Function

    ''' <summary>
    ''' Returns "o" when the install folder exists under Platte and folder Tp_16a holds more than 10
    ''' entries. Tp_16a is not built from Platte, so only the existence check depends on the
    ''' argument.
    ''' </summary>
    Public Function BrDbHelp(ByVal Platte As String) As Char
        Dim Pfad As String
        Pfad = Platte & "\" & Tp_Inst
        If fctVerzeichnisExists(Pfad) Then          'vorhanden
            Dim glf As Integer
            Dim vary() As String
            Dim lyx As Integer
            Dim m As Integer
            Dim strp As String

            glf = Directory.GetFileSystemEntries(Tp_16a).Length
            If glf > 10 Then
                BrDbHelp = "o"       'Datenbank Ordner vorhander k()
            Else
                BrDbHelp = "e"       'Datenbank Ordner vorhander k()
            End If
        Else
            BrDbHelp = "e"       'Datenbank Ordner vorhander k()
        End If

    End Function

    ''' <summary>
    ''' License state from the server. 1: no license type. 2: types K and D, not queried. 5: empty,
    ''' short or unsplittable answer. 3: expired. 4: valid. Field 1 of the answer is taken as
    ''' dd.mm.yyyy and rearranged to yyyymmdd. Read as hex, those digits order the same way as the
    ''' dates, so it can be compared with RegaDatum.
    ''' </summary>
    Private Function PVerl(ByVal Regknr As String) As Integer
        If RegKfA = "_" Then
            PVerl = 1       'nix
            Exit Function
        End If
        If RegKfA = "K" Or RegKfA = "D" Then
            PVerl = 2       'nix
            Exit Function
        End If

        Dim htlk As String = TV_PVerl + "?eingabe=" + Regknr
        Dim Reil As String = Form12.IaufrufU(htlk)
        If Reil = "" Then PVerl = 5 : Exit Function
        If Reil.Length < 10 Then PVerl = 5 : Exit Function

        If InStr(Reil, " ") <= 0 Then PVerl = 5 : Exit Function
        ' Only one pass of collapsing double spaces is made, so longer runs of spaces still yield
        ' empty fields in the split.
        Reil = Replace(Reil, "  ", " ")
        Dim vek() As String = Split(Reil, " ")
        If vek.Length <= 2 Then PVerl = 5 : Exit Function

        Dim dtst As String = vek(1)
        Dim datr As String = Mid(dtst, 7, 4) & Mid(dtst, 4, 2) & Mid(dtst, 1, 2)

        Dim dat As Integer = Vali("&H" + datr)
        Dim istV As Integer = 4
        If dat < RegaDatum Then istV = 3

        ' RegAbfs keeps the expiry value XORed with a fixed constant; code that reads RegAbfs must
        ' undo that XOR.
        RegAbfs = dat Xor &HC63E9B24
        PVerl = istV

    End Function

    ''' <summary>
    ''' Returns 1 when the demo is still valid or DemoAusnahme grants an exception, 0 when more than
    ''' 30 (as counted by Dtdf) have passed since the listed start, and 2 when the list cannot be
    ''' fetched or is under 1000 characters. Line endings are normalized, and runs of spaces are
    ''' collapsed until none remain.
    ''' </summary>
    Public Function DemoAbgelaufen() As Integer
        If DemoAusnahme() = 1 Then DemoAbgelaufen = 1 : Exit Function

        Dim linkDemo As String = "http://service.example/cgixbin/vdmnr.txt"

        Dim htlK As String = ""
        Try
            htlK = PIaufruf(linkDemo)
        Catch ex As Exception
            DemoAbgelaufen = 2 : Exit Function
        End Try

        If htlK = "" Then DemoAbgelaufen = 2 : Exit Function
        If htlK.Length < 1000 Then DemoAbgelaufen = 2 : Exit Function

        If InStr(htlK, vbCrLf) <= 0 Then
            If InStr(htlK, vbCr) > 0 Then
                htlK = Replace(htlK, vbCr, vbCrLf)
            ElseIf InStr(htlK, vbLf) > 0 Then
                htlK = Replace(htlK, vbLf, vbCrLf)
            End If
        End If
        Do
            htlK = Replace(htlK, "  ", " ")
        Loop Until InStr(htlK, "  ") <= 0
        Dim vek() As String = Split(htlK, vbCrLf)
        Dim aln As Integer = vek.AsEnumerable.Count - 1
        Dim i As Integer
        Dim zln As String
        Dim zlnvek() As String
        Dim dnr As String = ""
        Dim z As Integer
        For i = 1 To aln
            zln = vek(i)
            If zln = "" Then Continue For
            If zln.Length < 35 Then Continue For
            zlnvek = Split(zln, " ")
            Dim zok As Integer = zlnvek.AsEnumerable.Count
            If zok < 7 Then Continue For
            If zlnvek(1) <> "D" Then Continue For
            If zlnvek(2) <> FPlvgt Then Continue For
            dnr = zlnvek(4)
            dnr = Mid(dnr, 7, 4) + Mid(dnr, 4, 2) + Mid(dnr, 1, 2)
            z = Vali("&H" + dnr)
            Exit For
        Next i

        If Dtdf(z, RegaDatum) > 30 Then
            DemoAbgelaufen = 0
        Else
            DemoAbgelaufen = 1
        End If

    End Function

    #Region "DPI"
    ''' <summary>
    ''' Builds every scaled image once at startup and sets the minimize and close buttons to their
    ''' normal images. It must run after DIPFktBerechnen, since ResizeImage reads DPISkF.
    ''' </summary>
    Public Sub DPIAnp()

        C1R = ResizeImage(My.Resources.C1) 'Back button hoover
        C2R = ResizeImage(My.Resources.C2) 'Back button normal
        M1R = ResizeImage(My.Resources.M1)
        M2R = ResizeImage(My.Resources.M2)
        A1R = ResizeImage(My.Resources.A1)
        A2R = ResizeImage(My.Resources.A2)
        A3R = ResizeImage(My.Resources.A3)
        A4R = ResizeImage(My.Resources.A4)
        B1R = ResizeImage(My.Resources.B1)
        B2R = ResizeImage(My.Resources.B2)
        B3R = ResizeImage(My.Resources.B3)
        B4R = ResizeImage(My.Resources.B4)
        wleeraR = ResizeImage(My.Resources.wleera)
        CKMiniM.BackgroundImage = M2R
        CKClose.BackgroundImage = C2R
        CLenterR = ResizeImage(My.Resources.CLenter)
        CLleaveR = ResizeImage(My.Resources.CLleave)
        BUdnR = ResizeImage(My.Resources.BUdn)
        BUdgoR = ResizeImage(My.Resources.BUdgo)
        BUdhoR = ResizeImage(My.Resources.BUdho)
        C1F5R = ResizeImage(My.Resources.C1F5)
        C2F5R = ResizeImage(My.Resources.C2F5)
        Form1BackR = ResizeImage(My.Resources.Form1Back)
        Trade_Button_F1_hooverR = ResizeImage(My.Resources.Trade_Button_F1_hoover)
        Trade_Button_F1_normalR = ResizeImage(My.Resources.Trade_Button_F1_normal)
        Trade_Button_F1_aktivR = ResizeImage(My.Resources.Trade_Button_F1_aktiv)
        Trade_Button_F1_inaktivR = ResizeImage(My.Resources.Trade_Button_F1_inaktiv)
        SR99 = ResizeImage(My.Resources.S)              'ausgabeb
        S1R99 = ResizeImage(My.Resources.S1)
        Markt1R = ResizeImage(My.Resources.Markt1)
        Markt2R = ResizeImage(My.Resources.Markt2)
        cblueR = ResizeImage(My.Resources.cblue)
        SumR = ResizeImage(My.Resources.Sum)
        Sum1R = ResizeImage(My.Resources.Sum1)
        DeltaR = ResizeImage(My.Resources.Delta)
        Smile_F1_NormalR = ResizeImage(My.Resources.Smile_F1_Normal)
        Smile_F1_HooverR = ResizeImage(My.Resources.Smile_F1_Hoover)
        File_Back2R = ResizeImage(My.Resources.File_Back2)
        up1R = ResizeImage(My.Resources.up1)
        up2R = ResizeImage(My.Resources.up2)
        down1R = ResizeImage(My.Resources.down1)
        down2R = ResizeImage(My.Resources.down2)
        Kopfz1_bR = ResizeImage(My.Resources.Kopfz1_b)
        Kopfz2_bR = ResizeImage(My.Resources.Kopfz2_b)
        Kopfz1_b_enR = ResizeImage(My.Resources.Kopfz1_b_en)
        Kopfz2_b_enR = ResizeImage(My.Resources.Kopfz2_b_en)
        OKUEdR = ResizeImage(My.Resources.OKUEd)
        OKUEd_enR = ResizeImage(My.Resources.OKUEd_en)
        Basisz_gbR = ResizeImage(My.Resources.Basisz_gb)
        Basisz_gb_enR = ResizeImage(My.Resources.Basisz_gb_en)
        VBBaR = ResizeImage(My.Resources.VBBa)
        VBBhR = ResizeImage(My.Resources.VBBh)
        VBBsR = ResizeImage(My.Resources.VBBs)
        VodsR = ResizeImage(My.Resources.Vods)
        VodhR = ResizeImage(My.Resources.Vodh)
        VodgR = ResizeImage(My.Resources.Vodg)
        AuslgoR = ResizeImage(My.Resources.Auslgo)
        AuslstopR = ResizeImage(My.Resources.Auslstop)
        AuslhooverR = ResizeImage(My.Resources.Auslhoover)
        COMBOstopR = ResizeImage(My.Resources.COMBOstop)
        COMBOgoR = ResizeImage(My.Resources.COMBOgo)
        COMBOhooverR = ResizeImage(My.Resources.COMBOhoover)
        SmT_normalR = ResizeImage(My.Resources.SmT_normal)
        SMT_inaktivR = ResizeImage(My.Resources.SmT_inaktiv)
        SMT_aktivR = ResizeImage(My.Resources.SmT_aktiv)
        SMT_hooverR = ResizeImage(My.Resources.SmT_hoover)
        GSeGiR = ResizeImage(My.Resources.GSeGi)
        GSeGhR = ResizeImage(My.Resources.GSeGh)
        GSeGuR = ResizeImage(My.Resources.GSeGu)
        GSeGaR = ResizeImage(My.Resources.GSeGa)
        GSeGA1hR = ResizeImage(My.Resources.GSeGA1h)
        GSeGA1aR = ResizeImage(My.Resources.GseGA1a)
        GSeGA1iR = ResizeImage(My.Resources.GSeGA1i)
        GSeGB2hR = ResizeImage(My.Resources.GSeGB2h)
        GSeGB2aR = ResizeImage(My.Resources.GseGB2a)
        GSeGB2iR = ResizeImage(My.Resources.GSeGB2i)
        GSeGC3hR = ResizeImage(My.Resources.GSeGC3h)
        GSeGC3aR = ResizeImage(My.Resources.GseGC3a)
        GSeGC3iR = ResizeImage(My.Resources.GSeGC3i)
        GSeGD4hR = ResizeImage(My.Resources.GSeGD4h)
        GSeGD4aR = ResizeImage(My.Resources.GseGD4a)
        GSeGD4iR = ResizeImage(My.Resources.GSeGD4i)
        GSeThR = ResizeImage(My.Resources.GSeTh)
        GSeTuR = ResizeImage(My.Resources.GSeTu)
        GSeTiR = ResizeImage(My.Resources.GSeTi)
        GSeTaR = ResizeImage(My.Resources.GSeTa)
        up1aR = ResizeImage(My.Resources.up1a)
        up1bR = ResizeImage(My.Resources.up1b)
        down1aR = ResizeImage(My.Resources.down1a)
        down1bR = ResizeImage(My.Resources.down1b)
        HgPGinfo_1R = ResizeImage(My.Resources.HgPGinfo_1)
        NnormhR = ResizeImage(My.Resources.Nnormh)             'normales N
        NmaxhR = ResizeImage(My.Resources.Nmaxh)          'grösster n

    End Sub

    ''' <summary>
    ''' DPISkF is the horizontal DPI divided by 96. Example: 144 dpi gives 1.5 and 120 dpi gives
    ''' 1.25. Readings outside 20 to 500, within 0.5 of 96, or an exception while measuring, all
    ''' give 1.0.
    ''' </summary>
    Private Sub DIPFktBerechnen()
        Try
            Dim grDpi As Graphics = Me.CreateGraphics
            Dim YAchsEnt As Single = grDpi.DpiX
            grDpi.Dispose()
            If YAchsEnt < 20 Or YAchsEnt > 500 Then
                DPISkF = 1.0
                Exit Sub
            End If
            If Math.Abs(YAchsEnt - 96.0F) < 0.5 Then
                DPISkF = 1.0
                Exit Sub
            End If
            DPISkF = YAchsEnt / 96
        Catch ex As Exception
            DPISkF = 1.0
        End Try

    End Sub

    ''' <summary>
    ''' At factor 1.0 the original resource image is returned unchanged. Otherwise a new bitmap is
    ''' drawn with bicubic scaling. Example: 30×20 at 1.25 becomes 38×25, because CInt rounds 37.5
    ''' to the even 38. On any error the original image is returned.
    ''' </summary>
    Public Function ResizeImage(ByVal Bild As Image) As Image

        If DPISkF = 1.0 Then Return Bild

        Try
            Dim newSizebZ As Integer = CInt(Bild.Width * DPISkF)
            Dim newSizeH As Integer = CInt(Bild.Height * DPISkF)

            Dim newImage As Image = New Bitmap(newSizebZ, newSizeH)
            Using canvas = Graphics.FromImage(newImage)
                canvas.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                canvas.DrawImage(Bild, 0, 0, newSizebZ, newSizeH)
            End Using
            Return newImage
        Catch ex As Exception
            Return Bild
        End Try

    End Function

    #End Region

    ''' <summary>
    ''' The hover and normal logo images are fetched from KdspzfL each time instead of being cached.
    ''' </summary>
    Private Sub KdSpLg_MouseEnter(sender As Object, e As EventArgs) Handles KdSpLg.MouseEnter
        Dim KdaN As KdNrSpz = KdspzfL()
        KdSpLg.Image = KdaN.Bildh
    End Sub

    Private Sub KdSpLg_MouseLeave(sender As Object, e As EventArgs) Handles KdSpLg.MouseLeave
        Dim KdaN As KdNrSpz = KdspzfL()
        KdSpLg.Image = KdaN.Bildd

    End Sub

    Private Sub KdSpLg_Click(sender As Object, e As EventArgs) Handles KdSpLg.Click
        Dim KdaN As KdNrSpz = KdspzfL()
        ' The click opens Link1 only when it is not empty, through the shell's default handler.
        If KdaN.Link1 <> "" Then
            Process.Start(KdaN.Link1)
        End If
    End Sub


End Class
