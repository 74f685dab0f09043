Partial Module Glvar

    ''' <summary>
    ''' TEPfDb ends in a backslash and Tp_00 does not. The Tp_10 to Tp_53 paths start with one, so
    ''' Tp_00 &amp; Tp_10 gives exactly one separator after the drive.
    ''' </summary>
    Public TEPfDb As String = "C:\"
    Public EFxq As String = ""


    '================================================================================================
    Public Tp_00 As String = "C:"
    ''' <summary>
    ''' Tp_Inst holds the same text as the first folder of every path from Tp_10 to Tp_60j. None of
    ''' them is built from it, so changing it alone moves no path.
    ''' </summary>
    Public Tp_Inst As String = "PELLANIA"
    Public Tp_10 As String = "\PELLANIA\BOERSEN\"
    Public Tp_11 As String = "\PELLANIA\"
    ''' <summary>
    ''' Tp_12 and Tp_27 hold the same text, and Tp_13 and Tp_14 name files in that folder. Each is
    ''' its own literal, so editing one leaves the others as they were.
    ''' </summary>
    Public Tp_12 As String = "\PELLANIA\STRATEGIEN\"
    Public Tp_13 As String = "\PELLANIA\STRATEGIEN\$last.txt"
    Public Tp_14 As String = "\PELLANIA\STRATEGIEN\$Snapshot.txt"
    Public Tp_15 As String = "\PELLANIA\DOKUMENTATION\"
    Public Tp_15a As String = "\PELLANIA\DOKUMENTATION\Imagecopy.png"
    Public Tp_15b As String = "\PELLANIA\DOKUMENTATION\ToServerImage.png"
    Public Tp_16 As String = "\PELLANIA\HELP\lokstrt.htm"
    Public Tp_16X As String = "\PELLANIA\HELP\Install.html"

    Public Tp_16a As String = "\PELLANIA\HELP\"
    Public Tp_16b As String = "\PELLANIA\HELP\Bilder_Help\"
    Public Tp_19 As String = "\PELLANIA\VDSYST\"

    Public Tp_19a As String = "\PELLANIA\VDSYST\PELLANIATrzl.txt"

    Public Tp_20 As String = "\PELLANIA\UPDATE\VDMINFOBV.txt"

    Public Tp_20T As String = "\PELLANIA\UPDATE\VDMWIINFO.txt"

    Public Tp_21I As String = "\PELLANIA\UPDATE\SWOT\VTBV_Update.exe"
    Public Tp_25a As String = "\PELLANIA\VDSYST\Meldungen.txt"
    Public Tp_25b As String = "\PELLANIA\VDSYST\Owntext.txt"
    Public Tp_25c As String = "\PELLANIA\VDSYST\Firmenlogo.png"
    Public Tp_25d As String = "\PELLANIA\VDSYST\Firmenlogo1.png"
    Public Tp_27 As String = "\PELLANIA\STRATEGIEN\"
    Public Tp_28 As String = "\PELLANIA\VDSYST\Auswertung.txt"
    Public Tp_28a As String = "\PELLANIA\VDSYST\HedgeAuswertung.txt"
    Public Tp_29 As String = "\PELLANIA\VDSYST\PayOff.txt"
    Public Tp_40 As String = "\PELLANIA\VDSYST\relj.dat"
    Public Tp_40a As String = "\PELLANIA\VDSYST\Binomialp.dat"
    ''' <summary>
    ''' Tp_45 has no extension, unlike the file paths around it.
    ''' </summary>
    Public Tp_45 As String = "\PELLANIA\VDSYST\Windpos"
    Public Tp_46 As String = "\PELLANIA\VDSYST\Advisorpfad.txt"
    Public Tp_47 As String = "\PELLANIA\VDSYST\Ordermodulpfad.txt"
    Public Tp_48 As String = "\PELLANIA\VDSYST\apimodulpfad.txt"
    Public Tp_50 As String = "\PELLANIA\VDSYST\ApiPellaniaActiv.txt"
    ''' <summary>
    ''' These end in an underscore rather than an extension, so they are only prefixes of file
    ''' names.
    ''' </summary>
    Public Tp_51 As String = "\PELLANIA\VDSYST\APIVDMout_"
    Public Tp_52 As String = "\PELLANIA\VDSYST\APIVDMin_"
    Public Tp_53 As String = "\PELLANIA\VDSYST\OrderVDMout_"

    ' VTRADER Pfad
    Public Tp_60a As String = "PELLANIA\BOERSEN\EUREX_1"
    Public Tp_60b As String = "PELLANIA\BOERSEN\FBRSE_2"
    Public Tp_60c As String = "PELLANIA\BOERSEN\FBRSE_3"
    Public Tp_60d As String = "PELLANIA\BOERSEN\FBRSE_4"
    Public Tp_60e As String = "PELLANIA\BOERSEN\FBRSE_5"
    Public Tp_60f As String = "PELLANIA\BOERSEN\FBRSE_6"
    Public Tp_60g As String = "PELLANIA\BOERSEN\FBRSE_7"
    Public Tp_60h As String = "PELLANIA\BOERSEN\FBRSE_8"
    Public Tp_60i As String = "PELLANIA\BOERSEN\FBRSE_9"
    Public Tp_60j As String = "PELLANIA\BOERSEN\FBRSE_10"
    '=========================================================================
    ' Externe Datensammlung Eröffnung
    '=========================================================================
    Public advisorProcessId As Integer = 0
    Public ordermodulProcessId As Integer = 0
    Public apiProcessId As Integer = 0
    Public apiVT As Integer = 0
    ''' <summary>
    ''' A String, not an Integer, even though it holds "-1".
    ''' </summary>
    Public apiVtStE As String = "-1"

    ' pfad generierter Parameter
    Public BPfadsp As String = Tp_12
    Public BPfadld As String = Tp_13
    ''' <summary>
    ''' Taken once from Txta.T_80 when Glvar is initialised. Later changes to Txta.T_80 do not
    ''' reach it.
    ''' </summary>
    Public BStrtgname As String = Txta.T_80

    Public BNotiztext As String = ""

    ' ftp Verbindungsdaten
    Public FTPUsernamem As String = ""
    Public FTPPasswordm As String = ""
    Public FTPAdressem As String = ""
    Public FTPStoSm As Boolean = False
    Public FTPSstoSm As Boolean = False
    ''' <summary>
    ''' Starts True, while the other FTP flags start False.
    ''' </summary>
    Public FTPSfitsm As Boolean = True
    Public FTPFilenamem As String = ""

    ' http Verbindungsdaten
    Public HTTPUpldm As Boolean = False
    Public HTTPAdressem As String = ""
    Public HTTPFilenamem As String = ""
End Module
