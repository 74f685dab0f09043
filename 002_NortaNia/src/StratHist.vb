''' <summary>
''' Navigates a history of saved strategy files in the directory Tp_12 and loads the chosen one.
''' HiFaufb scans that directory and keeps the names Snstst accepts. It fills Histp and Histpo with
''' them, newest first, and reserves slot 0 for the last setup. StratHisto moves the cursor Histpz
''' through that list for the commands up, down, links, rechts and Nsns. It reloads the file under
''' the cursor through Strategiefilelesen and GSentw and shows its date and time in GP9MDHi and
''' GP9MUHi. The list is built lazily: when Histpze is -1, StratHisto builds it first.
''' </summary>
Module StratHist
    Public Sub StratHisto(Erg As String)
        Dim bn As String
        Dim libz As Integer
        'Erg = links/rechts/up/down/Nsns 
        Dim il As Integer = Len(Tp_12)
        ' Nsns only rebuilds the list and resets the cursor to slot 0, without loading any file.
        If Erg = "Nsns" Then
            HiFaufb()
            GP9MHi = "last"
            GP9MDHi = "last"
            GP9MUHi = "last"
            Histpz = 0
            Exit Sub
        End If
        ' Histpze of -1 means no list has been built, or the last scan found no accepted files, so
        ' the $last snapshot is written and the directory is scanned again.
        If Histpze = -1 Then
            Call Strategiefileschreiben("$last", 0)
            HiFaufb()
        End If
        If Histpze <= 0 Then
            GP9MHi = "last"
            GP9MDHi = "last"
            GP9MUHi = "last"
            Exit Sub
        End If

        ' Moving up goes toward newer entries. Reaching slot 0 loads the last setup from Tp_13
        ' instead of a history file and ends the call there.
        If Erg = "up" Then
            If Histpz < 0 Or Histpz = 0 Then Exit Sub
            If Histpz > 0 Then Histpz -= 1
            If Histpz = 0 Then
                GP9MDHi = "last"
                GP9MUHi = "last"
                If Strategiefilelesen(Tp_13, 0) = "o.k." Then
                    Call GSentw.GSentwinit("i"c)
                    Call GSentw.GP9S1Al(GP9Sysl / 2)
                    Exit Sub
                Else
                    Exit Sub
                End If
            End If
        End If
        ' Moving down goes toward older entries and stops at Histpze, the index of the oldest
        ' entry.
        If Erg = "down" Then
            If Histpz > Histpze Or Histpz = Histpze Then Exit Sub
            If Histpz < Histpze Then Histpz += 1
        End If
        ' links saves the current state as $last, rebuilds the list and puts the cursor back on
        ' slot 0 without loading anything.
        If Erg = "links" Then
            Call Strategiefileschreiben("$last", 0)
            HiFaufb()
            Histpz = 0
            GP9MDHi = "last"
            GP9MUHi = "last"
            Exit Sub
        End If
        ' rechts deletes the file under the cursor. HiFaufb resets Histpz, so the old position is
        ' kept in libz and clamped to the new end; for example, deleting entry 3 of 3 leaves the
        ' cursor on entry 2.
        If Erg = "rechts" Then
            If Histpz <= 0 Then Exit Sub
            bn = Histp(Histpz)
            My.Computer.FileSystem.DeleteFile(bn)
            libz = Histpz
            Call HiFaufb()
            If Histpze <= 0 Then
                GP9MHi = "last"
                GP9MDHi = "last"
                GP9MUHi = "last"
                Exit Sub
            Else
                Histpz = libz
                If Histpz > Histpze Then Histpz = Histpze
            End If
        End If
        If Erg = "up" Or Erg = "down" Or Erg = "rechts" Then
            bn = Histp(Histpz)
            If bn <> "" Then
                If Strategiefilelesen(bn, 0) = "o.k." Then
                    Call GSentw.GSentwinit("i"c)
                    Call GSentw.GP9S1Al(GP9Sysl / 2)
                    ' The labels are read at fixed offsets after the directory prefix: name
                    ' characters 7-8, 5-6 and 3-4 give DD.MM.YY, and characters 10-15 give
                    ' HH:MM:SS, the same layout Snstst checks.
                    GP9MDHi = Mid(bn, il + 7, 2) + "." + Mid(bn, il + 5, 2) + "." + Mid(bn, il + 3, 2)
                    GP9MUHi = Mid(bn, il + 10, 2) + ":" + Mid(bn, il + 12, 2) + ":" + Mid(bn, il + 14, 2)
                    If Histpze <= 0 Then
                        GP9MHi = "last"
                        GP9MDHi = "last"
                        GP9MUHi = "last"
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub HiFaufb()
        'baut das history-array auf:
        'Erste Position wird für LastSetUp frei gehalten
        'Folgende Positionen für die gespeicherten Strategien
        Dim th3 As String
        Dim nr23 As Long
        Dim il As Integer
        Dim dn As String
        ' Slot 0 holds the $last marker with key -1. Both counters start at -1, so a scan that
        ' finds nothing leaves the list marked as unbuilt.
        Histp(0) = "$last"
        Histpo(0) = -1
        Histpz = -1
        Histpze = -1
        dn = Tp_12
        Dim fls() As String = System.IO.Directory.GetFileSystemEntries(dn)
        Dim anz4 As Integer = fls.Length
        Dim x21 As Integer
        If anz4 > 0 Then
            il = 1
            For x21 = 0 To anz4 - 1
                th3 = fls(x21)
                nr23 = Snstst(th3)
                ' Accepted files fill slots 1 to 199 at most, and the empty entry written after
                ' each one marks the end of the list.
                If nr23 > 0 And il < 200 Then
                    Histp(il) = th3
                    Histpo(il) = nr23
                    Histp(il + 1) = ""
                    Histpo(il + 1) = -1
                    Histpze = il
                    il += 1
                End If
            Next x21
            If Histpze <> -1 Then
                Histpz = 0
                ' A single entry needs no sorting. Otherwise a bubble sort orders the keys
                ' descending and swaps Histp together with Histpo, so slot 1 ends up holding the
                ' newest file.
                If Histpze = 1 Then Exit Sub
                Dim il2 As Integer
                Dim tmp3 As Long
                Dim zeit3 As String
                For x21 = 1 To Histpze - 1
                    For il2 = 1 To Histpze - 1
                        If Histpo(il2) < Histpo(il2 + 1) Then
                            tmp3 = Histpo(il2)
                            Histpo(il2) = Histpo(il2 + 1)
                            Histpo(il2 + 1) = tmp3
                            zeit3 = Histp(il2)
                            Histp(il2) = Histp(il2 + 1)
                            Histp(il2 + 1) = zeit3
                        End If
                    Next il2
                Next x21
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns a sort key for a file path, or -1 unless the part after the Tp_12 prefix is "$_",
    ''' YYMMDD, one unchecked character, HHMMSS and ".txt", with each field inside its coded range.
    ''' </summary>
    Private Function Snstst(Nm As String) As Long
        Dim erg As String
        Dim il As Integer = Len(Tp_12)
        Dim sn2 As Integer = Len(Nm) - il
        Dim Nm2 As String = Mid(Nm, il + 1, sn2)
        erg = Mid(Nm2, 1, 2)
        If erg <> "$_" Then Return (-1)
        Dim Du As String = Mid(Nm2, 3, 2)
        Dim Mt As String
        Dim T As String
        Dim Hr As String
        Dim Mn As String
        Dim Sk As String
        Dim Vl As Integer
        Vl = Val(Du)
        If Vl < 7 Or Vl > 35 Then Return (-1)
        Mt = Mid(Nm2, 5, 2)
        Vl = Val(Mt)
        If Vl < 1 Or Vl > 12 Then Return (-1)
        T = Mid(Nm2, 7, 2)
        Vl = Val(T)
        If Vl < 1 Or Vl > 31 Then Return (-1)
        Hr = Mid(Nm2, 10, 2)
        Vl = Val(Hr)
        If Vl < 0 Or Vl > 24 Then Return (-1)
        Mn = Mid(Nm2, 12, 2)
        Vl = Val(Mn)
        If Vl < 0 Or Vl > 60 Then Return (-1)
        Sk = Mid(Nm2, 14, 2)
        Vl = Val(Sk)
        If Vl < 0 Or Vl > 60 Then Return (-1)
        erg = Mid(Nm2, 16, 4)
        If erg <> ".txt" Then Return (-1)
        ' The twelve digits are read as hexadecimal. Because each digit is 0-9, the keys keep the
        ' order of the digit strings; for example, "0901" gives 2305 and "1001" gives 4097.
        Return (Val("&H" + Du + Mt + T + Hr + Mn + Sk))
    End Function

End Module
