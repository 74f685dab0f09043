' Reads the 16 main slots (E… arrays) and the 2 secondary slots (EB… arrays), of which only those
' marked "a" count, and fills form-wide fields from them. KLOe builds a sorted list of distinct
' EVT/EBVT values and sets GOLz, the start/end pairs, lengths and the summary text GP9Itxt. IVATM
' turns GOLz into positions GIntLz and base values GIVATM. IVErst reads GOLz, GIntLz, GIVATM,
' GP7klO and GP7llO, so KLOe and IVATM must run before it for current results. AKaneVf and Gphzoom
' pick a reference price from the first active slot, and Gphzoom derives three axis ranges and
' selects one.
Imports System.Math
Partial Public Class GSentw
    Inherits System.Windows.Forms.Form

    Private Sub KLOe()
        Dim e As Integer
        Dim a As Integer
        Dim g As Integer
        Dim h As Integer
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim m As Integer
        Dim n As Integer
        Dim o As Integer
        Dim p As Integer
        Dim r As Single
        Dim s As Single
        Dim VFjzHtx As String
        Dim VLzHtx As String
        Dim Sktxt As String
        Dim Smtxt As String
        Dim maxfl As Integer
        ' ExspW %
        maxfl = 19
        ' Verfall listloeschen
        For a = 0 To maxfl
            GVflist(a) = 0
        Next
        ' Verfall Jahre einordnen
        For e = 1 To 16
            If ETra(e) = "a" Then
                h = EVT(e)
                g = -1
                Do
                    g = g + 1
                    i = GVflist(g)
                    If h = i Then g = -1
                Loop Until (i = 0 Or g = -1)
                If g >= 0 Then
                    GVflist(g) = h
                End If
            End If
        Next
        ' aktives Verfall
        If GVflist(0) = 0 Or GVflist(1) = 0 Then
            GAVf = "e"
        Else
            GAVf = "m"
        End If
        ' Verfällt BL SS MS einordnen
        For e = 1 To 2
            If EBTra(e) = "a" And (EBTyp(e) = "F" Or EBTyp(e) = "V") Then
                h = EBVT(e)
                g = -1
                Do
                    g = g + 1
                    i = GVflist(g)
                    If h = i Then g = -1
                Loop Until (i = 0 Or g = -1)
                If g >= 0 Then
                    GVflist(g) = h
                End If
            End If
        Next
        ' Liste VerfallJahre sortieren - x Singularitäten rausnehmen
        g = -1
        Do
            g = g + 1
        Loop Until GVflist(g) = 0
        g = g - 1
        If g > 0 Then
            For e = 0 To g
                For a = 0 To g - 1
                    If GVflist(a) > GVflist(a + 1) Then
                        h = GVflist(a)
                        GVflist(a) = GVflist(a + 1)
                        GVflist(a + 1) = h
                    End If
                Next
            Next
        End If
        ' V ersetzen - bei U-Status BL Soll/Ist
        If GVflist(0) = 0 Then
            For e = 1 To 2
                If EBTra(e) = "a" And EBTyp(e) = "U" Then
                    GVflist(0) = DtneE(EBHdt(e), 365)
                End If
            Next
        End If
        ' ExspW %
        ' Lfzt von a, jüngste aktive zuerst suchen
        j = 542118449
        k = 0
        ' LfzE von a, jüngste aktive zuerst suchen
        l = 542118449
        m = 0
        rem SSsys suchen
        n = 542118449
        o = 0
        For p = 1 To 16
            If ETra(p) = "a" Then
                ' Inactive slots get 0, and IVATM and IVErst later read this array.
                GOLz(p) = Dtdf(EOHdt(p), EVT(p))
                ' Lfz ermitteln
            Else
                GOLz(p) = 0
            End If
        Next
        For p = 1 To 16
            If ETra(p) = "a" Then
                If GOLz(p) > k Then
                    k = GOLz(p)
                End If
                If GOLz(p) < j Then
                    j = GOLz(p)
                End If
            End If
        Next
        If j = 542118449 Then
            j = 0 : k = 0
        End If
        ' in globale Variable ablegen
        GP7klO = j : GP7llO = k
        ' l and m are the earliest and latest EOHdt/EBHdt over all active main and secondary
        ' slots.
        For p = 1 To 16
            If ETra(p) = "a" Then
                If EOHdt(p) > m Then
                    m = EOHdt(p)
                End If
                If EOHdt(p) < l Then
                    l = EOHdt(p)
                End If
            End If
        Next
        For p = 1 To 2
            If EBTra(p) = "a" Then
                If EBHdt(p) > m Then
                    m = EBHdt(p)
                End If
                If EBHdt(p) < l Then
                    l = EBHdt(p)
                End If
            End If
        Next
        If l = 542118449 Then
            l = 0 : m = 0
        End If
        ' in globale Variable ablegen
        GP9LEi = m : GP9EEi = l
        ' "e" also when nothing is active, since both are then 0.
        If m = l Then
            GAEg = "e"
        Else
            GAEg = "m"
        End If
        ' n is the smallest list value. The loop leaves o at the last nonzero entry: for [3,8,0]
        ' it yields o=8.
        n = GVflist(0)
        ' für momentan nur den ersten Verfall einsetzen
        p = 0
        Do
            o = GVflist(p)
            p = p + 1
        Loop Until GVflist(p) = 0
        If n = 0 Or o = 0 Then
            n = 0 : o = 0
        End If
        ' in globale Variable ablegen
        GP9EVfi = n : GP9LVfi = o
        ' "Ergebnis"
        GP9GSt = l : GP9GEd = o
        ' The length is computed only when both ends pass their lower limits, otherwise 0.
        If GP9GSt > 419438897 And GP9GEd > 419435057 Then
            GP9Gesl = Dtdf(GP9GSt, GP9GEd)
        Else
            GP9Gesl = 0
        End If
        ' 
        ' "Kaufen"
        If GP9BFlLE = "a" Then
            GP9SSt = m
        Else
            GP9SSt = l
        End If
        If GP9BFlEVf = "a" Then
            GP9SEd = GP9EVfi
        Else
            GP9SEd = GP9LVfi
        End If
        If GP9SSt > 419438897 And GP9SEd > 419435057 Then
            GP9Sysl = Dtdf(GP9SSt, GP9SEd)
        Else
            GP9Sysl = 0
        End If
        ' 
        If GP9Sysl < 1 Then
            GP9SSt = 0 : GP9SEd = 0 : GP9Sysl = 0
            GP9GSt = 0 : GP9GEd = 0 : GP9Gesl = 0
        End If
        ' 
        GP9S1.Minimum = 0
        ' The control's range follows the chosen length, which is 0 when nothing qualified.
        GP9S1.Maximum = GP9Sysl
        ' 
        r = 0
        s = 0
        For p = 1 To 16
            If ETra(p) = "a" And EOHdt(p) = GP9SSt Then
                r += EKU(p)
                s += 1
            End If
        Next
        If s > 0 Then
            GP9Udlb = r / s
        Else
            For p = 1 To 2
                If EBTra(p) = "a" And (EBTyp(p) = "U" Or EBTyp(p) = "F") Then
                    GP9Udlb = EBKU(p)
                End If
            Next
        End If
        ' 
        If ECoBw(0) = 1 And ECoBw(1) = 1 Then
            Dim EVT1 As Integer = 553652785
            Dim Udl As Single = 0
            For p = 1 To 16
                If ETra(p) = "a" Then
                    If EVT1 > EVT(p) Then
                        EVT1 = EVT(p) : Udl = EKU(p)
                    End If
                End If
            Next
            For p = 1 To 2
                If EBTra(p) = "a" And Mid(EUFDtlbl(p), 3, 2) = "HF" Then
                    If EVT1 > EBVT(p) Then
                        EVT1 = EBVT(p) : Udl = EBKU(p)
                    End If
                End If
            Next
            If Abs(GP9Udlb - Udl) < GP9Udlb / 2 Then
                GP9Udlb = Udl
            End If
        End If
        ' 
        If GP9Sysl = 0 Then Sktxt = TGS_90c
        If GP9Sysl > 0 And GP9BFlLE = "a" And GP9BFlEVf = "a" Then
            Sktxt = TGS_90d
        End If
        If GP9Sysl > 0 And GP9BFlLE = "i" And GP9BFlEVf = "a" Then
            Sktxt = TGS_90e
        End If
        If GP9Sysl > 0 And GP9BFlLE = "a" And GP9BFlEVf = "i" Then
            Sktxt = TGS_90f
        End If
        If GP9Sysl > 0 And GP9BFlLE = "i" And GP9BFlEVf = "i" Then
            Sktxt = TGS_90g
        End If
        Sktxt &= vbCrLf
        ' 
        VFjzHtx = TGS_90a & DItS(GP9SSt, 7) & " => " & DItS(GP9SEd, 7) & " = " & Format(GP9Sysl, "###0") & TGS_90k & vbCrLf
        VLzHtx = TGS_90b & DItS(GP9GSt, 7) & " => " & DItS(GP9GEd, 7) & " = " & Format(GP9Gesl, "###0") & TGS_90k & vbCrLf
        If Smmdlng = "a" Then
            Smtxt = TGS_90h
        Else
            Smtxt = TGS_90i
        End If
        GP9Itxt = Sktxt & VFjzHtx & VLzHtx & Smtxt
    End Sub

    ''' <summary>
    ''' MnOz starts at 100000 and MxOz at 0 as running minimum and maximum of GOLz. If MnOz is
    ''' unchanged, control falls to the reset at GAHFHL.
    ''' </summary>
    Private Sub IVATM()
        Dim MnOz As Integer = 100000
        Dim MxOz As Integer = 0
        ' GP7IVEk : GP7IVAk : GP7IVEl : GP7IVAl
        For k1 As Integer = 1 To 16
            GIVATM(k1) = 0
        Next
        Dim k3 As Integer
        Dim MnOzix As Integer = 0
        Dim MxOzix As Integer = 0
        For k3 = 1 To 16
            If ETra(k3) = "a" Then
                If GOLz(k3) > MxOz Then MxOz = GOLz(k3) : MxOzix = k3
                If GOLz(k3) < MnOz Then MnOz = GOLz(k3) : MnOzix = k3
            End If
        Next
        If MnOz <> 100000 Then
            ' GIntLz is each slot's linear position between the lowest and highest GOLz: min 30,
            ' max 90, slot 60 gives 0.5. With equal GOLz everywhere all positions are 0.
            Dim MxbeLz As Single = GOLz(MxOzix) - GOLz(MnOzix)
            For k3 = 1 To 16
                If ETra(k3) = "a" And MxbeLz > 0 Then
                    GIntLz(k3) = (GOLz(k3) - GOLz(MnOzix)) / MxbeLz
                Else
                    GIntLz(k3) = 0
                End If
            Next
            If ESeSe = "a" Then
                ' Bounds outside 1..500 reset all four values to 20, since every colon statement
                ' belongs to the single-line If.
                If GP7IVEk < 1 Or GP7IVEk > 500 Or GP7IVEl < 1 Or GP7IVEl > 500 Then GP7IVEk = 20 : GP7IVAk = 20 : GP7IVEl = 20 : GP7IVAl = 20
                For k3 = 1 To 16
                    If ETra(k3) = "a" Then
                        ' Linear interpolation: GP7IVEk 20, GP7IVEl 30 and position 0.5 give 25.
                        GIVATM(k3) = GP7IVEk + (GP7IVEl - GP7IVEk) * GIntLz(k3)
                    End If
                Next
            Else
                '   GP7IVEk : GP7IVAk : GP7IVEl : GP7IVAl
                Dim IVae As Single
                ' Each active slot is projected through IVATMEZ at its own price. The first "e"
                ' result jumps to the reset, and slots already handled keep their values.
                For eix = 1 To 16
                    If ETra(eix) = "a" Then
                        Dim Prjhl As ODaterw = IVATMEZ(eix, EKU(eix))
                        If Prjhl.Erg = "e" Then GoTo GAHFHL
                        IVae = Prjhl.KuIVB
                        GIVATM(eix) = IVae
                        If eix = MnOzix Then GP7IVEk = IVae : GP7IVAk = IVae
                        If eix = MxOzix Then GP7IVEl = IVae : GP7IVAl = IVae
                    End If
                Next eix
            End If
            ' The success path returns here and skips the reset.
            Exit Sub
        End If
GAHFHL:
        ' The reset also clears GP7klO and GP7llO, which KLOe set.
        GP7IVEk = 0 : GP7IVEl = 0 : GP7IVAk = 0 : GP7IVAl = 0
        GP7klO = 0 : GP7llO = 0
    End Sub

    Private Function IVATMEZ(ByVal znr As Integer, ByVal Udl As Single) As ODaterw

        Dim Prjhl1, Prjhl As ODaterw

        ' Inactive slots return only Erg "e"; callers check Erg before using other fields.
        If ETra(znr) <> "a" Then
            Prjhl.Erg = "e"
            IVATMEZ = Prjhl
            Exit Function
        End If
        ' The slot's structure is taken over, then fields are overridden, and Ulk gets the passed
        ' price. That makes the result depend on the price argument; IVErst passes 90% of EKU.
        Prjhl = OpzinStrukterw(znr) ' Für vergleiche mit "künftgen Prämien"
        Prjhl.Nlue = "i" : Prjhl.Prjd = EOHdt(znr) : Prjhl.hdt = EOHdt(znr)
        Prjhl.Stka = "a" : Prjhl.IVa = "O" : Prjhl.IVg = "i" : Prjhl.Vrfa = "i"
        Prjhl.KuIVa = "a" : Prjhl.Ulk = Udl
        Prjhl1 = OpDaktualerw(Prjhl)
        IVATMEZ = Prjhl1

    End Function

    Public Sub IVErst()
        Dim deTI As Single
        Dim Udl As Single
        Dim izE As Single
        Dim izA As Single
        Dim Siz As Single
        Dim BfeI As Single, BfeimI As Single
        Dim imIV As Single, Ivh As Single
        Dim aeBF As Single, KaeBF As Single
        Dim bze1 As Single, bze2 As Integer
        Dim ees As Single, Eesb As Single
        Dim bmain As Single
        Dim e As Integer
        ' bmain is a tenth of GP8We and drives the weight bze1 below.
        bmain = GP8We / 10
        imIV = GP7IVk : Ivh = GP7IVl
        ' Momentan  in Prm = in IVWb
        For e = 1 To 16
            If ETra(e) = "a" Then GIVE(e) = EIV(e) Else GIVE(e) = 0
        Next
        ' deT~I  berechnen 
        Dim ir As Single
        ' Vee1 is the smallest GOLz among active slots whose EOHdt equals EHdt. It stays 1000000
        ' when there is none, which disables the square-root adjustment below.
        Dim Vee1 As Integer = 1000000
        For e = 1 To 16
            If ETra(e) = "a" And EOHdt(e) = EHdt AndAlso GOLz(e) < Vee1 Then Vee1 = GOLz(e)
        Next
        ' GWIVE berechnen   Wobei alle GOLz parallel ihre Integrationswerte nehmen
        Dim Agsz As Single
        Dim lAgsz As Single
        Dim fA As Single
        Dim SyA As Single
        Dim geIVAbweichung As Integer = 0
        ' Für Kalibrierung
        For e = 1 To 16
            If ETra(e) = "a" Then
                GDIVE(e) = 0 : GWIVE(e) = 0
                ' Agsz is interpolated between GP7IVk and GP7IVl by GIntLz and applied as a
                ' percentage. Agsz 10 gives fA 1.1; GIVATM 20 then gives SyA 2, GIVaeATM 22 and
                ' GDIVE = GIVE + 2.
                Agsz = GP7IVk + (GP7IVl - GP7IVk) * GIntLz(e)
                fA = 1 + Agsz / 100    ' von x% IV ausgehend
                SyA = GIVATM(e) * fA - GIVATM(e)
                GIVaeATM(e) = GIVATM(e) + SyA
                GDIVE(e) = GIVE(e) + SyA       ' + Synchron Anpassung
                ' Slots whose GOLz equals the stored minimum or maximum scale the matching end
                ' values by the same factor.
                If GOLz(e) = GP7klO Then GP7IVAk = GP7IVEk * fA
                If GOLz(e) = GP7llO Then GP7IVAl = GP7IVEl * fA

                ' Default weight when no projection is made or the projection fails.
                bze1 = (bmain / 6.7) + 1
                deTI = GIVaeATM(e)
                If ESeSe <> "a" Then
                    Udl = EKU(e) : Udl -= Udl / 10     'U~daktuel ::90%
                    Dim pRjh1 As ODaterw = IVATMEZ(e, Udl)
                    If pRjh1.Erg <> "e" Then
                        ' BfeimI is the change of the projected value at 90% price against GIVATM.
                        ' It is pushed to at least 0.1 in magnitude, so the division at 389 never
                        ' divides by zero. BfeimI 0.5 with bmain 2 gives bze1 5.
                        BfeI = GIVATM(e) : BfeimI = pRjh1.KuIVB - BfeI
                        If BfeimI >= 0 And BfeimI < 0.1 Then BfeimI = 0.1
                        If BfeimI < 0 And BfeimI > -0.1 Then BfeimI = -0.1
                        bze1 = (BfeimI + bmain) / BfeimI ' Fahrzeuge bzogen auf --> IVWb
                        If Vee1 > 0 And Vee1 < 1000000 And EOHdt(e) >= EHdt Then
                            ' The excess of the weight over 1 shrinks with the square root of GOLz
                            ' relative to Vee1. At four times Vee1, ir is 2 and bze1 5 becomes 3.
                            ir = Sqrt(GOLz(e) / Vee1) ' andere Einflüsse angleichen
                            bze1 = (bze1 - 1) / ir + 1
                        End If
                    End If
                End If
                ' The weight scales only the shift from GIVaeATM toward GDIVE. Results that are
                ' nonpositive or below a fifth of GIVE are raised to GIVE/5.
                GWIVE(e) = deTI + (GDIVE(e) - deTI) * bze1       ' somit nur marge IV Anpassung
                GSWIVE(e) = bze1
                If GWIVE(e) < GIVE(e) / 5 Or GWIVE(e) <= 0 Then GWIVE(e) = GIVE(e) / 5
            End If
        Next
    End Sub

    Private Sub AKaneVf()
        Dim Udbl As Single = 0
        Dim e As Integer

        ' The price comes from the first active main slot; the GoTo skips the secondary search.
        ' Only without one is the first active secondary slot used, and with neither it stays 0.
        For e = 1 To 16
            If ETra(e) = "a" Then
                Udbl = EKU(e)
                GoTo AKaVgfd
            End If
        Next
        For e = 1 To 2
            If EBTra(e) = "a" Then
                Udbl = EBKU(e)
                Exit For
            End If
        Next
AKaVgfd:
        GP9Tb1k = Udbl
    End Sub

    Public Sub Gphzoom()
        ' KOnstante
        ' Abhängig vom aktiven Verfall nach Wahl der Verfallsteilung VTlg,
        ' jenachdem den Bereichsverlauf vomLFz ausgehend um den Durchschnittskurs des Verfalls vTlg einstellen
        Dim Kl As Single
        Dim VTlg, Udl As Single
        Dim i As Integer
        ' Udl ermitteln
        Udl = 0
        ' Same price choice as in AKaneVf: first active main slot, else first active secondary
        ' slot, else 0.
        For i = 1 To 16
            If ETra(i) = "a" Then Udl = EKU(i) : GoTo Udlfdi
        Next
        For i = 1 To 2
            If EBTra(i) = "a" Then Udl = EBKU(i) : Exit For
        Next
Udlfdi:
        Dim Agt As Integer = 0
        Dim ir As Integer = 805306368
        ' aktiven Verfall suchen
        For i = 1 To 16
            ' ir becomes the smallest EVT among active slots, and Agt the largest ELz among slots
            ' with that EVT.
            If ETra(i) = "a" Then
                If EVT(i) < ir Then ir = EVT(i)
            End If
        Next
        ' suche höchste Lfz
        For i = 1 To 16
            If ETra(i) = "a" Then
                If EVT(i) = ir Then
                    If ELz(i) > Agt Then Agt = ELz(i)
                End If
            End If
        Next
        ' ---------------
        VTlg = GP7klO
        ' VTlg prefers Agt and falls back to GP7klO. If Kl or VTlg is 0, both get defaults 20 and
        ' 365.
        If Agt > 0 Then VTlg = Agt
        Kl = GP7IVEk
        If Kl = 0 Or VTlg = 0 Then Kl = 20 : VTlg = 365
        Dim gbes(6), IVaeEk(6), hzEk, IVaeEl, IVaeBiEk, hzEl, IVaeBiEl As Single
        Dim IVaeBiEdu, IVaeEdu, hzEdu, IVaeBiEdo, IVaeEdo, hzEdo, IVaeBiEgu, IVaeEgu, hzEgu, IVaeBiEgo, IVaeEgo, hzEgo, IVaeBiEku, IVaeEku, hzEku, IVaeBiEko, IVaeEko, hzEko As Single
        Dim IVaeBiAdu, IVaeAdu, hzAdu, IVaeBiAdo, IVaeAdo, hzAdo, IVaeBiAgu, IVaeAgu, hzAgu, IVaeBiAgo, IVaeAgo, hzAgo, IVaeBiAku, IVaeAku, hzAku, IVaeBiAko, IVaeAko, hzAko As Single
        Dim IntlEk, IntlAk, IntlEl, IntlAl As Single
        ' Soll-IV-Start
        ' Diff_ Entwicklung von GeXu, GeXo, GeXSk (Spanne für Y-Achse)
        hzEdu = Kl / Sqrt(365 / VTlg) * 3
        If hzEdu < 7 Then hzEdu = 7
        If SkEw = 1 Then hzEdu = hzEdu * 2
        Dim EkEu As Single = hzEdu
        ' The cap of 100 keeps the lower bound at or above 0. With Udl 100 and 60, the range is 40
        ' to 160, symmetric around Udl.
        If EkEu >= 100 Then EkEu = 100
        GeXdu = Udl - Udl / 100 * EkEu : GeXdo = Udl + (Udl - GeXdu)
        gbes(0) = GeXdu : gbes(1) = GeXdo : gbes(2) = 0 : gbes(3) = 0 : gbes(4) = 0
        Dim hlp1() As Single = GSentwG.Gskalier(gbes)
        ' Only elements 2, 3 and 4 of the returned array are used, as lower bound, upper bound and
        ' step.
        GeXdu = hlp1(2) : GeXdo = hlp1(3) : GeXdSk = hlp1(4)
        ' A nonpositive lower bound is raised to an eighth of the step, and the upper bound moves
        ' up by seven eighths of it.
        If GeXdu <= 0 Then GeXdu = GeXdSk / 8 : GeXdo = GeXdo + GeXdSk / 8 * 7
        ' Glz
        ' Grf_Zoom_d =======================================================================================================================================================================

        ' ' Soll-IV-End
        ' ' Ist-IV-Start
        ' Diff_ Entwicklung von GeXu, GeXo, GeXSk (Spanne für Y-Achse)

        hzEgu = hzEdu * 2
        Dim EgEu As Single = hzEgu
        If EgEu >= 100 Then EgEu = 100
        GeXgu = Udl - Udl / 100 * EgEu : GeXgo = Udl + (Udl - GeXgu)
        gbes(0) = GeXgu : gbes(1) = GeXgo : gbes(2) = 0 : gbes(3) = 0 : gbes(4) = 0
        Dim hlp2() As Single = GSentwG.Gskalier(gbes)
        GeXgu = hlp2(2) : GeXgo = hlp2(3) : GeXgSk = hlp2(4)
        If GeXgu <= 0 Then GeXgu = GeXgSk / 8 : GeXgo = GeXgo + GeXgSk / 8 * 7
        ' Grf_Zoom_g
        ' Glg
        ' Grf_Zoom_k =======================================================================================================================================================================

        ' Ist-IV-Ende
        hzEku = hzEdu / 2
        Dim EkuEu As Single = hzEku
        If EkuEu >= 100 Then EkuEu = 100
        GeXku = Udl - Udl / 100 * EkuEu : GeXko = Udl + (Udl - GeXku)
        gbes(0) = GeXku : gbes(1) = GeXko : gbes(2) = 0 : gbes(3) = 0 : gbes(4) = 0
        Dim hlp3() As Single = GSentwG.Gskalier(gbes)
        GeXku = hlp3(2) : GeXko = hlp3(3) : GeXkSk = hlp3(4)
        If GeXku <= 0 Then GeXku = GeXkSk / 8 : GeXko = GeXko + GeXkSk / 8 * 7

        ' Any other GP9BFlZoom value leaves GeXu, GeXo and GeXSk at their previous values.
        If GP9BFlZoom = "d" Then GeXu = GeXdu : GeXo = GeXdo : GeXSk = GeXdSk    ' Schalter Y-Zommenge SOll oder lz optimal
        If GP9BFlZoom = "g" Then GeXu = GeXgu : GeXo = GeXgo : GeXSk = GeXgSk    ' Schalter Y-Zommenge Soll oder lz optimal
        If GP9BFlZoom = "k" Then GeXu = GeXku : GeXo = GeXko : GeXSk = GeXkSk    ' Schalter Y-Zommenge Soll oder lz optimal
        ' The nested single-line If checks the upper bound only after a nonpositive lower bound
        ' was replaced by the step.
        If GeXu <= 0 Then GeXu = GeXSk : If GeXu >= GeXo Then GeXo += GeXSk
        GXdu = GeXu : GXdo = GeXo : GXdSk = GeXSk               ' Splam

    End Sub

End Class
