Partial Class fmStrategie
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblKontraktwert = New System.Windows.Forms.Label()
        Me.CKKontraktwert = New System.Windows.Forms.TextBox()
        Me.CKVortrag = New System.Windows.Forms.TextBox()
        Me.CKDivDat = New System.Windows.Forms.TextBox()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.CBG3SH = New System.Windows.Forms.Label()
        Me.CBG3Theta = New System.Windows.Forms.Label()
        Me.CBG3Vega = New System.Windows.Forms.Label()
        Me.CBG3Gamma = New System.Windows.Forms.Label()
        Me.CBG3Delta = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.CKTrStrike = New System.Windows.Forms.Button()
        Me.CBIB = New System.Windows.Forms.Button()
        Me.CKDivFut = New System.Windows.Forms.Label()
        Me.CKGrHaufheben = New System.Windows.Forms.Button()
        Me.CKVolaTage = New System.Windows.Forms.Label()
        Me.CKGruppieren = New System.Windows.Forms.Button()
        Me.CKStrtgTr = New System.Windows.Forms.Button()
        Me.CKLfztbisDivid = New System.Windows.Forms.TextBox()
        Me.CKESWarnung = New System.Windows.Forms.Label()
        Me.CKHdtWarnung = New System.Windows.Forms.Label()
        Me.CKStepup = New System.Windows.Forms.Label()
        Me.CKStepdn = New System.Windows.Forms.Label()
        Me.CBUTrade = New System.Windows.Forms.Label()
        Me.CBTrade2 = New System.Windows.Forms.Button()
        Me.CBTrade1 = New System.Windows.Forms.Button()
        Me.RCGrfk = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.CBG2Delta = New System.Windows.Forms.Label()
        Me.CBG2SH = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.CBZins2 = New System.Windows.Forms.TextBox()
        Me.CBAktion2 = New System.Windows.Forms.Button()
        Me.CBUnderl2 = New System.Windows.Forms.ComboBox()
        Me.CBKontraktwert2 = New System.Windows.Forms.TextBox()
        Me.CBSH2 = New System.Windows.Forms.Label()
        Me.CBDelta2 = New System.Windows.Forms.Label()
        Me.CBLfzt2 = New System.Windows.Forms.TextBox()
        Me.CBHdt2 = New System.Windows.Forms.ComboBox()
        Me.CBMenge2 = New System.Windows.Forms.NumericUpDown()
        Me.CBVerf2 = New System.Windows.Forms.ComboBox()
        Me.CBKurs2 = New System.Windows.Forms.TextBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.CBZins1 = New System.Windows.Forms.TextBox()
        Me.CBUnderl1 = New System.Windows.Forms.ComboBox()
        Me.CBAktion1 = New System.Windows.Forms.Button()
        Me.CBKontraktwert1 = New System.Windows.Forms.TextBox()
        Me.CBSH1 = New System.Windows.Forms.Label()
        Me.CBDelta1 = New System.Windows.Forms.Label()
        Me.CBLfzt1 = New System.Windows.Forms.TextBox()
        Me.CBHdt1 = New System.Windows.Forms.ComboBox()
        Me.CBMenge1 = New System.Windows.Forms.NumericUpDown()
        Me.CBVerf1 = New System.Windows.Forms.ComboBox()
        Me.CBKurs1 = New System.Windows.Forms.TextBox()
        Me.CKSnpshtLaden = New System.Windows.Forms.Button()
        Me.CKSnpshtSpeichern = New System.Windows.Forms.Button()
        Me.CKStrategieSpeichern = New System.Windows.Forms.Button()
        Me.CKStrategieLaden = New System.Windows.Forms.Button()
        Me.COSB16 = New System.Windows.Forms.Label()
        Me.COSB15 = New System.Windows.Forms.Label()
        Me.COSB14 = New System.Windows.Forms.Label()
        Me.COSB13 = New System.Windows.Forms.Label()
        Me.COSB12 = New System.Windows.Forms.Label()
        Me.COSB11 = New System.Windows.Forms.Label()
        Me.COSB10 = New System.Windows.Forms.Label()
        Me.COSB9 = New System.Windows.Forms.Label()
        Me.COSB8 = New System.Windows.Forms.Label()
        Me.COSB7 = New System.Windows.Forms.Label()
        Me.COSB6 = New System.Windows.Forms.Label()
        Me.COSB5 = New System.Windows.Forms.Label()
        Me.COSB4 = New System.Windows.Forms.Label()
        Me.COSB3 = New System.Windows.Forms.Label()
        Me.COSB2 = New System.Windows.Forms.Label()
        Me.COSB1 = New System.Windows.Forms.Label()
        Me.COTrade16 = New System.Windows.Forms.Button()
        Me.COTrade15 = New System.Windows.Forms.Button()
        Me.COTrade14 = New System.Windows.Forms.Button()
        Me.COTrade13 = New System.Windows.Forms.Button()
        Me.COTrade12 = New System.Windows.Forms.Button()
        Me.COTrade11 = New System.Windows.Forms.Button()
        Me.COTrade10 = New System.Windows.Forms.Button()
        Me.COTrade9 = New System.Windows.Forms.Button()
        Me.COTrade8 = New System.Windows.Forms.Button()
        Me.COTrade7 = New System.Windows.Forms.Button()
        Me.COTrade6 = New System.Windows.Forms.Button()
        Me.COTrade5 = New System.Windows.Forms.Button()
        Me.COTrade4 = New System.Windows.Forms.Button()
        Me.COTrade3 = New System.Windows.Forms.Button()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.COTyp16 = New System.Windows.Forms.Button()
        Me.COAktion16 = New System.Windows.Forms.Button()
        Me.COZins16 = New System.Windows.Forms.TextBox()
        Me.COStAz16 = New System.Windows.Forms.Label()
        Me.COSH16 = New System.Windows.Forms.Label()
        Me.COTheta16 = New System.Windows.Forms.Label()
        Me.COVega16 = New System.Windows.Forms.Label()
        Me.COGamma16 = New System.Windows.Forms.Label()
        Me.CODelta16 = New System.Windows.Forms.Label()
        Me.COIDivid16 = New System.Windows.Forms.Label()
        Me.COHdt16 = New System.Windows.Forms.ComboBox()
        Me.COIV16 = New System.Windows.Forms.TextBox()
        Me.COLfzt16 = New System.Windows.Forms.TextBox()
        Me.COKontrakte16 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie16 = New System.Windows.Forms.TextBox()
        Me.COKurs16 = New System.Windows.Forms.TextBox()
        Me.COStrike16 = New System.Windows.Forms.ComboBox()
        Me.COVerf16 = New System.Windows.Forms.ComboBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.COTyp15 = New System.Windows.Forms.Button()
        Me.COAktion15 = New System.Windows.Forms.Button()
        Me.COZins15 = New System.Windows.Forms.TextBox()
        Me.COStAz15 = New System.Windows.Forms.Label()
        Me.COSH15 = New System.Windows.Forms.Label()
        Me.COTheta15 = New System.Windows.Forms.Label()
        Me.COVega15 = New System.Windows.Forms.Label()
        Me.COGamma15 = New System.Windows.Forms.Label()
        Me.CODelta15 = New System.Windows.Forms.Label()
        Me.COIDivid15 = New System.Windows.Forms.Label()
        Me.COHdt15 = New System.Windows.Forms.ComboBox()
        Me.COIV15 = New System.Windows.Forms.TextBox()
        Me.COLfzt15 = New System.Windows.Forms.TextBox()
        Me.COKontrakte15 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie15 = New System.Windows.Forms.TextBox()
        Me.COKurs15 = New System.Windows.Forms.TextBox()
        Me.COStrike15 = New System.Windows.Forms.ComboBox()
        Me.COVerf15 = New System.Windows.Forms.ComboBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.COTyp14 = New System.Windows.Forms.Button()
        Me.COAktion14 = New System.Windows.Forms.Button()
        Me.COZins14 = New System.Windows.Forms.TextBox()
        Me.COStAz14 = New System.Windows.Forms.Label()
        Me.COSH14 = New System.Windows.Forms.Label()
        Me.COTheta14 = New System.Windows.Forms.Label()
        Me.COVega14 = New System.Windows.Forms.Label()
        Me.COGamma14 = New System.Windows.Forms.Label()
        Me.CODelta14 = New System.Windows.Forms.Label()
        Me.COIDivid14 = New System.Windows.Forms.Label()
        Me.COHdt14 = New System.Windows.Forms.ComboBox()
        Me.COIV14 = New System.Windows.Forms.TextBox()
        Me.COLfzt14 = New System.Windows.Forms.TextBox()
        Me.COKontrakte14 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie14 = New System.Windows.Forms.TextBox()
        Me.COKurs14 = New System.Windows.Forms.TextBox()
        Me.COStrike14 = New System.Windows.Forms.ComboBox()
        Me.COVerf14 = New System.Windows.Forms.ComboBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.COTyp13 = New System.Windows.Forms.Button()
        Me.COAktion13 = New System.Windows.Forms.Button()
        Me.COZins13 = New System.Windows.Forms.TextBox()
        Me.COStAz13 = New System.Windows.Forms.Label()
        Me.COSH13 = New System.Windows.Forms.Label()
        Me.COTheta13 = New System.Windows.Forms.Label()
        Me.COVega13 = New System.Windows.Forms.Label()
        Me.COGamma13 = New System.Windows.Forms.Label()
        Me.CODelta13 = New System.Windows.Forms.Label()
        Me.COIDivid13 = New System.Windows.Forms.Label()
        Me.COHdt13 = New System.Windows.Forms.ComboBox()
        Me.COIV13 = New System.Windows.Forms.TextBox()
        Me.COLfzt13 = New System.Windows.Forms.TextBox()
        Me.COKontrakte13 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie13 = New System.Windows.Forms.TextBox()
        Me.COKurs13 = New System.Windows.Forms.TextBox()
        Me.COStrike13 = New System.Windows.Forms.ComboBox()
        Me.COVerf13 = New System.Windows.Forms.ComboBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.COTyp12 = New System.Windows.Forms.Button()
        Me.COAktion12 = New System.Windows.Forms.Button()
        Me.COZins12 = New System.Windows.Forms.TextBox()
        Me.COStAz12 = New System.Windows.Forms.Label()
        Me.COSH12 = New System.Windows.Forms.Label()
        Me.COTheta12 = New System.Windows.Forms.Label()
        Me.COVega12 = New System.Windows.Forms.Label()
        Me.COGamma12 = New System.Windows.Forms.Label()
        Me.CODelta12 = New System.Windows.Forms.Label()
        Me.COIDivid12 = New System.Windows.Forms.Label()
        Me.COHdt12 = New System.Windows.Forms.ComboBox()
        Me.COIV12 = New System.Windows.Forms.TextBox()
        Me.COLfzt12 = New System.Windows.Forms.TextBox()
        Me.COKontrakte12 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie12 = New System.Windows.Forms.TextBox()
        Me.COKurs12 = New System.Windows.Forms.TextBox()
        Me.COStrike12 = New System.Windows.Forms.ComboBox()
        Me.COVerf12 = New System.Windows.Forms.ComboBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.COTyp11 = New System.Windows.Forms.Button()
        Me.COAktion11 = New System.Windows.Forms.Button()
        Me.COZins11 = New System.Windows.Forms.TextBox()
        Me.COStAz11 = New System.Windows.Forms.Label()
        Me.COSH11 = New System.Windows.Forms.Label()
        Me.COTheta11 = New System.Windows.Forms.Label()
        Me.COVega11 = New System.Windows.Forms.Label()
        Me.COGamma11 = New System.Windows.Forms.Label()
        Me.CODelta11 = New System.Windows.Forms.Label()
        Me.COIDivid11 = New System.Windows.Forms.Label()
        Me.COHdt11 = New System.Windows.Forms.ComboBox()
        Me.COIV11 = New System.Windows.Forms.TextBox()
        Me.COLfzt11 = New System.Windows.Forms.TextBox()
        Me.COKontrakte11 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie11 = New System.Windows.Forms.TextBox()
        Me.COKurs11 = New System.Windows.Forms.TextBox()
        Me.COStrike11 = New System.Windows.Forms.ComboBox()
        Me.COVerf11 = New System.Windows.Forms.ComboBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.COTyp10 = New System.Windows.Forms.Button()
        Me.COAktion10 = New System.Windows.Forms.Button()
        Me.COZins10 = New System.Windows.Forms.TextBox()
        Me.COStAz10 = New System.Windows.Forms.Label()
        Me.COSH10 = New System.Windows.Forms.Label()
        Me.COTheta10 = New System.Windows.Forms.Label()
        Me.COVega10 = New System.Windows.Forms.Label()
        Me.COGamma10 = New System.Windows.Forms.Label()
        Me.CODelta10 = New System.Windows.Forms.Label()
        Me.COIDivid10 = New System.Windows.Forms.Label()
        Me.COHdt10 = New System.Windows.Forms.ComboBox()
        Me.COIV10 = New System.Windows.Forms.TextBox()
        Me.COLfzt10 = New System.Windows.Forms.TextBox()
        Me.COKontrakte10 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie10 = New System.Windows.Forms.TextBox()
        Me.COKurs10 = New System.Windows.Forms.TextBox()
        Me.COStrike10 = New System.Windows.Forms.ComboBox()
        Me.COVerf10 = New System.Windows.Forms.ComboBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.COTyp9 = New System.Windows.Forms.Button()
        Me.COAktion9 = New System.Windows.Forms.Button()
        Me.COZins9 = New System.Windows.Forms.TextBox()
        Me.COStAz9 = New System.Windows.Forms.Label()
        Me.COSH9 = New System.Windows.Forms.Label()
        Me.COTheta9 = New System.Windows.Forms.Label()
        Me.COVega9 = New System.Windows.Forms.Label()
        Me.COGamma9 = New System.Windows.Forms.Label()
        Me.CODelta9 = New System.Windows.Forms.Label()
        Me.COIDivid9 = New System.Windows.Forms.Label()
        Me.COHdt9 = New System.Windows.Forms.ComboBox()
        Me.COIV9 = New System.Windows.Forms.TextBox()
        Me.COLfzt9 = New System.Windows.Forms.TextBox()
        Me.COKontrakte9 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie9 = New System.Windows.Forms.TextBox()
        Me.COKurs9 = New System.Windows.Forms.TextBox()
        Me.COStrike9 = New System.Windows.Forms.ComboBox()
        Me.COVerf9 = New System.Windows.Forms.ComboBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.COTyp8 = New System.Windows.Forms.Button()
        Me.COAktion8 = New System.Windows.Forms.Button()
        Me.COZins8 = New System.Windows.Forms.TextBox()
        Me.COStAz8 = New System.Windows.Forms.Label()
        Me.COSH8 = New System.Windows.Forms.Label()
        Me.COTheta8 = New System.Windows.Forms.Label()
        Me.COVega8 = New System.Windows.Forms.Label()
        Me.COGamma8 = New System.Windows.Forms.Label()
        Me.CODelta8 = New System.Windows.Forms.Label()
        Me.COIDivid8 = New System.Windows.Forms.Label()
        Me.COHdt8 = New System.Windows.Forms.ComboBox()
        Me.COIV8 = New System.Windows.Forms.TextBox()
        Me.COLfzt8 = New System.Windows.Forms.TextBox()
        Me.COKontrakte8 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie8 = New System.Windows.Forms.TextBox()
        Me.COKurs8 = New System.Windows.Forms.TextBox()
        Me.COStrike8 = New System.Windows.Forms.ComboBox()
        Me.COVerf8 = New System.Windows.Forms.ComboBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.COTyp7 = New System.Windows.Forms.Button()
        Me.COAktion7 = New System.Windows.Forms.Button()
        Me.COZins7 = New System.Windows.Forms.TextBox()
        Me.COStAz7 = New System.Windows.Forms.Label()
        Me.COSH7 = New System.Windows.Forms.Label()
        Me.COTheta7 = New System.Windows.Forms.Label()
        Me.COVega7 = New System.Windows.Forms.Label()
        Me.COGamma7 = New System.Windows.Forms.Label()
        Me.CODelta7 = New System.Windows.Forms.Label()
        Me.COIDivid7 = New System.Windows.Forms.Label()
        Me.COHdt7 = New System.Windows.Forms.ComboBox()
        Me.COIV7 = New System.Windows.Forms.TextBox()
        Me.COLfzt7 = New System.Windows.Forms.TextBox()
        Me.COKontrakte7 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie7 = New System.Windows.Forms.TextBox()
        Me.COKurs7 = New System.Windows.Forms.TextBox()
        Me.COStrike7 = New System.Windows.Forms.ComboBox()
        Me.COVerf7 = New System.Windows.Forms.ComboBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.COTyp6 = New System.Windows.Forms.Button()
        Me.COAktion6 = New System.Windows.Forms.Button()
        Me.COZins6 = New System.Windows.Forms.TextBox()
        Me.COStAz6 = New System.Windows.Forms.Label()
        Me.COSH6 = New System.Windows.Forms.Label()
        Me.COTheta6 = New System.Windows.Forms.Label()
        Me.COVega6 = New System.Windows.Forms.Label()
        Me.COGamma6 = New System.Windows.Forms.Label()
        Me.CODelta6 = New System.Windows.Forms.Label()
        Me.COIDivid6 = New System.Windows.Forms.Label()
        Me.COHdt6 = New System.Windows.Forms.ComboBox()
        Me.COIV6 = New System.Windows.Forms.TextBox()
        Me.COLfzt6 = New System.Windows.Forms.TextBox()
        Me.COKontrakte6 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie6 = New System.Windows.Forms.TextBox()
        Me.COKurs6 = New System.Windows.Forms.TextBox()
        Me.COStrike6 = New System.Windows.Forms.ComboBox()
        Me.COVerf6 = New System.Windows.Forms.ComboBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.COTyp5 = New System.Windows.Forms.Button()
        Me.COAktion5 = New System.Windows.Forms.Button()
        Me.COZins5 = New System.Windows.Forms.TextBox()
        Me.COStAz5 = New System.Windows.Forms.Label()
        Me.COSH5 = New System.Windows.Forms.Label()
        Me.COTheta5 = New System.Windows.Forms.Label()
        Me.COVega5 = New System.Windows.Forms.Label()
        Me.COGamma5 = New System.Windows.Forms.Label()
        Me.CODelta5 = New System.Windows.Forms.Label()
        Me.COIDivid5 = New System.Windows.Forms.Label()
        Me.COHdt5 = New System.Windows.Forms.ComboBox()
        Me.COIV5 = New System.Windows.Forms.TextBox()
        Me.COLfzt5 = New System.Windows.Forms.TextBox()
        Me.COKontrakte5 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie5 = New System.Windows.Forms.TextBox()
        Me.COKurs5 = New System.Windows.Forms.TextBox()
        Me.COStrike5 = New System.Windows.Forms.ComboBox()
        Me.COVerf5 = New System.Windows.Forms.ComboBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.COTyp4 = New System.Windows.Forms.Button()
        Me.COAktion4 = New System.Windows.Forms.Button()
        Me.COZins4 = New System.Windows.Forms.TextBox()
        Me.COStAz4 = New System.Windows.Forms.Label()
        Me.COSH4 = New System.Windows.Forms.Label()
        Me.COTheta4 = New System.Windows.Forms.Label()
        Me.COVega4 = New System.Windows.Forms.Label()
        Me.COGamma4 = New System.Windows.Forms.Label()
        Me.CODelta4 = New System.Windows.Forms.Label()
        Me.COIDivid4 = New System.Windows.Forms.Label()
        Me.COHdt4 = New System.Windows.Forms.ComboBox()
        Me.COIV4 = New System.Windows.Forms.TextBox()
        Me.COLfzt4 = New System.Windows.Forms.TextBox()
        Me.COKontrakte4 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie4 = New System.Windows.Forms.TextBox()
        Me.COKurs4 = New System.Windows.Forms.TextBox()
        Me.COStrike4 = New System.Windows.Forms.ComboBox()
        Me.COVerf4 = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.COTyp3 = New System.Windows.Forms.Button()
        Me.COAktion3 = New System.Windows.Forms.Button()
        Me.COZins3 = New System.Windows.Forms.TextBox()
        Me.COStAz3 = New System.Windows.Forms.Label()
        Me.COSH3 = New System.Windows.Forms.Label()
        Me.COIDivid3 = New System.Windows.Forms.Label()
        Me.COTheta3 = New System.Windows.Forms.Label()
        Me.COVega3 = New System.Windows.Forms.Label()
        Me.COGamma3 = New System.Windows.Forms.Label()
        Me.CODelta3 = New System.Windows.Forms.Label()
        Me.COHdt3 = New System.Windows.Forms.ComboBox()
        Me.COIV3 = New System.Windows.Forms.TextBox()
        Me.COLfzt3 = New System.Windows.Forms.TextBox()
        Me.COKontrakte3 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie3 = New System.Windows.Forms.TextBox()
        Me.COKurs3 = New System.Windows.Forms.TextBox()
        Me.COStrike3 = New System.Windows.Forms.ComboBox()
        Me.COVerf3 = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.COTyp2 = New System.Windows.Forms.Button()
        Me.COAktion2 = New System.Windows.Forms.Button()
        Me.COZins2 = New System.Windows.Forms.TextBox()
        Me.COStAz2 = New System.Windows.Forms.Label()
        Me.COSH2 = New System.Windows.Forms.Label()
        Me.COTheta2 = New System.Windows.Forms.Label()
        Me.COVega2 = New System.Windows.Forms.Label()
        Me.COGamma2 = New System.Windows.Forms.Label()
        Me.CODelta2 = New System.Windows.Forms.Label()
        Me.COIDivid2 = New System.Windows.Forms.Label()
        Me.COHdt2 = New System.Windows.Forms.ComboBox()
        Me.COIV2 = New System.Windows.Forms.TextBox()
        Me.COLfzt2 = New System.Windows.Forms.TextBox()
        Me.COKontrakte2 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie2 = New System.Windows.Forms.TextBox()
        Me.COKurs2 = New System.Windows.Forms.TextBox()
        Me.COStrike2 = New System.Windows.Forms.ComboBox()
        Me.COVerf2 = New System.Windows.Forms.ComboBox()
        Me.COTrade2 = New System.Windows.Forms.Button()
        Me.COTrade1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.COTyp1 = New System.Windows.Forms.Button()
        Me.COAktion1 = New System.Windows.Forms.Button()
        Me.COZins1 = New System.Windows.Forms.TextBox()
        Me.COStAz1 = New System.Windows.Forms.Label()
        Me.COSH1 = New System.Windows.Forms.Label()
        Me.COIDivid1 = New System.Windows.Forms.Label()
        Me.COTheta1 = New System.Windows.Forms.Label()
        Me.COVega1 = New System.Windows.Forms.Label()
        Me.COGamma1 = New System.Windows.Forms.Label()
        Me.CODelta1 = New System.Windows.Forms.Label()
        Me.COHdt1 = New System.Windows.Forms.ComboBox()
        Me.COIV1 = New System.Windows.Forms.TextBox()
        Me.COLfzt1 = New System.Windows.Forms.TextBox()
        Me.COKontrakte1 = New System.Windows.Forms.NumericUpDown()
        Me.COPraemie1 = New System.Windows.Forms.TextBox()
        Me.COKurs1 = New System.Windows.Forms.TextBox()
        Me.COStrike1 = New System.Windows.Forms.ComboBox()
        Me.COVerf1 = New System.Windows.Forms.ComboBox()
        Me.CKStepr = New System.Windows.Forms.Label()
        Me.CKStepschritt = New System.Windows.Forms.TextBox()
        Me.CKStpnsyn = New System.Windows.Forms.Label()
        Me.CKClose = New System.Windows.Forms.Button()
        Me.CKMiniM = New System.Windows.Forms.Button()
        Me.CKV = New System.Windows.Forms.Button()
        Me.CKOPZ = New System.Windows.Forms.Button()
        Me.CKEinzeleingabe = New System.Windows.Forms.Button()
        Me.CKAuswertung = New System.Windows.Forms.Button()
        Me.CKBoerse = New System.Windows.Forms.Label()
        Me.CKBasiswert = New System.Windows.Forms.Label()
        Me.CKHandelstag = New System.Windows.Forms.Label()
        Me.CKHelp = New System.Windows.Forms.Button()
        Me.CKNotiz = New System.Windows.Forms.Button()
        Me.CKFileName = New System.Windows.Forms.Label()
        Me.CKEinstellungen = New System.Windows.Forms.Button()
        Me.CKReset = New System.Windows.Forms.Button()
        Me.CKCopy = New System.Windows.Forms.Button()
        Me.CGRTPIC1 = New System.Windows.Forms.Label()
        Me.CGRTDAT1 = New System.Windows.Forms.Label()
        Me.CKAPI = New System.Windows.Forms.Label()
        Me.CKSmile = New System.Windows.Forms.Button()
        Me.CKEAOpt = New System.Windows.Forms.Button()
        Me.CKVola = New System.Windows.Forms.Label()
        Me.lblGesamt = New System.Windows.Forms.Label()
        Me.COEG1SH = New System.Windows.Forms.Label()
        Me.COEG1Delta = New System.Windows.Forms.Label()
        Me.COEG1Gamma = New System.Windows.Forms.Label()
        Me.COEG1Vega = New System.Windows.Forms.Label()
        Me.COEG1Theta = New System.Windows.Forms.Label()
        Me.COUTrade = New System.Windows.Forms.Label()
        Me.THFSt = New System.Windows.Forms.Timer(Me.components)
        Me.COEG1KT = New System.Windows.Forms.Label()
        Me.COMBOTg = New System.Windows.Forms.Label()
        Me.Zllbl = New System.Windows.Forms.Label()
        Me.LHlpUst = New System.Windows.Forms.Label()
        Me.OrdmB = New System.Windows.Forms.Label()
        Me.Tastentimer = New System.Windows.Forms.Timer(Me.components)
        Me.AdvmB = New System.Windows.Forms.Label()
        Me.CKNsyn = New System.Windows.Forms.Label()
        Me.CtBwEL = New System.Windows.Forms.Label()
        Me.CtBwVL = New System.Windows.Forms.Label()
        Me.CtBwVT = New System.Windows.Forms.TextBox()
        Me.CoofCaT = New System.Windows.Forms.TextBox()
        Me.CoofCaL = New System.Windows.Forms.Label()
        Me.CtBwELz = New System.Windows.Forms.Label()
        Me.DivAtw = New System.Windows.Forms.Label()
        Me.PAusuebng = New System.Windows.Forms.Panel()
        Me.TAusuebng = New System.Windows.Forms.TextBox()
        Me.LAusuebng1 = New System.Windows.Forms.Label()
        Me.CAusuebng = New System.Windows.Forms.ComboBox()
        Me.LAusuebng = New System.Windows.Forms.Label()
        Me.TFileW = New System.Windows.Forms.Timer(Me.components)
        Me.AFileW = New System.Windows.Forms.Timer(Me.components)
        Me.PSGrA = New System.Windows.Forms.Panel()
        Me.LSGrA = New System.Windows.Forms.Label()
        Me.PSGrB = New System.Windows.Forms.Panel()
        Me.LSGrB = New System.Windows.Forms.Label()
        Me.PSGrC = New System.Windows.Forms.Panel()
        Me.LSGrC = New System.Windows.Forms.Label()
        Me.PSGrD = New System.Windows.Forms.Panel()
        Me.LSGrD = New System.Windows.Forms.Label()
        Me.DynTgpk = New System.Windows.Forms.Label()
        Me.LBovAz1 = New System.Windows.Forms.Label()
        Me.LBovAz2 = New System.Windows.Forms.Label()
        Me.CKAPIMiMa = New System.Windows.Forms.Label()
        Me.ZsInfo = New System.Windows.Forms.Label()
        Me.MrktAuswAnzg = New System.Windows.Forms.Label()
        Me.mrktAuswAnzg1 = New System.Windows.Forms.Label()
        Me.VoTla = New System.Windows.Forms.Label()
        Me.VoTls = New System.Windows.Forms.Label()
        Me.Panel18.SuspendLayout()
        CType(Me.CBMenge2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        CType(Me.CBMenge1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        CType(Me.COKontrakte16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel15.SuspendLayout()
        CType(Me.COKontrakte15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        CType(Me.COKontrakte14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        CType(Me.COKontrakte13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        CType(Me.COKontrakte12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        CType(Me.COKontrakte11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.COKontrakte10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.COKontrakte9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.COKontrakte8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.COKontrakte7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.COKontrakte6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.COKontrakte5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.COKontrakte4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.COKontrakte3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.COKontrakte2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.COKontrakte1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PAusuebng.SuspendLayout()
        Me.PSGrA.SuspendLayout()
        Me.PSGrB.SuspendLayout()
        Me.PSGrC.SuspendLayout()
        Me.PSGrD.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblKontraktwert
        '
        Me.lblKontraktwert.AutoSize = True
        Me.lblKontraktwert.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblKontraktwert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKontraktwert.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.lblKontraktwert.Location = New System.Drawing.Point(215, 40)
        Me.lblKontraktwert.MaximumSize = New System.Drawing.Size(710, 13)
        Me.lblKontraktwert.MinimumSize = New System.Drawing.Size(710, 13)
        Me.lblKontraktwert.Name = "lblKontraktwert"
        Me.lblKontraktwert.Size = New System.Drawing.Size(710, 13)
        Me.lblKontraktwert.TabIndex = 7
        '
        'CKKontraktwert
        '
        Me.CKKontraktwert.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.CKKontraktwert.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKKontraktwert.Location = New System.Drawing.Point(215, 57)
        Me.CKKontraktwert.MaximumSize = New System.Drawing.Size(42, 19)
        Me.CKKontraktwert.MinimumSize = New System.Drawing.Size(42, 19)
        Me.CKKontraktwert.Name = "CKKontraktwert"
        Me.CKKontraktwert.Size = New System.Drawing.Size(42, 20)
        Me.CKKontraktwert.TabIndex = 8
        Me.CKKontraktwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CKVortrag
        '
        Me.CKVortrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.CKVortrag.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKVortrag.Location = New System.Drawing.Point(570, 57)
        Me.CKVortrag.Margin = New System.Windows.Forms.Padding(0)
        Me.CKVortrag.MaximumSize = New System.Drawing.Size(61, 19)
        Me.CKVortrag.MinimumSize = New System.Drawing.Size(61, 19)
        Me.CKVortrag.Name = "CKVortrag"
        Me.CKVortrag.Size = New System.Drawing.Size(61, 20)
        Me.CKVortrag.TabIndex = 2
        Me.CKVortrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CKDivDat
        '
        Me.CKDivDat.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CKDivDat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKDivDat.HideSelection = False
        Me.CKDivDat.Location = New System.Drawing.Point(365, 56)
        Me.CKDivDat.Multiline = True
        Me.CKDivDat.Name = "CKDivDat"
        Me.CKDivDat.ReadOnly = True
        Me.CKDivDat.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CKDivDat.Size = New System.Drawing.Size(106, 20)
        Me.CKDivDat.TabIndex = 48
        Me.CKDivDat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label143.Image = My.Resources.Resources.Sum
        Me.Label143.Location = New System.Drawing.Point(509, 700)
        Me.Label143.MaximumSize = New System.Drawing.Size(16, 16)
        Me.Label143.MinimumSize = New System.Drawing.Size(16, 16)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(16, 16)
        Me.Label143.TabIndex = 70
        '
        'CBG3SH
        '
        Me.CBG3SH.AutoSize = True
        Me.CBG3SH.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CBG3SH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CBG3SH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBG3SH.Location = New System.Drawing.Point(528, 698)
        Me.CBG3SH.MaximumSize = New System.Drawing.Size(72, 20)
        Me.CBG3SH.MinimumSize = New System.Drawing.Size(72, 20)
        Me.CBG3SH.Name = "CBG3SH"
        Me.CBG3SH.Size = New System.Drawing.Size(72, 20)
        Me.CBG3SH.TabIndex = 72
        Me.CBG3SH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBG3Theta
        '
        Me.CBG3Theta.AutoSize = True
        Me.CBG3Theta.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CBG3Theta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CBG3Theta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBG3Theta.Location = New System.Drawing.Point(945, 698)
        Me.CBG3Theta.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CBG3Theta.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CBG3Theta.Name = "CBG3Theta"
        Me.CBG3Theta.Size = New System.Drawing.Size(51, 20)
        Me.CBG3Theta.TabIndex = 79
        Me.CBG3Theta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBG3Vega
        '
        Me.CBG3Vega.AutoSize = True
        Me.CBG3Vega.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CBG3Vega.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CBG3Vega.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBG3Vega.Location = New System.Drawing.Point(890, 698)
        Me.CBG3Vega.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CBG3Vega.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CBG3Vega.Name = "CBG3Vega"
        Me.CBG3Vega.Size = New System.Drawing.Size(51, 20)
        Me.CBG3Vega.TabIndex = 78
        Me.CBG3Vega.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBG3Gamma
        '
        Me.CBG3Gamma.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CBG3Gamma.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CBG3Gamma.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBG3Gamma.Location = New System.Drawing.Point(836, 698)
        Me.CBG3Gamma.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CBG3Gamma.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CBG3Gamma.Name = "CBG3Gamma"
        Me.CBG3Gamma.Size = New System.Drawing.Size(51, 20)
        Me.CBG3Gamma.TabIndex = 77
        Me.CBG3Gamma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBG3Delta
        '
        Me.CBG3Delta.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CBG3Delta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CBG3Delta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBG3Delta.Location = New System.Drawing.Point(780, 698)
        Me.CBG3Delta.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CBG3Delta.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CBG3Delta.Name = "CBG3Delta"
        Me.CBG3Delta.Size = New System.Drawing.Size(51, 20)
        Me.CBG3Delta.TabIndex = 76
        Me.CBG3Delta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Label149.Image = My.Resources.Resources.Sum
        Me.Label149.Location = New System.Drawing.Point(760, 700)
        Me.Label149.MaximumSize = New System.Drawing.Size(16, 16)
        Me.Label149.MinimumSize = New System.Drawing.Size(16, 16)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(16, 16)
        Me.Label149.TabIndex = 80
        '
        'CKTrStrike
        '
        Me.CKTrStrike.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKTrStrike.BackgroundImage = My.Resources.Resources.G1
        Me.CKTrStrike.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKTrStrike.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKTrStrike.FlatAppearance.BorderSize = 0
        Me.CKTrStrike.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKTrStrike.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKTrStrike.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKTrStrike.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKTrStrike.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKTrStrike.Location = New System.Drawing.Point(686, 10)
        Me.CKTrStrike.MaximumSize = New System.Drawing.Size(25, 25)
        Me.CKTrStrike.MinimumSize = New System.Drawing.Size(25, 25)
        Me.CKTrStrike.Name = "CKTrStrike"
        Me.CKTrStrike.Size = New System.Drawing.Size(25, 25)
        Me.CKTrStrike.TabIndex = 81
        Me.CKTrStrike.UseVisualStyleBackColor = False
        '
        'CBIB
        '
        Me.CBIB.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CBIB.BackgroundImage = My.Resources.Resources.IB_1
        Me.CBIB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CBIB.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CBIB.FlatAppearance.BorderSize = 0
        Me.CBIB.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CBIB.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CBIB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBIB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBIB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBIB.Location = New System.Drawing.Point(173, 10)
        Me.CBIB.MaximumSize = New System.Drawing.Size(25, 25)
        Me.CBIB.MinimumSize = New System.Drawing.Size(25, 25)
        Me.CBIB.Name = "CBIB"
        Me.CBIB.Size = New System.Drawing.Size(25, 25)
        Me.CBIB.TabIndex = 82
        Me.CBIB.UseVisualStyleBackColor = False
        '
        'CKDivFut
        '
        Me.CKDivFut.AutoSize = True
        Me.CKDivFut.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CKDivFut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CKDivFut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKDivFut.Location = New System.Drawing.Point(475, 57)
        Me.CKDivFut.MinimumSize = New System.Drawing.Size(40, 18)
        Me.CKDivFut.Name = "CKDivFut"
        Me.CKDivFut.Size = New System.Drawing.Size(40, 18)
        Me.CKDivFut.TabIndex = 86
        Me.CKDivFut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CKGrHaufheben
        '
        Me.CKGrHaufheben.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKGrHaufheben.BackgroundImage = My.Resources.Resources.Restricted
        Me.CKGrHaufheben.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKGrHaufheben.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKGrHaufheben.FlatAppearance.BorderSize = 0
        Me.CKGrHaufheben.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKGrHaufheben.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKGrHaufheben.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKGrHaufheben.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKGrHaufheben.Location = New System.Drawing.Point(145, 10)
        Me.CKGrHaufheben.MaximumSize = New System.Drawing.Size(25, 25)
        Me.CKGrHaufheben.MinimumSize = New System.Drawing.Size(25, 25)
        Me.CKGrHaufheben.Name = "CKGrHaufheben"
        Me.CKGrHaufheben.Size = New System.Drawing.Size(25, 25)
        Me.CKGrHaufheben.TabIndex = 88
        Me.CKGrHaufheben.UseVisualStyleBackColor = False
        '
        'CKVolaTage
        '
        Me.CKVolaTage.AutoSize = True
        Me.CKVolaTage.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.CKVolaTage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CKVolaTage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKVolaTage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKVolaTage.Location = New System.Drawing.Point(317, 57)
        Me.CKVolaTage.MaximumSize = New System.Drawing.Size(40, 19)
        Me.CKVolaTage.MinimumSize = New System.Drawing.Size(40, 19)
        Me.CKVolaTage.Name = "CKVolaTage"
        Me.CKVolaTage.Size = New System.Drawing.Size(40, 19)
        Me.CKVolaTage.TabIndex = 90
        Me.CKVolaTage.Text = " - - "
        Me.CKVolaTage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CKGruppieren
        '
        Me.CKGruppieren.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKGruppieren.BackgroundImage = My.Resources.Resources.pencil_24
        Me.CKGruppieren.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKGruppieren.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKGruppieren.FlatAppearance.BorderSize = 0
        Me.CKGruppieren.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKGruppieren.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKGruppieren.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKGruppieren.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKGruppieren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CKGruppieren.Location = New System.Drawing.Point(122, 10)
        Me.CKGruppieren.MaximumSize = New System.Drawing.Size(24, 24)
        Me.CKGruppieren.MinimumSize = New System.Drawing.Size(24, 24)
        Me.CKGruppieren.Name = "CKGruppieren"
        Me.CKGruppieren.Size = New System.Drawing.Size(24, 24)
        Me.CKGruppieren.TabIndex = 44
        Me.CKGruppieren.UseVisualStyleBackColor = False
        '
        'CKStrtgTr
        '
        Me.CKStrtgTr.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKStrtgTr.BackgroundImage = My.Resources.Resources.St1
        Me.CKStrtgTr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CKStrtgTr.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKStrtgTr.FlatAppearance.BorderSize = 0
        Me.CKStrtgTr.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKStrtgTr.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.CKStrtgTr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CKStrtgTr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKStrtgTr.Location = New System.Drawing.Point(719, 10)
        Me.CKStrtgTr.MaximumSize = New System.Drawing.Size(25, 25)
        Me.CKStrtgTr.MinimumSize = New System.Drawing.Size(25, 25)
        Me.CKStrtgTr.Name = "CKStrtgTr"
        Me.CKStrtgTr.Size = New System.Drawing.Size(25, 25)
        Me.CKStrtgTr.TabIndex = 92
        Me.CKStrtgTr.UseVisualStyleBackColor = False
        '
        'CKLfztbisDivid
        '
        Me.CKLfztbisDivid.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.CKLfztbisDivid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CKLfztbisDivid.Location = New System.Drawing.Point(520, 57)
        Me.CKLfztbisDivid.Margin = New System.Windows.Forms.Padding(0)
        Me.CKLfztbisDivid.MaximumSize = New System.Drawing.Size(40, 19)
        Me.CKLfztbisDivid.MinimumSize = New System.Drawing.Size(40, 19)
        Me.CKLfztbisDivid.Name = "CKLfztbisDivid"
        Me.CKLfztbisDivid.Size = New System.Drawing.Size(40, 20)
        Me.CKLfztbisDivid.TabIndex = 94
        Me.CKLfztbisDivid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CKESWarnung
        '
        Me.CKESWarnung.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKESWarnung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CKESWarnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKESWarnung.ForeColor = System.Drawing.Color.LightBlue
        Me.CKESWarnung.Location = New System.Drawing.Point(683, 57)
        Me.CKESWarnung.MinimumSize = New System.Drawing.Size(40, 18)
        Me.CKESWarnung.Name = "CKESWarnung"
        Me.CKESWarnung.Size = New System.Drawing.Size(40, 18)
        Me.CKESWarnung.TabIndex = 96
        Me.CKESWarnung.Text = "Smile"
        Me.CKESWarnung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CKHdtWarnung
        '
        Me.CKHdtWarnung.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKHdtWarnung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CKHdtWarnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CKHdtWarnung.ForeColor = System.Drawing.Color.LightBlue
        Me.CKHdtWarnung.Location = New System.Drawing.Point(640, 57)
        Me.CKHdtWarnung.MinimumSize = New System.Drawing.Size(40, 18)
        Me.CKHdtWarnung.Name = "CKHdtWarnung"
        Me.CKHdtWarnung.Size = New System.Drawing.Size(40, 18)
        Me.CKHdtWarnung.TabIndex = 97
        Me.CKHdtWarnung.Text = "St.Ex"
        Me.CKHdtWarnung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CKStepup
        '
        Me.CKStepup.AutoSize = True
        Me.CKStepup.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKStepup.Image = My.Resources.Resources.up1
        Me.CKStepup.Location = New System.Drawing.Point(818, 57)
        Me.CKStepup.MaximumSize = New System.Drawing.Size(18, 18)
        Me.CKStepup.MinimumSize = New System.Drawing.Size(18, 18)
        Me.CKStepup.Name = "CKStepup"
        Me.CKStepup.Size = New System.Drawing.Size(18, 18)
        Me.CKStepup.TabIndex = 99
        '
        'CKStepdn
        '
        Me.CKStepdn.AutoSize = True
        Me.CKStepdn.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CKStepdn.Image = My.Resources.Resources.down1
        Me.CKStepdn.Location = New System.Drawing.Point(799, 57)
        Me.CKStepdn.MaximumSize = New System.Drawing.Size(18, 18)
        Me.CKStepdn.MinimumSize = New System.Drawing.Size(18, 18)
        Me.CKStepdn.Name = "CKStepdn"
        Me.CKStepdn.Size = New System.Drawing.Size(18, 18)
        Me.CKStepdn.TabIndex = 98
        '
        'CBUTrade
        '
        Me.CBUTrade.AutoSize = True
        Me.CBUTrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBUTrade.Location = New System.Drawing.Point(25, 595)
        Me.CBUTrade.MaximumSize = New System.Drawing.Size(975, 13)
        Me.CBUTrade.MinimumSize = New System.Drawing.Size(975, 13)
        Me.CBUTrade.Name = "CBUTrade"
        Me.CBUTrade.Size = New System.Drawing.Size(975, 13)
        Me.CBUTrade.TabIndex = 79
        Me.CBUTrade.Text = " "
        '
        'CBTrade2
        '
        Me.CBTrade2.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CBTrade2.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.CBTrade2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CBTrade2.FlatAppearance.BorderSize = 0
        Me.CBTrade2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBTrade2.Location = New System.Drawing.Point(25, 639)
        Me.CBTrade2.MaximumSize = New System.Drawing.Size(27, 23)
        Me.CBTrade2.MinimumSize = New System.Drawing.Size(27, 23)
        Me.CBTrade2.Name = "CBTrade2"
        Me.CBTrade2.Size = New System.Drawing.Size(27, 23)
        Me.CBTrade2.TabIndex = 78
        Me.CBTrade2.Text = "2"
        Me.CBTrade2.UseVisualStyleBackColor = False
        '
        'CBTrade1
        '
        Me.CBTrade1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CBTrade1.BackgroundImage = My.Resources.Resources.Trade_Button_F1_normal
        Me.CBTrade1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CBTrade1.FlatAppearance.BorderSize = 0
        Me.CBTrade1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBTrade1.Location = New System.Drawing.Point(25, 612)
        Me.CBTrade1.MaximumSize = New System.Drawing.Size(27, 23)
        Me.CBTrade1.MinimumSize = New System.Drawing.Size(27, 23)
        Me.CBTrade1.Name = "CBTrade1"
        Me.CBTrade1.Size = New System.Drawing.Size(27, 23)
        Me.CBTrade1.TabIndex = 77
        Me.CBTrade1.Text = "1"
        Me.CBTrade1.UseVisualStyleBackColor = False
        '
        'RCGrfk
        '
        Me.RCGrfk.AutoSize = True
        Me.RCGrfk.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.RCGrfk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RCGrfk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RCGrfk.Location = New System.Drawing.Point(945, 666)
        Me.RCGrfk.MaximumSize = New System.Drawing.Size(51, 20)
        Me.RCGrfk.MinimumSize = New System.Drawing.Size(51, 20)
        Me.RCGrfk.Name = "RCGrfk"
        Me.RCGrfk.Size = New System.Drawing.Size(51, 20)
        Me.RCGrfk.TabIndex = 75
        Me.RCGrfk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label141.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label141.Location = New System.Drawing.Point(889, 666)
        Me.Label141.MaximumSize = New System.Drawing.Size(51, 20)
        Me.Label141.MinimumSize = New System.Drawing.Size(51, 20)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(51, 20)
        Me.Label141.TabIndex = 74
        Me.Label141.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label140.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label140.Location = New System.Drawing.Point(835, 666)
        Me.Label140.MaximumSize = New System.Drawing.Size(51, 20)
        Me.Label140.MinimumSize = New System.Drawing.Size(51, 20)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(51, 20)
        Me.Label140.TabIndex = 73
        Me.Label140.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBG2Delta
        '
        Me.CBG2Delta.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.CBG2Delta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CBG2Delta.Location = New System.Drawing.Point(781, 666)
        Me.CBG2Delta.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CBG2Delta.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CBG2Delta.Name = "CBG2Delta"
        Me.CBG2Delta.Size = New System.Drawing.Size(51, 20)
        Me.CBG2Delta.TabIndex = 72
        Me.CBG2Delta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBG2SH
        '
        Me.CBG2SH.AutoSize = True
        Me.CBG2SH.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.CBG2SH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CBG2SH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBG2SH.Location = New System.Drawing.Point(528, 666)
        Me.CBG2SH.MaximumSize = New System.Drawing.Size(72, 20)
        Me.CBG2SH.MinimumSize = New System.Drawing.Size(72, 20)
        Me.CBG2SH.Name = "CBG2SH"
        Me.CBG2SH.Size = New System.Drawing.Size(72, 20)
        Me.CBG2SH.TabIndex = 71
        Me.CBG2SH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Image = My.Resources.Resources.Sum1
        Me.Label25.Location = New System.Drawing.Point(509, 669)
        Me.Label25.MaximumSize = New System.Drawing.Size(11, 13)
        Me.Label25.MinimumSize = New System.Drawing.Size(11, 13)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(11, 13)
        Me.Label25.TabIndex = 70
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.CBZins2)
        Me.Panel18.Controls.Add(Me.CBAktion2)
        Me.Panel18.Controls.Add(Me.CBUnderl2)
        Me.Panel18.Controls.Add(Me.CBKontraktwert2)
        Me.Panel18.Controls.Add(Me.CBSH2)
        Me.Panel18.Controls.Add(Me.CBDelta2)
        Me.Panel18.Controls.Add(Me.CBLfzt2)
        Me.Panel18.Controls.Add(Me.CBHdt2)
        Me.Panel18.Controls.Add(Me.CBMenge2)
        Me.Panel18.Controls.Add(Me.CBVerf2)
        Me.Panel18.Controls.Add(Me.CBKurs2)
        Me.Panel18.Location = New System.Drawing.Point(66, 637)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(768, 26)
        Me.Panel18.TabIndex = 56
        '
        'CBZins2
        '
        Me.CBZins2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBZins2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBZins2.Location = New System.Drawing.Point(625, 4)
        Me.CBZins2.MaximumSize = New System.Drawing.Size(40, 20)
        Me.CBZins2.Name = "CBZins2"
        Me.CBZins2.Size = New System.Drawing.Size(40, 20)
        Me.CBZins2.TabIndex = 78
        Me.CBZins2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBAktion2
        '
        Me.CBAktion2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CBAktion2.FlatAppearance.BorderSize = 0
        Me.CBAktion2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBAktion2.Location = New System.Drawing.Point(5, 2)
        Me.CBAktion2.MaximumSize = New System.Drawing.Size(27, 23)
        Me.CBAktion2.MinimumSize = New System.Drawing.Size(27, 23)
        Me.CBAktion2.Name = "CBAktion2"
        Me.CBAktion2.Size = New System.Drawing.Size(27, 23)
        Me.CBAktion2.TabIndex = 77
        Me.CBAktion2.Text = "Buy"
        Me.CBAktion2.UseVisualStyleBackColor = True
        '
        'CBUnderl2
        '
        Me.CBUnderl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBUnderl2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBUnderl2.FormattingEnabled = True
        Me.CBUnderl2.Location = New System.Drawing.Point(42, 3)
        Me.CBUnderl2.Name = "CBUnderl2"
        Me.CBUnderl2.Size = New System.Drawing.Size(76, 21)
        Me.CBUnderl2.TabIndex = 42
        '
        'CBKontraktwert2
        '
        Me.CBKontraktwert2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBKontraktwert2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBKontraktwert2.Location = New System.Drawing.Point(335, 3)
        Me.CBKontraktwert2.Name = "CBKontraktwert2"
        Me.CBKontraktwert2.Size = New System.Drawing.Size(60, 20)
        Me.CBKontraktwert2.TabIndex = 41
        Me.CBKontraktwert2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBSH2
        '
        Me.CBSH2.AutoSize = True
        Me.CBSH2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBSH2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CBSH2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBSH2.Location = New System.Drawing.Point(461, 4)
        Me.CBSH2.MinimumSize = New System.Drawing.Size(72, 18)
        Me.CBSH2.Name = "CBSH2"
        Me.CBSH2.Size = New System.Drawing.Size(72, 18)
        Me.CBSH2.TabIndex = 40
        Me.CBSH2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBDelta2
        '
        Me.CBDelta2.AutoSize = True
        Me.CBDelta2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CBDelta2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CBDelta2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBDelta2.Location = New System.Drawing.Point(715, 3)
        Me.CBDelta2.MaximumSize = New System.Drawing.Size(51, 20)
        Me.CBDelta2.MinimumSize = New System.Drawing.Size(51, 20)
        Me.CBDelta2.Name = "CBDelta2"
        Me.CBDelta2.Size = New System.Drawing.Size(51, 20)
        Me.CBDelta2.TabIndex = 40
        Me.CBDelta2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBLfzt2
        '
        Me.CBLfzt2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBLfzt2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBLfzt2.Location = New System.Drawing.Point(538, 3)
        Me.CBLfzt2.Name = "CBLfzt2"
        Me.CBLfzt2.Size = New System.Drawing.Size(40, 20)
        Me.CBLfzt2.TabIndex = 40
        Me.CBLfzt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBHdt2
        '
        Me.CBHdt2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBHdt2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBHdt2.FormattingEnabled = True
        Me.CBHdt2.Location = New System.Drawing.Point(124, 3)
        Me.CBHdt2.Name = "CBHdt2"
        Me.CBHdt2.Size = New System.Drawing.Size(65, 21)
        Me.CBHdt2.TabIndex = 39
        '
        'CBMenge2
        '
        Me.CBMenge2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBMenge2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBMenge2.Location = New System.Drawing.Point(401, 3)
        Me.CBMenge2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.CBMenge2.Name = "CBMenge2"
        Me.CBMenge2.Size = New System.Drawing.Size(53, 20)
        Me.CBMenge2.TabIndex = 38
        Me.CBMenge2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CBMenge2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CBVerf2
        '
        Me.CBVerf2.AutoCompleteCustomSource.AddRange(New String() {"K", "V"})
        Me.CBVerf2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBVerf2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CBVerf2.FormattingEnabled = True
        Me.CBVerf2.Location = New System.Drawing.Point(193, 3)
        Me.CBVerf2.Name = "CBVerf2"
        Me.CBVerf2.Size = New System.Drawing.Size(65, 21)
        Me.CBVerf2.TabIndex = 39
        '
        'CBKurs2
        '
        Me.CBKurs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBKurs2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()

    End Sub
End Class
