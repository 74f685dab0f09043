Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("NortaNia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property A1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("A1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property A2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("A2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property A3() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("A3", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property A4() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("A4", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Alert() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Alert", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Auslgo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Auslgo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Auslhoover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Auslhoover", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Auslstop() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Auslstop", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ausw_hoover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ausw_hoover", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ausw_normal() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ausw_normal", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AwP1Hg1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AwP1Hg1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property B1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property B2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property B3() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B3", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property B4() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B4", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Basisz_gb() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Basisz_gb", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Basisz_gb_en() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Basisz_gb_en", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BUdgo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BUdgo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BUdho() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BUdho", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BUdn() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BUdn", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Buy_Call_F1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Buy_Call_F1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property C1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("C1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property C1F5() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("C1F5", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property C2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("C2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property C2F5() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("C2F5", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property C4BhlFbr() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("C4BhlFbr", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cblue() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cblue", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CLenter() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CLenter", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CLleave() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CLleave", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property COMBOgo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("COMBOgo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property COMBOhoover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("COMBOhoover", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property COMBOstop() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("COMBOstop", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Copy1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Copy1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Copy2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Copy2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DBUebrscht() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DBUebrscht", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delta() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delta", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property down1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("down1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property down1a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("down1a", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property down1b() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("down1b", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property down2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("down2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Downldf1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Downldf1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EAOAA() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EAOAA", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EAOAE() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EAOAE", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EAOEA() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EAOEA", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EAOEE() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EAOEE", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EinstSmile() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EinstSmile", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EinstSmile_aktiv() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EinstSmile_aktiv", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EinstSmile_hoover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EinstSmile_hoover", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EinstSmileDefault_hoover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EinstSmileDefault_hoover", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property F4BhlFbr() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("F4BhlFbr", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property File_Back2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("File_Back2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Folder() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Folder", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Folder_Photos() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Folder_Photos", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Folder_Photos1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Folder_Photos1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Folder_Work() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Folder_Work", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Form1Back() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Form1Back", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Form3Back() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Form3Back", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Form6Back() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Form6Back", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Form8Back() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Form8Back", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Form9Back() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Form9Back", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FormSmdstToolTipBack() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FormSmdstToolTipBack", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FormSmile() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FormSmile", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FormStepMsgBack() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FormStepMsgBack", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FormToolTipBack() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FormToolTipBack", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FrmCMBO() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FrmCMBO", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FSIAnalyse() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FSIAnalyse", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property G1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("G1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property G2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("G2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property G3() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("G3", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GMinomacl() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GMinomacl", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GP2HgBild() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GP2HgBild", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GP3HgBild() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GP3HgBild", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GP4HgBild() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GP4HgBild", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GP5HgBild() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GP5HgBild", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeGa() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeGa", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GseGA1a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GseGA1a", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeGA1h() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeGA1h", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeGA1i() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeGA1i", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GseGB2a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GseGB2a", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeGB2h() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeGB2h", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeGB2i() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeGB2i", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GseGC3a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GseGC3a", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeGC3h() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeGC3h", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeGC3i() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeGC3i", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GseGD4a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GseGD4a", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeGD4h() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeGD4h", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeGD4i() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeGD4i", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeGh() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeGh", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeGi() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeGi", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeGu() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeGu", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeTa() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeTa", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeTh() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeTh", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeTi() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeTi", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GSeTu() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GSeTu", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HGForm2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HGForm2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HgGP7() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HgGP7", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HgGP8() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HgGP8", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HgPGinfo_1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HgPGinfo_1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IB_1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("IB_1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IB_2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("IB_2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IB_3() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("IB_3", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property InfoForm() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("InfoForm", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property JustPfeilu() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("JustPfeilu", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kopfz1_b() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Kopfz1_b", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kopfz1_b_en() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Kopfz1_b_en", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kopfz2_b() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Kopfz2_b", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kopfz2_b_en() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Kopfz2_b_en", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lighthelp_25() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lighthelp_25", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lighthelp_26() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lighthelp_26", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LOGOLYNXd() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LOGOLYNXd", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LOGOLYNXh() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LOGOLYNXh", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property M1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("M1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property M2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("M2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Markt1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Markt1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Markt2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Markt2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Nmaxh() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Nmaxh", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Nmaxn() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Nmaxn", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Nnormh() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Nnormh", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Nnormn() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Nnormn", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Notepad() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Notepad", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Notiz1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Notiz1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Notiz2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Notiz2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OKUEd() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OKUEd", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OKUEd_en() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OKUEd_en", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OP_1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OP_1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OP_2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OP_2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Opera() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Opera", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pencil_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pencil_24", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pencils_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pencils_24", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Photocamera() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Photocamera", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RENLEVEXd() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RENLEVEXd", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Reset1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Reset1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Reset2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Reset2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Restricted() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Restricted", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property S() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("S", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property S1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("S1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save2_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save2_24", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property saveall_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("saveall_24", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sell_Put_F1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Sell_Put_F1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Settings() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Settings", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Smile_F1_Hoover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Smile_F1_Hoover", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Smile_F1_Normal() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Smile_F1_Normal", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SmT_aktiv() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SmT_aktiv", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SmT_hoover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SmT_hoover", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SmT_inaktiv() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SmT_inaktiv", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SmT_normal() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SmT_normal", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sondereingabe() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Sondereingabe", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sondereingabe_doggle() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Sondereingabe_doggle", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sondereingabe_hoover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Sondereingabe_hoover", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property St1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("St1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property St2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("St2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property St3() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("St3", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sum() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Sum", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sum1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Sum1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property System_settings() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("System_settings", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Trade_Button_F1_aktiv() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Trade_Button_F1_aktiv", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Trade_Button_F1_hoover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Trade_Button_F1_hoover", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Trade_Button_F1_inaktiv() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Trade_Button_F1_inaktiv", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Trade_Button_F1_normal() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Trade_Button_F1_normal", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ulead_PhotoImpact() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ulead_PhotoImpact", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property up1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("up1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property up1a() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("up1a", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property up1b() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("up1b", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property up2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("up2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VBBa() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VBBa", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VBBh() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VBBh", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VBBs() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VBBs", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VForm1_1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VForm1_1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VForm1_2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VForm1_2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VFormC() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VFormC", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VFormD() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VFormD", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vodg() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vodg", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vodh() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vodh", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Vods() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Vods", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VolaForm2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VolaForm2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VolaForm4A() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VolaForm4A", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VolaForm4B() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VolaForm4B", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property weiss11() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("weiss11", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Weiter_Button() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Weiter_Button", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Weiter_Button_h() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Weiter_Button_h", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wleera() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wleera", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
