''' <summary>
''' Draws chart line segments, a colour legend and a boxed panel of figures onto a caller-supplied
''' Graphics, using one shared set of module-level pens, colours, brushes and a font. GSSerezn picks
''' its pens from the mode Md and the series letter SrTyp, and from the global style flag GP4linai,
''' which selects either layered translucent strokes or a solid line with an offset shadow.
''' Legendeaus and DatFkasrb lay out rows from top to bottom by advancing a running y offset. They
''' include a block only when its global flag, or its FkData entry, is switched on. None of the
''' three returns a value; all output goes through g.
''' </summary>
Module GSSerzn
    ''' <summary>
    ''' Pens for the current GSSerezn call, kept at module level so they persist between calls. Zst
    ''' is the narrow top stroke and Zst1 the wider stroke under it. Zst2 and Zst3 are the shadow
    ''' strokes, set only on the GP4linai = "a" path and never reset on entry, so they carry over
    ''' from the previous call.
    ''' </summary>
    Private Zst, Zst1, Zst2, Zst3 As Pen
    ''' <summary>
    ''' Pens for the GP4linai = "i" path, named by mode letter and series letter. The four-argument
    ''' FromArgb takes alpha first, so every colour in this group is partly transparent. Each
    ''' 1-pixel pen has a 2-pixel companion with suffix 1, which is drawn beneath it.
    ''' </summary>
    Private FAsE As Color = Color.FromArgb(75, 44, 68, 246)
    Private SAsE As New Pen(FAsE, 1)
    Private FAsE1 As Color = Color.FromArgb(50, 44, 68, 246)
    Private SAsE1 As New Pen(FAsE1, 2)
    Private FAsG As Color = Color.FromArgb(50, 255, 0, 0)
    Private SAsG As New Pen(FAsG, 1)
    Private FAsG1 As Color = Color.FromArgb(75, 255, 0, 0)
    Private SAsG1 As New Pen(FAsG1, 2)
    Private FAsV As Color = Color.FromArgb(75, 50, 50, 50)
    Private SAsV As New Pen(FAsV, 1)
    Private FAsV1 As Color = Color.FromArgb(75, 50, 50, 50)
    Private SAsV1 As New Pen(FAsV1, 2)
    Private FAsO As Color = Color.FromArgb(50, 182, 34, 122)
    Private SAsO As New Pen(FAsO, 1)
    Private FAsO1 As Color = Color.FromArgb(25, 182, 34, 122)
    Private SAsO1 As New Pen(FAsO1, 2)
    Private FAsB As Color = Color.FromArgb(50, 225, 225, 9)
    Private SAsB As New Pen(FAsB, 1)
    Private FAsB1 As Color = Color.FromArgb(25, 225, 225, 9)
    Private SAsB1 As New Pen(FAsB1, 2)
    Private FAkE As Color = Color.FromArgb(75, 44, 68, 246)
    Private SAkE As New Pen(FAkE, 1)
    Private FAkE1 As Color = Color.FromArgb(25, 44, 68, 246)
    Private SAkE1 As New Pen(FAkE1, 2)
    Private FAkG As Color = Color.FromArgb(50, 255, 0, 0)
    Private SAkG As New Pen(FAkG, 1)
    Private FAkG1 As Color = Color.FromArgb(25, 255, 0, 0)
    Private SAkG1 As New Pen(FAkG1, 2)
    Private FAkV As Color = Color.FromArgb(75, 50, 50, 50)
    Private SAkV As New Pen(FAkV, 1)
    Private FAkV1 As Color = Color.FromArgb(25, 50, 50, 50)
    Private SAkV1 As New Pen(FAkV1, 2)
    Private FAkO As Color = Color.FromArgb(50, 221, 77, 159)
    Private SAkO As New Pen(FAkO, 1)
    Private FAkO1 As Color = Color.FromArgb(25, 221, 77, 159)
    Private SAkO1 As New Pen(FAkO1, 2)
    Private FAkB As Color = Color.FromArgb(50, 200, 200, 8)
    Private SAkB As New Pen(FAkB, 1)
    Private FAkB1 As Color = Color.FromArgb(25, 200, 200, 8)
    Private SAkB1 As New Pen(FAkB1, 2)
    Private FAhG As Color = Color.FromArgb(50, 0, 150, 0)
    Private SAhG As New Pen(FAhG, 1)
    Private FAhG1 As Color = Color.FromArgb(50, 0, 150, 0)
    Private SAhG1 As New Pen(FAhG1, 2)
    Private FAhO As Color = Color.FromArgb(50, 120, 120, 120)
    Private SAhO As New Pen(FAhO, 1)
    Private FAhO1 As Color = Color.FromArgb(25, 120, 120, 120)
    Private SAhO1 As New Pen(FAhO1, 2)
    Private FAhB As Color = Color.FromArgb(50, 180, 180, 0)
    Private SAhB As New Pen(FAhB, 1)
    Private FAhB1 As Color = Color.FromArgb(25, 180, 180, 0)
    Private SAhB1 As New Pen(FAhB1, 2)
    Private FAaE As Color = Color.FromArgb(50, 221, 121, 86)
    Private SAaE As New Pen(FAaE, 1)
    Private FAaE1 As Color = Color.FromArgb(25, 221, 121, 86)
    Private SAaE1 As New Pen(FAaE1, 2)
    Private FAaO As Color = Color.FromArgb(50, 100, 100, 100)
    Private SAaO As New Pen(FAaO, 1)
    Private FAaO1 As Color = Color.FromArgb(25, 100, 100, 100)
    Private SAaO1 As New Pen(FAaO1, 2)
    Private FAaB As Color = Color.FromArgb(50, 160, 160, 0)
    Private SAaB As New Pen(FAaB, 1)
    Private FAaB1 As Color = Color.FromArgb(25, 160, 160, 0)
    Private SAaB1 As New Pen(FAaB1, 2)
    ''' <summary>
    ''' Shadow pens for the GP4linai = "a" path. The 4-pixel pens are very faint (alpha 18 or 20)
    ''' and are drawn furthest from the line. The 2-pixel ones are denser and drawn closer to it.
    ''' The k-suffixed variants serve mode "k" for series E and V.
    ''' </summary>
    Private FSschE As Color = Color.FromArgb(20, 137, 151, 173)
    Private SSschE As New Pen(FSschE, 4)
    Private FSschE1 As Color = Color.FromArgb(150, 137, 151, 173)
    Private SSschE1 As New Pen(FSschE1, 2)
    Private FSschEk As Color = Color.FromArgb(20, 137, 151, 173)
    Private SSschEk As New Pen(FSschEk, 4)
    Private FSschE1k As Color = Color.FromArgb(160, 137, 151, 173)
    Private SSschE1k As New Pen(FSschE1k, 2)
    Private FSschG As Color = Color.FromArgb(20, 137, 151, 173)
    Private SSschG As New Pen(FSschG, 4)
    Private FSschG1 As Color = Color.FromArgb(160, 137, 151, 173)
    Private SSschG1 As New Pen(FSschG1, 2)
    Private FSschV As Color = Color.FromArgb(18, 137, 151, 173)
    Private SSschV As New Pen(FSschV, 4)
    Private FSschV1 As Color = Color.FromArgb(35, 137, 151, 173)
    Private SSschV1 As New Pen(FSschV1, 2)
    Private FSschVk As Color = Color.FromArgb(20, 137, 151, 173)
    Private SSschVk As New Pen(FSschVk, 4)
    Private FSschV1k As Color = Color.FromArgb(160, 137, 151, 173)
    Private SSschV1k As New Pen(FSschV1k, 2)
    ''' <summary>
    ''' Main pens for the "a" path. The three-argument FromArgb gives alpha 255, so each 1-pixel
    ''' line is solid, while each 2-pixel companion with suffix 1 has an explicit alpha and shows as
    ''' a soft halo. Series without a companion reuse the 1-pixel pen for both Zst and Zst1.
    ''' </summary>
    Private FSsE As Color = Color.FromArgb(51, 95, 242)
    Private SSsE As New Pen(FSsE, 1)
    Private FSsE1 As Color = Color.FromArgb(150, 51, 95, 242)
    Private SSsE1 As New Pen(FSsE1, 2)
    Private FSsG As Color = Color.FromArgb(255, 0, 0)
    Private SSsG As New Pen(FSsG, 1)
    Private FSsG1 As Color = Color.FromArgb(75, 255, 0, 0)
    Private SSsG1 As New Pen(FSsG1, 2)
    Private FSsV As Color = Color.FromArgb(0, 0, 0)
    Private SSsV As New Pen(FSsV, 1)
    Private FSsV1 As Color = Color.FromArgb(75, 0, 0, 0)
    Private SSsV1 As New Pen(FSsV1, 2)
    Private FSsO As Color = Color.FromArgb(233, 116, 243)
    Private SSsO As New Pen(FSsO, 1)
    Private FSsB As Color = Color.FromArgb(255, 255, 0)
    Private SSsB As New Pen(FSsB, 1)
    Private FSkE As Color = Color.FromArgb(6, 137, 248)
    Private SSkE As New Pen(FSkE, 1)
    Private FSkE1 As Color = Color.FromArgb(75, 6, 137, 248)
    Private SSkE1 As New Pen(FSkE1, 2)
    Private FSkG As Color = Color.FromArgb(247, 103, 52)
    Private SSkG As New Pen(FSkG, 1)
    Private FSkG1 As Color = Color.FromArgb(75, 247, 103, 52)
    Private SSkG1 As New Pen(FSkG1, 2)
    Private FSkV As Color = Color.FromArgb(5, 23, 127)
    Private SSkV As New Pen(FSkV, 1)
    Private FSkV1 As Color = Color.FromArgb(75, 5, 23, 127)
    Private SSkV1 As New Pen(FSkV1, 2)
    Private FSkO As Color = Color.FromArgb(228, 40, 245)
    Private SSkO As New Pen(FSkO, 1)
    Private FSkB As Color = Color.FromArgb(200, 200, 0)
    Private SSkB As New Pen(FSkB, 1)
    Private FShG As Color = Color.FromArgb(0, 170, 0)
    Private SShG As New Pen(FShG, 1)
    Private FShG1 As Color = Color.FromArgb(50, 0, 170, 0)
    Private SShG1 As New Pen(FShG1, 2)
    Private FShO As Color = Color.FromArgb(120, 120, 120)
    Private SShO As New Pen(FShO, 1)
    Private FShB As Color = Color.FromArgb(180, 180, 0)
    Private SShB As New Pen(FShB, 1)
    Private FSaE As Color = Color.FromArgb(221, 121, 86)
    Private SSaE As New Pen(FSaE, 1)
    Private FSaE1 As Color = Color.FromArgb(50, 221, 121, 86)
    Private SSaE1 As New Pen(FSaE1, 2)
    Private FSaO As Color = Color.FromArgb(100, 100, 100)
    Private SSaO As New Pen(FSaO, 1)
    Private FSaB As Color = Color.FromArgb(160, 160, 0)
    Private SSaB As New Pen(FSaB, 1)
    Private FSVe As Color = Color.FromArgb(0, 150, 0)
    Private SSVe As New Pen(FSVe, 1)
    Private FSVe1 As Color = Color.FromArgb(25, 0, 150, 0)
    Private SSVe1 As New Pen(FSVe1, 2)
    Private FSVf As Color = Color.FromArgb(50, 182, 34, 122)
    Private SSVf As New Pen(FSVf, 1)
    Private FSVf1 As Color = Color.FromArgb(25, 182, 34, 122)
    Private SSVf1 As New Pen(FSVf1, 2)
    Private FSVes As Color = Color.FromArgb(0, 170, 0)
    Private SSVes As New Pen(FSVes, 1)
    Private FSVe1s As Color = Color.FromArgb(50, 0, 170, 0)
    Private SSVe1s As New Pen(FSVe1s, 2)
    Private FSVfs As Color = Color.FromArgb(182, 34, 122)
    Private SSVfs As New Pen(FSVfs, 1)
    Private FSVf1s As Color = Color.FromArgb(25, 182, 34, 122)
    Private SSVf1s As New Pen(FSVf1s, 2)
    ''' <summary>
    ''' Opaque colours (three-argument FromArgb) for the legend's sample lines and label text, and
    ''' for the row labels in the info panel. FSVel and FSVfl share their RGB values with the pens
    ''' used for modes "e" and "f".
    ''' </summary>
    Private FAsEl As Color = Color.FromArgb(44, 68, 246)
    Private FAsGl As Color = Color.FromArgb(255, 0, 0)
    Private FAsVl As Color = Color.FromArgb(50, 50, 50)
    Private FAsOl As Color = Color.FromArgb(182, 34, 122)
    Private FAsBl As Color = Color.FromArgb(225, 225, 9)
    Private FAkEl As Color = Color.FromArgb(10, 138, 246)
    Private FAkGl As Color = Color.FromArgb(247, 103, 53)
    Private FAkVl As Color = Color.FromArgb(5, 23, 127)
    Private FAkOl As Color = Color.FromArgb(221, 77, 159)
    Private FAkBl As Color = Color.FromArgb(200, 200, 8)
    Private FAhGl As Color = Color.FromArgb(0, 150, 0)
    Private FAhOl As Color = Color.FromArgb(120, 120, 120)
    Private FAhBl As Color = Color.FromArgb(180, 180, 0)
    Private FAaEl As Color = Color.FromArgb(221, 121, 86)
    Private FAaOl As Color = Color.FromArgb(100, 100, 100)
    Private FAaBl As Color = Color.FromArgb(160, 160, 0)
    Private FSVel As Color = Color.FromArgb(0, 150, 0)  'green
    Private FSVfl As Color = Color.FromArgb(182, 34, 122)  'purple
    ''' <summary>
    ''' Colour of every section heading in both the legend and the info panel.
    ''' </summary>
    Private Vfbrx As Color = Color.FromArgb(182, 34, 122)

    ''' <summary>
    ''' A single font for all legend and panel text, created once and reused on every paint.
    ''' </summary>
    Private FTLgnde As New Font("Arial", 8, FontStyle.Regular)
    Private FSHPvmk As New SolidBrush(FAsE)
    ''' <summary>
    ''' Panel background and border. Fkgpinsel fills the box in the "a" line style and Fkgpinsela in
    ''' any other style; FkSdra draws the 2-pixel outline.
    ''' </summary>
    Private Fkgre As Color = Color.FromArgb(186, 209, 248)
    Private Fkgpinsel As New SolidBrush(Fkgre)
    Private Fkgrea As Color = Color.FromArgb(255, 255, 255)
    Private Fkgpinsela As New SolidBrush(Fkgrea)
    Private FkCdra As Color = Color.FromArgb(11, 11, 169)
    Private FkSdra As New Pen(FkCdra, 2)

    ''' <summary>
    ''' Draws one segment from (vix, viy) to (aix, aiy). Md picks the pen block (s, k, h, a, e or f)
    ''' and SrTyp picks the series within it. The global GP4linai decides the style: "i" gives
    ''' layered translucent strokes, "a" gives a shadowed solid line, and any other value draws
    ''' nothing.
    ''' </summary>
    Public Sub GSSerezn(ByVal vix As Integer, ByVal viy As Integer, ByVal aix As Integer, ByVal aiy As Integer, ByVal Md As Char, ByVal SrTyp As Char, ByVal Zr As Integer, ByVal g As Graphics)

        ' Both strokes default to SAsE, so the "i" path still has a pen when the Md/SrTyp pair
        ' matches no branch, for example mode "h" with series "E".
        Zst = SAsE
        Zst1 = SAsE
        ' Any value other than "i" jumps to the shadow style, and that block acts only when the
        ' value is "a".
        If Not GP4linai = "i" Then GoTo Gsx200
        '------------------2-----------------------------------------------------------------------------     
        If Md = "s" Then '----------------------------Aus-der-Berechnungstabelle--------------------------
            ' Mode "s" covers all five series letters E, G, V, O and B; any other letter leaves
            ' the SAsE defaults in place.
            If SrTyp = "E" Then
                Zst = SAsE : Zst1 = SAsE1
            ElseIf SrTyp = "G" Then
                Zst = SAsG : Zst1 = SAsG1
            ElseIf SrTyp = "V" Then
                Zst = SAsV : Zst1 = SAsV1
            ElseIf SrTyp = "O" Then
                Zst = SAsO : Zst1 = SAsO1
            ElseIf SrTyp = "B" Then
                Zst = SAsB : Zst1 = SAsB1
            End If
        End If
        ' Mode "k" accepts the same five letters as "s", but with its own pen set.
        If Md = "k" Then '--------------------------Aus-der-kuerzeren-Berechnungstabelle--------------------------
            If SrTyp = "E" Then
                Zst = SAkE : Zst1 = SAkE1
            ElseIf SrTyp = "G" Then
                Zst = SAkG : Zst1 = SAkG1
            ElseIf SrTyp = "V" Then
                Zst = SAkV : Zst1 = SAkV1
            ElseIf SrTyp = "O" Then
                Zst = SAkO : Zst1 = SAkO1
            ElseIf SrTyp = "B" Then
                Zst = SAkB : Zst1 = SAkB1
            End If
        End If
        ' Modes "h" and "a" each accept only three series letters (h: G, O, B; a: E, O, B). For
        ' any other letter the defaults stand.
        If Md = "h" Then '--------------------------Hist-Bereich--------------------------
            If SrTyp = "G" Then
                Zst = SAhG : Zst1 = SAhG1
            ElseIf SrTyp = "O" Then
                Zst = SAhO : Zst1 = SAhO1
            ElseIf SrTyp = "B" Then
                Zst = SAhB : Zst1 = SAhB1
            End If
        End If
        If Md = "a" Then '--------------------------Aktuell--------------------------
            If SrTyp = "E" Then
                Zst = SAaE : Zst1 = SAaE1
            ElseIf SrTyp = "O" Then
                Zst = SAaO : Zst1 = SAaO1
            ElseIf SrTyp = "B" Then
                Zst = SAaB : Zst1 = SAaB1
            End If
        End If
        ' Modes "e" and "f" accept only series "N".
        If Md = "e" Then
            If SrTyp = "N" Then
                Zst = SSVe : Zst1 = SSVe1
            End If
        ElseIf Md = "f" Then
            If SrTyp = "N" Then
                Zst = SSVf : Zst1 = SSVf1
            End If
        End If


Gs200:
        '-------------------------------------------------------------------------------------
        g.DrawLine(Zst1, vix, viy, aix, aiy)
        g.DrawLine(Zst1, vix, viy, aix, aiy)
        g.DrawLine(Zst, vix, viy, aix, aiy)
        g.DrawLine(Zst, vix, viy, aix, aiy)
        Exit Sub


' Shadow style: four pens are chosen for each Md/SrTyp pair. A pair with no branch leaves Zst and
' Zst1 at SAsE, but Zst2 and Zst3 at whatever an earlier call set. If no call has set them yet
' they are Nothing; DrawLine then throws ArgumentNullException, the Catch below discards it, and
' no part of that segment appears.
Gsx200:
        '------------------1--------------------------------------------------------------------------------------
        If GP4linai = "a" Then

            ' Mode "s" again covers E, G, V, O and B. E, G and V each get their own shadow pair,
            ' while O and B borrow the G shadow pens.
            If Md = "s" Then '------------------Aus-der-Berechnungstabelle-----------------
                If SrTyp = "E" Then
                    Zst = SSsE : Zst1 = SSsE1 : Zst2 = SSschE : Zst3 = SSschE1
                ElseIf SrTyp = "G" Then
                    Zst = SSsG : Zst1 = SSsG1 : Zst2 = SSschG : Zst3 = SSschG1
                ElseIf SrTyp = "V" Then
                    Zst = SSsV : Zst1 = SSsV1 : Zst2 = SSschV : Zst3 = SSschV1
                ElseIf SrTyp = "O" Then
                    ' Series O and B have no 2-pixel companion, so their solid 1-pixel pen serves
                    ' as both Zst and Zst1.
                    Zst = SSsO : Zst1 = SSsO : Zst2 = SSschG : Zst3 = SSschG1
                ElseIf SrTyp = "B" Then
                    Zst = SSsB : Zst1 = SSsB : Zst2 = SSschG : Zst3 = SSschG1
                End If
            End If

            If Md = "k" Then '------------------Aus-der-kuerzeren-Berechnungstabelle-----------------
                If SrTyp = "E" Then
                    ' Mode "k" has dedicated k-suffixed shadow pens for E and V. G, O and B share
                    ' the common G shadow pens.
                    Zst = SSkE : Zst1 = SSkE1 : Zst2 = SSschEk : Zst3 = SSschE1k
                ElseIf SrTyp = "G" Then
                    Zst = SSkG : Zst1 = SSkG1 : Zst2 = SSschG : Zst3 = SSschG1
                ElseIf SrTyp = "V" Then
                    Zst = SSkV : Zst1 = SSkV1 : Zst2 = SSschVk : Zst3 = SSschV1k
                ElseIf SrTyp = "O" Then
                    Zst = SSkO : Zst1 = SSkO : Zst2 = SSschG : Zst3 = SSschG1
                ElseIf SrTyp = "B" Then
                    Zst = SSkB : Zst1 = SSkB : Zst2 = SSschG : Zst3 = SSschG1
                End If
            End If

            ' The history block in this style gives G a soft companion pen, while O and B draw
            ' both strokes with the same 1-pixel pen.
            If Md = "h" Then '--------------------------Hist-Bereich--------------------------
                If SrTyp = "G" Then
                    Zst = SShG : Zst1 = SShG1 : Zst2 = SSschG : Zst3 = SSschG1
                ElseIf SrTyp = "O" Then
                    Zst = SShO : Zst1 = SShO : Zst2 = SSschG : Zst3 = SSschG1
                ElseIf SrTyp = "B" Then
                    Zst = SShB : Zst1 = SShB : Zst2 = SSschG : Zst3 = SSschG1
                End If
            End If

            If Md = "a" Then '------------------Aktuell-----------------
                If SrTyp = "E" Then
                    Zst = SSaE : Zst1 = SSaE1 : Zst2 = SSschG : Zst3 = SSschG1
                ElseIf SrTyp = "O" Then
                    Zst = SSaO : Zst1 = SSaO : Zst2 = SSschG : Zst3 = SSschG1
                ElseIf SrTyp = "B" Then
                    Zst = SSaB : Zst1 = SSaB : Zst2 = SSschG : Zst3 = SSschG1
                End If
            End If


            ' Modes "e" and "f" use their s-suffixed solid pens with the shared G shadow, and
            ' again only for series "N".
            If Md = "e" Then
                If SrTyp = "N" Then
                    Zst = SSVes : Zst1 = SSVe1s : Zst2 = SSschG : Zst3 = SSschG1
                End If
            ElseIf Md = "f" Then
                If SrTyp = "N" Then
                    Zst = SSVfs : Zst1 = SSVf1s : Zst2 = SSschG : Zst3 = SSschG1
                End If
            End If


Gsx201:
            '-------------------------------------------------------------------------------------
            Try
                ' The shadow is drawn first. The faint 4-pixel pen goes 2 pixels right and 3 down,
                ' and the 2-pixel pen goes 2 right and 1 down, so the real line drawn afterwards
                ' at the true coordinates stays on top. For example, a segment (10,20)-(50,60)
                ' gets shadows at (12,23)-(52,63) and (12,21)-(52,61).
                g.DrawLine(Zst2, vix + 2, viy + 3, aix + 2, aiy + 3)
                g.DrawLine(Zst3, vix + 2, viy + 1, aix + 2, aiy + 1)

                ' The wider halo goes first, then the 1-pixel solid line over it at the same
                ' coordinates.
                g.DrawLine(Zst1, vix, viy, aix, aiy)
                g.DrawLine(Zst, vix, viy, aix, aiy)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Draws the legend near the right edge of the plot, with one titled block per visible line
    ''' family. Each row is a 15-pixel sample line in the family's colour followed by its label.
    ''' Blocks stack downward at 11 pixels per row, and the optional O and B rows appear only when a
    ''' matching pair of data flags is set.
    ''' </summary>
    Public Sub Legendeaus(ByVal g As Graphics)
        Dim StF As New StringFormat
        Dim l As Integer
        ' Noetpvi and Noetbtnd start as "i" and become "a" when any checked index has both of its
        ' flags set to "a". They decide whether the O and B rows of every block are drawn.
        Dim Noetpvi As Char = "i"

        Dim Noetbtnd As Char = "i"
        '-----------------------------------------
        For l = 1 To 16
            ' Indices 1 to 16 are checked, and the loop leaves at the first match, since one match
            ' is enough. Index 0 is never read.
            If ETraa(l) = "a" And Gdaot(l) = "a" Then Noetpvi = "a" : Exit For
        Next
        ' The same test, over indices 1 and 2 only.
        For l = 1 To 2
            If EBTraa(l) = "a" And Gdabt(l) = "a" Then Noetbtnd = "a" : Exit For
        Next
        Dim Cdiff As Integer
        Cdiff = 0
        ' When EXAPIVdG is "a" the whole legend moves 30 pixels lower.
        If EXAPIVdG = "a" Then Cdiff = 30

        Dim shiex, shiey As Integer
        ' The anchor is 85 pixels left of GFrx. Samples run from shiex to shiex + 15 and text
        ' starts at shiex + 20. Example: GFrx 800 and GFoy 40 with no shift give samples from x
        ' 715 to 730, text at x 735 and the first row at y 76.
        shiex = GFrx - 85
        shiey = GFoy + 36 + Cdiff

        ' The first block has no gap before its heading, so it starts at the anchor; every later
        ' block first adds an 11-pixel gap. A full block with both optional rows advances shiey by
        ' 66: the heading plus five rows of 11.
        If GP9FlSM = "a" Then '-----Einzelebene
            g.DrawString(TGS_115a, FTLgnde, New SolidBrush(Vfbrx), shiex + 20, shiey, StF)   '-Bez. oben links
            shiey += 11
            ' The sample is drawn 7 pixels below the row top, so it lines up with the label text
            ' drawn from the same shiey.
            g.DrawLine(New Pen(FAsEl), shiex, shiey + 7, shiex + 15, shiey + 7)
            g.DrawString(TGS_120a, FTLgnde, New SolidBrush(FAsEl), shiex + 20, shiey, StF)
            shiey += 11
            g.DrawLine(New Pen(FAsGl), shiex, shiey + 7, shiex + 15, shiey + 7)
            g.DrawString(TGS_120b, FTLgnde, New SolidBrush(FAsGl), shiex + 20, shiey, StF)
            shiey += 11
            g.DrawLine(New Pen(FAsVl), shiex, shiey + 7, shiex + 15, shiey + 7)
            g.DrawString(TGS_120c, FTLgnde, New SolidBrush(FAsVl), shiex + 20, shiey, StF)
            shiey += 11
            ' The O row appears only when the first loop set Noetpvi to "a".
            If Noetpvi = "a" Then
                g.DrawLine(New Pen(FAsOl), shiex, shiey + 7, shiex + 15, shiey + 7)
                g.DrawString(TGS_120d, FTLgnde, New SolidBrush(FAsOl), shiex + 20, shiey, StF)
                shiey += 11
            End If
            ' The B row appears only when the second loop set Noetbtnd to "a".
            If Noetbtnd = "a" Then
                g.DrawLine(New Pen(FAsBl), shiex, shiey + 7, shiex + 15, shiey + 7)
                g.DrawString(TGS_120e, FTLgnde, New SolidBrush(FAsBl), shiex + 20, shiey, StF)
                shiey += 11
            End If
        End If
        ' The second block reuses the same labels, drawn in the k-suffixed legend colours.
        If GP6Smai = "a" Then '-----Mehrebenen
            shiey += 11
            g.DrawString(TGS_115b, FTLgnde, New SolidBrush(Vfbrx), shiex + 20, shiey, StF)   '-Bez. oben links
            shiey += 11
            g.DrawLine(New Pen(FAkEl), shiex, shiey + 7, shiex + 15, shiey + 7)
            g.DrawString(TGS_120a, FTLgnde, New SolidBrush(FAkEl), shiex + 20, shiey, StF)
            shiey += 11
            g.DrawLine(New Pen(FAkGl), shiex, shiey + 7, shiex + 15, shiey + 7)
            g.DrawString(TGS_120b, FTLgnde, New SolidBrush(FAkGl), shiex + 20, shiey, StF)
            shiey += 11
            g.DrawLine(New Pen(FAkVl), shiex, shiey + 7, shiex + 15, shiey + 7)
            g.DrawString(TGS_120c, FTLgnde, New SolidBrush(FAkVl), shiex + 20, shiey, StF)
            shiey += 11
            If Noetpvi = "a" Then
                g.DrawLine(New Pen(FAkOl), shiex, shiey + 7, shiex + 15, shiey + 7)
                g.DrawString(TGS_120d, FTLgnde, New SolidBrush(FAkOl), shiex + 20, shiey, StF)
                shiey += 11
            End If
            If Noetbtnd = "a" Then
                g.DrawLine(New Pen(FAkBl), shiex, shiey + 7, shiex + 15, shiey + 7)
                g.DrawString(TGS_120e, FTLgnde, New SolidBrush(FAkBl), shiex + 20, shiey, StF)
                shiey += 11
            End If
        End If

        ' The history block needs both its flag and HDUl above zero. It has no E or V rows, in
        ' line with the "h" pens in GSSerezn, which cover only G, O and B.
        If GP6Heai = "a" And HDUl > 0 Then '-----Hist.daten uebereinanderstellen
            shiey += 11
            g.DrawString(TGS_115c, FTLgnde, New SolidBrush(Vfbrx), shiex + 20, shiey, StF)   '-Bez. oben links
            shiey += 11
            g.DrawLine(New Pen(FAhGl), shiex, shiey + 7, shiex + 15, shiey + 7)
            g.DrawString(TGS_120b, FTLgnde, New SolidBrush(FAhGl), shiex + 20, shiey, StF)
            shiey += 11
            If Noetpvi = "a" Then
                g.DrawLine(New Pen(FAhOl), shiex, shiey + 7, shiex + 15, shiey + 7)
                g.DrawString(TGS_120d, FTLgnde, New SolidBrush(FAhOl), shiex + 20, shiey, StF)
                shiey += 11
            End If
            If Noetbtnd = "a" Then
                g.DrawLine(New Pen(FAhBl), shiex, shiey + 7, shiex + 15, shiey + 7)
                g.DrawString(TGS_120e, FTLgnde, New SolidBrush(FAhBl), shiex + 20, shiey, StF)
                shiey += 11
            End If
        End If

        ' This block lists E first, then the optional O and B rows, matching the series that the
        ' "a" pens cover.
        If EAPIModus = "a" Then '------AI-Punkte API Modus
            shiey += 11
            g.DrawString(TGS_115d, FTLgnde, New SolidBrush(Vfbrx), shiex + 20, shiey, StF)   '-Bez. oben links
            shiey += 11
            g.DrawLine(New Pen(FAaEl), shiex, shiey + 7, shiex + 15, shiey + 7)
            g.DrawString(TGS_120a, FTLgnde, New SolidBrush(FAaEl), shiex + 20, shiey, StF)
            shiey += 11
            If Noetpvi = "a" Then
                g.DrawLine(New Pen(FAaOl), shiex, shiey + 7, shiex + 15, shiey + 7)
                g.DrawString(TGS_120d, FTLgnde, New SolidBrush(FAaOl), shiex + 20, shiey, StF)
                shiey += 11
            End If
            If Noetbtnd = "a" Then
                g.DrawLine(New Pen(FAaBl), shiex, shiey + 7, shiex + 15, shiey + 7)
                g.DrawString(TGS_120e, FTLgnde, New SolidBrush(FAaBl), shiex + 20, shiey, StF)
                shiey += 11
            End If
        End If

        ' Function block. Its heading switches to TGS_115f when GP9FlVT is "T", and its two rows
        ' always appear, with no optional rows.
        If GP9BFlVtf = "a" Then
            Dim Ber1 As String = TGS_115e
            If GP9FlVT = "T" Then Ber1 = TGS_115f
            shiey += 11
            g.DrawString(Ber1, FTLgnde, New SolidBrush(Vfbrx), shiex + 20, shiey, StF)   '-Bez. oben links
            shiey += 11
            g.DrawLine(New Pen(FSVel), shiex, shiey + 7, shiex + 15, shiey + 7)
            g.DrawString(TGS_120a, FTLgnde, New SolidBrush(FSVel), shiex + 20, shiey, StF)
            shiey += 11
            g.DrawLine(New Pen(FSVfl), shiex, shiey + 7, shiex + 15, shiey + 7)
            g.DrawString(TGS_120b, FTLgnde, New SolidBrush(FSVfl), shiex + 20, shiey, StF)
            shiey += 11
        End If
    End Sub
    ''' <summary>
    ''' Draws a boxed panel of values from FkData = ErstDatFk(FkX) at the top left of the plot, with
    ''' one section for each FkData flag above zero. When ECoBw(0) and ECoBw(1) are both 1, it adds
    ''' a backwardation/contango section. The box size is worked out before any drawing, and the
    ''' panel is skipped entirely when it would be too tall.
    ''' </summary>
    Public Sub DatFkasrb(ByVal FkX As Single, ByVal FkY As Single, ByVal g As Graphics)

        Dim kngMDold As Integer
        kngMDold = 0
        ' kngMDold turns on the backwardation section. It also fixes the box width, adds height,
        ' and overrides the early exit below.
        If ECoBw(0) = 1 And ECoBw(1) = 1 Then        'Backwardation
            kngMDold = 1
        End If


        ' Indices 0 to 29 of this array are read, so it needs 30 entries for every section to
        ' draw. Indices 1 and 23 are read on every call that gets past the exit test.
        Dim FkData() As Single = ErstDatFk(FkX)

        ' A negative FkData(0) means no panel, except in backwardation mode, which draws
        ' regardless.
        If FkData(0) < 0 And kngMDold = 0 Then Exit Sub


        Dim OhiTer As Integer
        Dim iz As Integer

        ' The width is 6 pixels per unit of FkData(23) plus 35, with a floor of 74. FkData(23) =
        ' 10 gives 95; FkData(23) = 5 gives 65, which is raised to 74. Backwardation mode sets the
        ' width to 130 whatever the data says.
        OhiTer = (FkData(23) * 6) + 35
        If OhiTer < 74 Then OhiTer = 74
        If kngMDold = 1 Then OhiTer = 130 'BackwardationCount, minimal .n Platz

        ' Assigning the Double result of / to an Integer rounds halves to even, so width 95 gives
        ' 47.5 and stores 48. This half-width is where the centred headings go.
        Dim ZeleyHalb As Integer = OhiTer / 2
        Dim Ofhmal = FkData(1)
        Dim GrflfsrYh = GFlx
        Dim OZlz As Integer = 12

        ' The height is 12 pixels per row counted in FkData(1), plus 9; 10 rows give 129.
        ' Backwardation adds 4 + 11 × 18 = 202 more. If the total exceeds GFHoy + 12 the method
        ' returns before drawing anything, and that skips the GrPrZtp call at the end too.
        iz = Ofhmal * OZlz + 9
        If kngMDold = 1 Then iz = iz + 4 + 11 * 18
        If iz > GFHoy + 12 Then Exit Sub
        Dim GrflfsrY As Integer
        ' The box top is the smaller of GFoy + 39 and GFoy + 81, which is GFoy + 39. The left edge
        ' is GFlx.
        GrflfsrY = GFoy + 39
        Dim GrflfsrYz As Integer
        GrflfsrYz = GFoy + 81
        If GrflfsrYz < GrflfsrY Then GrflfsrY = GrflfsrYz

        ' The background follows the line style: Fkgpinsel behind the shadowed "a" lines,
        ' Fkgpinsela otherwise. The border is drawn after the fill so it stays visible.
        If GP4linai = "a" Then
            g.FillRectangle(Fkgpinsel, GrflfsrYh, GrflfsrY, OhiTer, iz)
        Else
            g.FillRectangle(Fkgpinsela, GrflfsrYh, GrflfsrY, OhiTer, iz)
        End If

        g.DrawRectangle(FkSdra, GrflfsrYh, GrflfsrY, OhiTer, iz)
        ' iay is the running offset from the box top. It starts with 3 pixels of padding and grows
        ' by OZlz for each row.
        Dim iay As Integer = 3

        ' Labels are left-aligned 3 pixels in from the left edge, and numbers are right-aligned 3
        ' pixels in from the right edge (GrflfsrYh + OhiTer - 3). Headings are centred on
        ' GrflfsrYh + ZeleyHalb.
        Dim TtS As New StringFormat
        TtS.Alignment = StringAlignment.Near
        Dim TtC As New StringFormat
        TtC.Alignment = StringAlignment.Far
        Dim TtSR As New StringFormat
        TtSR.Alignment = StringAlignment.Center
        '--Vtf
        Dim Vztlfscbr As Color

        ' Each section is gated by its own flag (FkData 2, 7, 12, 15 or 18) being above zero; zero
        ' or negative hides it. Because the test is written as Not <= 0, a NaN flag also shows the
        ' section. Values use "0.00" and are coloured Vsf when zero or positive and Vfbr when
        ' negative; -1.234 prints as -1.23 in Vfbr.
        If Not FkData(2) <= 0 Then
            g.DrawString(TGS_115a, FTLgnde, New SolidBrush(Vfbrx),
            GrflfsrYh + ZeleyHalb, GrflfsrY + iay, TtSR)   '-Bez. oben links
            iay += OZlz
            ' Four rows: values 3 to 6, each with its label in a legend colour.
            g.DrawString(TGS_117a, FTLgnde, New SolidBrush(FAsGl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(3) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(FkData(3), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz
            g.DrawString(TGS_117b, FTLgnde, New SolidBrush(FAsEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(4) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(FkData(4), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz
            g.DrawString(TGS_117c, FTLgnde, New SolidBrush(FAsGl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(5) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(FkData(5), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz
            g.DrawString(TGS_117d, FTLgnde, New SolidBrush(FAsVl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(6) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(FkData(6), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz
        End If
        '--Btnd
        If Not FkData(7) <= 0 Then
            ' The second section uses the k-suffixed legend colours, with values 8 to 11.
            g.DrawString(TGS_115b, FTLgnde, New SolidBrush(Vfbrx),
            GrflfsrYh + ZeleyHalb, GrflfsrY + iay, TtSR)   '-Bez. oben links
            iay += OZlz
            g.DrawString(TGS_117a, FTLgnde, New SolidBrush(FAkGl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(8) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(FkData(8), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz
            g.DrawString(TGS_117b, FTLgnde, New SolidBrush(FAkEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(9) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(FkData(9), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz
            g.DrawString(TGS_117c, FTLgnde, New SolidBrush(FAkGl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(10) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(FkData(10), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz
            g.DrawString(TGS_117d, FTLgnde, New SolidBrush(FAkVl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(11) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(FkData(11), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz
        End If
        '--histBereich
        If Not FkData(12) <= 0 Then
            ' The history section has two rows, values 13 and 14, both labelled in the history
            ' colour.
            g.DrawString(TGS_115c, FTLgnde, New SolidBrush(Vfbrx), GrflfsrYh + ZeleyHalb, GrflfsrY + iay, TtSR)   '-Bez. oben links
            iay += OZlz
            g.DrawString(TGS_117a, FTLgnde, New SolidBrush(FAhGl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(13) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(FkData(13), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz
            g.DrawString(TGS_117c, FTLgnde, New SolidBrush(FAhGl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(14) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(FkData(14), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz
        End If

        '--Aktuell
        If Not FkData(15) <= 0 Then
            ' Two rows, values 16 and 17, both labelled in the FAaEl colour.
            g.DrawString(TGS_115d, FTLgnde, New SolidBrush(Vfbrx),
            GrflfsrYh + ZeleyHalb, GrflfsrY + iay, TtSR)   '-Bez. oben links
            iay += OZlz
            g.DrawString(TGS_117a, FTLgnde, New SolidBrush(FAaEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(16) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(FkData(16), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz
            g.DrawString(TGS_117b, FTLgnde, New SolidBrush(FAaEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(17) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(FkData(17), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz
        End If
        '---exAPI
        If Not FkData(18) <= 0 Then
            ' The values are copied to locals for printing, while the sign test for their colour
            ' reads FkData(19) and FkData(20) directly; both hold the same number.
            Dim exapiw As Single = FkData(19) '-w
            Dim exapir As Single = FkData(20)

            ' Heading precedence: TGS_115e by default, TGS_115f when the function flag is on with
            ' type "T", and the fixed text "Pb-function" whenever GP9BFlWb is "a", since that test
            ' runs last.
            Dim Ber1 As String = TGS_115e
            If GP9BFlVtf = "a" And GP9FlVT = "T" Then Ber1 = TGS_115f
            If GP9BFlWb = "a" Then Ber1 = "Pb-function"
            g.DrawString(Ber1, FTLgnde, New SolidBrush(Vfbrx),
           GrflfsrYh + ZeleyHalb, GrflfsrY + iay, TtSR)

            iay += OZlz
            g.DrawString(TGS_117b, FTLgnde, New SolidBrush(FSVel), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(19) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(exapiw, "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz
            g.DrawString(TGS_117c, FTLgnde, New SolidBrush(FSVfl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            If FkData(20) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
            g.DrawString(Format(exapir, "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz

            ' The P/L row needs all four settings at once, and it takes its value from FkData(29).
            If GP4Fkai = "a" And GP9BFlVtf = "a" And GP9FlVT = "T" And GP9FlVTvr = "f" Then

                g.DrawString("P/L %", FTLgnde, New SolidBrush(FSVfl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
                If FkData(29) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
                g.DrawString(Format(FkData(29), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
                iay += OZlz
            End If
            '----exAPI-verschiedene Varianten ----------------------------------------------
            If FkData(18) >= 2 Then

                g.DrawString("Prm.", FTLgnde, New SolidBrush(FSVfl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
                If FkData(24) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
                g.DrawString(Format(FkData(24), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
                iay += OZlz
                g.DrawString("i.W.", FTLgnde, New SolidBrush(FSVfl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
                If FkData(25) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
                g.DrawString(Format(FkData(25), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
                iay += OZlz
                g.DrawString("IV+r", FTLgnde, New SolidBrush(FSVfl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
                If FkData(26) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
                g.DrawString(Format(FkData(26), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
                iay += OZlz
                g.DrawString("IV", FTLgnde, New SolidBrush(FSVfl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
                If FkData(27) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
                g.DrawString(Format(FkData(27), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
                iay += OZlz
                g.DrawString("r", FTLgnde, New SolidBrush(FSVfl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
                If FkData(28) >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr
                g.DrawString(Format(FkData(28), "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
                iay += OZlz
            End If
        End If


        '############################################################################################################
        '---Backwardation
        If kngMDold = 1 Then

            ' The backwardation section is drawn after all the others, with a blank row before its
            ' heading. Its figures come from ECoBw and its dates from DItS applied to GP9GSt and
            ' GP9PD.
            Dim Bwdv, VtfB As Single
            Dim Ber As String

            VtfB = 0
            iay += OZlz
            Ber = "Backwrdtn./Cntng."

            g.DrawString(Ber, FTLgnde, New SolidBrush(Vfbrx),
            GrflfsrYh + ZeleyHalb, GrflfsrY + iay, TtSR)
            iay += OZlz

            Ber = "First entry: "
            g.DrawString(Ber, FTLgnde, New SolidBrush(FAsEl),
            GrflfsrYh + 3, GrflfsrY + iay, TtS)

            Ber = DItS(GP9GSt, 5)
            g.DrawString(Ber, FTLgnde, New SolidBrush(Vsf),
            GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz

            Ber = "Future 1: "
            g.DrawString(Ber, FTLgnde, New SolidBrush(FAsEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            g.DrawString(Format(ECoBw(8), "0.00"), FTLgnde, New SolidBrush(Vsf), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz

            Ber = "Future 2: "
            g.DrawString(Ber, FTLgnde, New SolidBrush(FAsEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            g.DrawString(Format(ECoBw(3), "0.00"), FTLgnde, New SolidBrush(Vsf), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz

            ' The spread is Future 2 minus Future 1. For example, 101.50 - 100.00 = 1.50 gives
            ' "Contango:" in Vfbr, while a negative spread gives "Bckwrdtn.:" in Vsf. That is the
            ' reverse of the sign colouring used in the sections above.
            Bwdv = ECoBw(3) - ECoBw(8)
            If Bwdv >= 0 Then
                Ber = "Contango:"
            Else
                Ber = "Bckwrdtn.:"
            End If
            g.DrawString(Ber, FTLgnde, New SolidBrush(FAsEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)

            If Bwdv < 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr

            g.DrawString(Format(Bwdv, "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            ' Two row heights leave a blank line between groups.
            iay += (2 * OZlz)

            Ber = "Prjctn.date:"
            g.DrawString(Ber, FTLgnde, New SolidBrush(FAsEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            Ber = DItS(GP9PD, 5)
            g.DrawString(Ber, FTLgnde, New SolidBrush(Vsf), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz

            Ber = "Simulation:"
            g.DrawString(Ber, FTLgnde, New SolidBrush(FAsEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            iay += OZlz
            ' The simulated spread is read directly from ECoBw(9), and it is labelled and coloured
            ' by the same sign rule.
            Bwdv = ECoBw(9)
            If Bwdv >= 0 Then
                Ber = "Contango:"
            Else
                Ber = "Bckwrdtn.:"
            End If
            g.DrawString(Ber, FTLgnde, New SolidBrush(FAsEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)

            If Bwdv < 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr

            g.DrawString(Format(Bwdv, "0.00"), FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += (2 * OZlz)

            ' CtBwHistE runs only when HDUl is above zero, and before ECoBw(10), ECoBw(11) and
            ' ECoBw(12) are read below, so anything it stores there is what this group shows.
            If HDUl > 0 Then CtBwHistE(GP9PD)
            Ber = "Hist. data:"
            g.DrawString(Ber, FTLgnde, New SolidBrush(FAsEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            Ber = DItS(GP9PD, 5)
            g.DrawString(Ber, FTLgnde, New SolidBrush(Vsf), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz

            Ber = "Future 1: "
            g.DrawString(Ber, FTLgnde, New SolidBrush(FAsEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            Ber = Format(ECoBw(11), "0.00")
            ' Without history data (HDUl <= 0) the figure is replaced by "n.a.".
            If HDUl <= 0 Then
                Ber = "n.a."
                Vztlfscbr = Vsf
            End If
            g.DrawString(Ber, FTLgnde, New SolidBrush(Vsf), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz

            Ber = "Future 2: "
            g.DrawString(Ber, FTLgnde, New SolidBrush(FAsEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)
            Ber = Format(ECoBw(12), "0.00")
            If HDUl <= 0 Then
                Ber = "n.a."
                Vztlfscbr = Vsf
            End If
            g.DrawString(Ber, FTLgnde, New SolidBrush(Vsf), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += OZlz

            ' The historical spread comes from ECoBw(10) and uses the same Contango/Bckwrdtn.
            ' label and colour rule as the spreads above.
            Bwdv = ECoBw(10)
            If Bwdv >= 0 Then
                Ber = "Contango:"
            Else
                Ber = "Bckwrdtn.:"
            End If
            g.DrawString(Ber, FTLgnde, New SolidBrush(FAsEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)

            If Bwdv < 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr

            Ber = Format(Bwdv, "0.00")
            If HDUl <= 0 Then
                Ber = "n.a."
                Vztlfscbr = Vsf
            End If
            g.DrawString(Ber, FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += (1 * OZlz + 1 * OZlz)


            '--diff, von jetzt-Histdate
            Bwdv = ECoBw(3) - ECoBw(8) - ECoBw(10)
            ' This row shows the entry spread minus the historical spread. For example, entry 1.50
            ' and historical 0.50 give 1.00. Here a non-negative result takes Vsf, unlike the
            ' spread rows above, and without history data it also shows "n.a.".
            Ber = "Diff. (entry-hist):"
            g.DrawString(Ber, FTLgnde, New SolidBrush(FAsEl), GrflfsrYh + 3, GrflfsrY + iay, TtS)

            If Bwdv >= 0 Then Vztlfscbr = Vsf Else Vztlfscbr = Vfbr

            Ber = Format(Bwdv, "0.00")
            If HDUl <= 0 Then
                Ber = "n.a."
                Vztlfscbr = Vsf
            End If
            g.DrawString(Ber, FTLgnde, New SolidBrush(Vztlfscbr), GrflfsrYh + OhiTer - 3, GrflfsrY + iay, TtC)
            iay += (1 * OZlz + 1 * OZlz)

        End If
        '############################################################################################################
        If GP4Fkai = "a" Then GrPrZtp(GP9PD, FkX)

    End Sub


End Module
