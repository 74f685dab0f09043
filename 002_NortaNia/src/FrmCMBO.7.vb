' Rewrites settings in files and adjusts the two legs' contract values for the form. StratMod
' finds each "21*" marker line in the LadSpeich file, replaces the text after the colon on the
' next two lines with CBaltStO and CBaltStB, and writes the file back. OrderDateiLoeschen removes
' the AdrOrdW file once Tp_19a holds no active "1". ReadOrderRouting sets OrderRoute, and
' UndrlUmstellen turns fractional multipliers into whole contract counts.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Math
Imports System.Threading.Thread
Imports System.Console
Partial Public Class FrmCMBO
    Inherits System.Windows.Forms.Form

    Private Sub StratMod()
        Dim PosP As Integer
        Dim ZE1 As String
        Dim ZE2 As String
        Try
            ' Splitting on vbCrLf alone leaves lines separated only by LF joined in one entry.
            Dim Inhalt() As String = Split(My.Computer.FileSystem.ReadAllText(LadSpeich), vbCrLf)
            Dim InhU As Integer = Inhalt.Length - 1
            For i = 0 To InhU
                If Trim(Mid(Inhalt(i), 1, 4)) = "21*" Then
                    ' A marker in the last two lines makes this index fail, which lands in the
                    ' Catch.
                    PosP = InStr(Inhalt(i + 1), ":")
                    ' With no colon the routine leaves, and nothing from this marker onward is
                    ' written.
                    If PosP <= 0 Then
                        Exit Sub
                    End If
                    ' Text up to and including the colon is kept, so "Alt: 5" becomes "Alt:" plus
                    ' three spaces and CBaltStO.
                    ZE1 = Mid(Inhalt(i + 1), 1, PosP) & "   " & CBaltStO
                    Inhalt(i + 1) = ZE1
                    PosP = InStr(Inhalt(i + 2), ":")
                    If PosP <= 0 Then
                        Exit Sub
                    End If
                    ZE2 = Mid(Inhalt(i + 2), 1, PosP) & "  " & CBaltStB
                    Inhalt(i + 2) = ZE2
                    Dim zus As String = ""
                    For j = 0 To InhU
                        zus = zus & Inhalt(j)
                        If j < InhU Then
                            zus = zus & vbCrLf
                        End If
                    Next
                    ' The whole file is rejoined with CrLf and written once per marker found.
                    My.Computer.FileSystem.WriteAllText(LadSpeich, zus, False)
                End If
            Next i
        Catch ex As Exception
            ' A missing file fails silently; other errors show their message.
            If File.Exists(LadSpeich) Then Msgbtxt = ex.Message : StepMsg.StepMsgT()

        End Try
    End Sub
    Public Sub OrderDateiLoeschen()
        If File.Exists(AdrOrdW) Then
            Try
                ' Turning "-1" into "0" counts only other 1s, so "0;-1" deletes the file while
                ' "0;1" keeps it; errors are ignored.
                If InStr(Replace(My.Computer.FileSystem.ReadAllText(Tp_19a), "-1", "0"), "1") <= 0 Then
                    My.Computer.FileSystem.DeleteFile(AdrOrdW)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub ReadOrderRouting()
        If File.Exists(AdrRouting) Then
            Dim DatM$ = My.Computer.FileSystem.ReadAllText(AdrRouting)
            ' "Route = lynx" becomes "LYNX"; with no file the route is "LYNX".
            DatM = Replace(DatM, " ", "")
            DatM = Replace(DatM, "Route=", "")
            OrderRoute = UCase(DatM)
        Else
            OrderRoute = "LYNX"
        End If
    End Sub
    Private Sub UndrlUmstellen()
        UndrlAe1.Visible = False
        UndrlAe2.Visible = False
        EBBzvhAe(1) = 0
        EBBzvhAe(2) = 0
        For i = 1 To 2
            If EBTra(i) = "a" AndAlso EBTyp(i) <> "F" Then
                ' Only legs with multiplier below 1 are converted.
                If EBBzvh(i) < 1 Then
                    Dim BetrK As Single
                    Dim BetrM As Single
                    Dim vB As Single
                    Dim ganz As Integer
                    ' Rounds half up, for example multiplier 0.25 and count 10 give 2.5, then vB
                    ' 2, BetrM 0.5, ganz 1, KaNeu 3.
                    BetrK = EBBzvh(i) * EBKA(i)
                    vB = Fix(BetrK)
                    BetrM = BetrK - vB
                    If BetrM >= 0.5 Then
                        ganz = 1
                    Else
                        ganz = 0
                    End If

                    Dim KaNeu As Integer
                    KaNeu = vB + ganz
                    EBKA(i) = KaNeu
                    EBBzvh(i) = 1
                    If i = 1 Then
                        Eingb.Eingabe("B"c, 1, "Kontraktwert", "1", "")
                        Eingb.Eingabe("B"c, 1, "Anzahl", Trim(KaNeu), "")
                    End If
                    If i = 2 Then
                        Eingb.Eingabe("B"c, 2, "Kontraktwert", "1", "")
                        Eingb.Eingabe("B"c, 2, "Anzahl", Trim(KaNeu), "")
                    End If
                    ' The marker shows only when rounding changed the value, so 0.5 times 4 stays
                    ' hidden.
                    If BetrM <> 0 Then
                        EBBzvhAe(i) = 1
                        If i = 1 Then UndrlAe1.Visible = True
                        If i = 2 Then UndrlAe2.Visible = True
                    End If
                    ' Sets bits 1 and 32 of GrSmARef without clearing others.
                    GrSmARef = GrSmARef Or 33
                End If
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Being a Structure, assigning an AErg copies all its fields.
    ''' </summary>
    Structure AErg

        Dim Erg As Integer
        Dim T1 As String
        Dim T2 As String
        Dim T3 As String
        Dim bs As String
        Dim EC As String
        Dim Anz As Integer
        Dim Anzg As Integer
        Dim GgT As Integer
        Dim Incr As Single
        Dim CMBLimP As Single
        Dim Limit As Single
        Dim AnzAK As Integer
        Dim AnzO As Integer
        Dim AnzB As Integer

        Dim GSpes As Single
        Dim bakr As Char

        Dim Bi As Single
        Dim Te As Single
        Dim GBi As Single
        Dim GTe As Single

    End Structure
End Class
