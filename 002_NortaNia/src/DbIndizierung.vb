' Builds and checks a quote index at the head of a per-day exchange file named like
' 20240305_03ooo.dat. Indizieren reads the file, keeps only a set of printable ASCII characters,
' and for each long price line records its time, quote and character offset in a "*Q;" header line
' before rewriting the file. IndizierungAktiv looks for that header to report whether a file has
' been indexed. Exchange number 01 belongs to folder EUREX_1, the others to FBRSE_n.
Imports System.IO
Module DbIndizierung
   ''' <summary>
   ''' Tgpkt is ByRef: a longer path is cut to its file name and the caller sees that change. Names
   ''' must be 18 characters: eight hex date digits between 20000101 and 20501231, "_", an exchange
   ''' number 01 to 10 and "ooo.dat"; any mismatch, or a missing file under Tp_10, ends the call
   ''' without change.
   ''' </summary>
   Public Sub Indizieren(ByRef Tgpkt As String) 'Struktur der Eingabe   Datum (8stellig hex) _ Boerse Nummer (2stellig) ooo.dat 
      Dim l As Integer = Tgpkt.Length
      If l > 18 Then
         Tgpkt = System.IO.Path.GetFileName(Tgpkt) : l = Tgpkt.Length
      End If
      If l <> 18 Then Exit Sub
      If Mid(Tgpkt, 12, 7) <> "ooo.dat" Then Exit Sub
      Dim s As String, p As Integer
      s = Mid(Tgpkt, 1, 8)
      p = Val("&H" & s)
      If p < &H20000101 Or p > &H20501231 Then Exit Sub
      If Mid(Tgpkt, 9, 1) <> "_" Then Exit Sub
      Dim s2 As String, s2i As Integer
      s2 = Mid(Tgpkt, 10, 2)
      s2i = Val(s2)
      If s2i < 1 Or s2i > 10 Then Exit Sub
      Dim sb As String
      sb = "FBRSE_" & Trim(CStr(s2i))
      ' The others use FBRSE_ plus the number without its leading zero, e.g. 03 gives FBRSE_3.
      If s2 = "01" Then sb = "EUREX_1"
      '
      Dim pk As String
      pk = Tp_10 & sb & "\" & Tgpkt
      If Not File.Exists(pk) Then Exit Sub
      Dim fi As New FileInfo(pk)
      Dim fl As Long
      fl = fi.Length

      Dim fs As FileStream = New FileStream(pk, FileMode.Open, FileAccess.Read)
      Dim br As BinaryReader = New BinaryReader(fs)
      Dim btf() As Byte = br.ReadBytes(CInt(fl))
      br.Close()
      fs.Close()
      Dim bf As Integer = btf.Count - 1
      Dim i As Integer, bth As Integer
      Dim sS As String = ""
      Dim StB As New System.Text.StringBuilder
      StB.Clear()
      ' Every byte outside the listed ASCII set is dropped, except one that Chr turns into "Â",
      ' which becomes a blank.
      For i = 0 To bf
         bth = btf(i)
         If (bth >= 48 And bth <= 57) Then         'ASCii Zeichen 0 bis 9 
            StB.Append(Chr(bth))
         ElseIf (bth >= 65 And bth <= 90) Then     'ASCii Zeichen A bis Z
            StB.Append(Chr(bth))
         ElseIf (bth >= 97 And bth <= 122) Then    'ASCii Zeichen a bis z
            StB.Append(Chr(bth))
         ElseIf (bth = 13 Or bth = 10) Then        'ASCii CRLF  
            StB.Append(Chr(bth))
         ElseIf bth = &H2E Or bth = &H3B Or bth = &H2C Then 'ASCii Punkt  Strichpunkt Komma
            StB.Append(Chr(bth))
         ElseIf bth = &H2F Or bth = &H20 Or bth = &H3A Then 'ASCii /   blank   Doppelpunkt
            StB.Append(Chr(bth))
         ElseIf bth = &H28 Or bth = &H29 Then               'ASCii (  )   
            StB.Append(Chr(bth))
         ElseIf bth = &H26 Or bth = &H24 Or bth = &H2A Then 'ASCii &  $  *   
            StB.Append(Chr(bth))
         ElseIf bth = &H22 Or bth = &H27 Then               'ASCii "  '   
            StB.Append(Chr(bth))
         ElseIf bth = &H2B Or bth = &H2D Or bth = &H23 Then 'ASCii +  -  #  
            StB.Append(Chr(bth))
         ElseIf bth = &H5F Or bth = &H5B Or bth = &H5D Then 'ASCii _  [  ]   
            StB.Append(Chr(bth))
         ElseIf bth = &H9 Then                             'ASCii Tabulator 
            StB.Append(Chr(bth))
         Else
            If Chr(bth) = "Â" Then
               bth = &H20
               StB.Append(Chr(bth))
            End If
         End If
      Next i
      sS = StB.ToString
      ' Files whose text contains ";*Z;" are left untouched.
      If InStr(sS, ";*Z;") > 0 Then Exit Sub
      '
      Dim StBi As New System.Text.StringBuilder
      Dim sSai() As String, sSa As String, s3 As String, s8 As String, s9 As String, sia As Integer, li As Integer, zli As Integer, sbi As Integer
      Dim ai As Integer, phy As Integer, esp As Integer
      StBi.Clear()
      Dim Zgtest As String = Mid(sS, 1, 15)
      sia = 0
      If InStr(Zgtest, "*Q;") > 0 Then sia = 1
      sSai = Split(sS, vbCrLf)
      li = sSai.Count - 1
      ' Needs at least three CRLF-separated parts; the part after the last CRLF stays out of the
      ' loop, is copied into the header and is appended at the end.
      If li >= 2 Then
         s9 = ""                               ' new filecontent
         phy = 0                               ' column summation
         esp = 0
         StBi.Clear()
         For zli = sia To li - 1
            ' process every line
            sSa = sSai(zli)
            sSa = Replace(sSa, "ï»¿", "")     ' remove invisible 3 first Byte in 1st record of each file
            StBi.Append(sSa & vbCrLf)
            If sSa = "" Then
               ' Empty line
               esp += 2
            Else
               ' esp collects the length of non-price lines, each plus 2 for CRLF, since the last
               ' price line; phy is the offset of the next line.
               If (sSa.Length < 100) Then
                  esp = esp + sSa.Length + 2
               Else
                  sbi = InStr(sSa, "*b")
                  If sbi <= 0 Then
                     ' No price line
                     esp = esp + sSa.Length + 2
                  Else
                     Dim Sbi2 As String = Mid(sSa, sbi, 35)
                     Dim sSbi() As String = Split(Sbi2, ";")
                     ai = sSbi.Count
                     If ai < 4 Then
                        esp = esp + sSa.Length + 2
                     Else
                        s8 = Trim(sSbi(1))           ' time
                        s2 = Trim(sSbi(3))           ' quote
                        ' Offsets count characters from the start of the body below the header:
                        ' after a 3-character line, a price line is recorded at 5 and phy moves
                        ' past it to 5 + its length + 2.
                        phy = phy + esp
                        s3 = Trim(CStr(phy))         ' physical column
                        s9 = s9 & s8 & ";" & s2 & ";" & s3 & ";"   ' quote lines, aufbauen
                        esp = sSa.Length + 2
                        phy = phy + esp
                        esp = 0
                     End If 'number of columns in line 
                  End If 'no pricing line
               End If ' line too small
            End If ' no empty
         Next zli
         s9 = "*Q;USDEXXXXXXXX;KPS;" & sSai(li) & ";" & s9 & vbCrLf
         sS = s9 & StBi.ToString & sSai(li)
         My.Computer.FileSystem.WriteAllText(pk, sS, False)
      End If
   End Sub

   ''' <summary>
   ''' Returns 1 only when the exchange file for date XHdti exists under
   ''' EFxqi\Tp_Inst\BOERSEN\EBrsei and its first line starts with "*Q;" as written by Indizieren;
   ''' RegKfAi "D" or a missing file gives 0.
   ''' </summary>
   Public Function IndizierungAktiv(ByVal EFxqi As String, ByVal EBrsei As String, ByVal XHdti As String, ByVal EISINi As String, ByVal RegKfAi As Char) As Integer
      Dim Daxi As Integer = 0 'alle Aktien werden abgelehnt         
      If RegKfAi = "D" Then
         IndizierungAktiv = Daxi 'All DAX Aktier sind False
         Exit Function
      End If
      Dim s2Pa As String = "01"
      ' The number comes from characters 7 and 8 of the folder name and is padded, so FBRSE_3
      ' gives 03.
      If EBrsei <> "EUREX_1" Then s2Pa = Mid(EBrsei, 7, 2)
      If s2Pa.Length = 1 Then s2Pa = "0" & s2Pa
      Dim pkA As String = EFxqi & "\" & Tp_Inst & "\BOERSEN\" & EBrsei & "\" & XHdti & "_" & s2Pa & "ooo.dat"
      If Not File.Exists(pkA) Then IndizierungAktiv = Daxi : Exit Function
      Dim FSa As New FileStream(pkA, FileMode.Open)
      Dim StrR As New StreamReader(FSa)
      Dim ze As String = StrR.ReadLine
      StrR.Close() : FSa.Dispose() : StrR.Dispose()
      If Mid(ze, 1, 3) = "*Q;" Then Daxi = 1
      IndizierungAktiv = Daxi
   End Function             'Ende           Public Function IndizierungAktiv 
End Module
