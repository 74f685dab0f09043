Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class BtVerlf
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New()
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("NortaNia.BtVerlf", GetType(BtVerlf).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Point.
        '''</summary>
        Friend Shared ReadOnly Property AswARefr_TrayLocation() As Global.System.Drawing.Point
            Get
                Dim obj As Object = ResourceManager.GetObject("AswARefr.TrayLocation", resourceCulture)
                If (obj Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Point)
                Else
                    Return CType(obj,Global.System.Drawing.Point)
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwHlpUst_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwHlpUst.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1Ausw_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1Ausw.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1Ba_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1Ba.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1Bl_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1Bl.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AWP1BPI_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AWP1BPI.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1BT_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1BT.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1BVtg_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1BVtg.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1C1A_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1C1A.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1C1B_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1C1B.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1C2A_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1C2A.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1C2B_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1C2B.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1CDf_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1CDf.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1L1IV_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1L1IV.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1L2IV_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1L2IV.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1LDf_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1LDf.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1LDt_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1LDt.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1LFk_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1LFk.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Von Finkeleigen Kopierern.
        '''</summary>
        Friend Shared ReadOnly Property AwP1LFk_Text() As String
            Get
                Return ResourceManager.GetString("AwP1LFk.Text", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1LGV_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1LGV.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1LPrIV_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1LPrIV.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property AwP1LVtg_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("AwP1LVtg.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property BtLprgr_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("BtLprgr.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Point.
        '''</summary>
        Friend Shared ReadOnly Property BtNlt_TrayLocation() As Global.System.Drawing.Point
            Get
                Dim obj As Object = ResourceManager.GetObject("BtNlt.TrayLocation", resourceCulture)
                If (obj Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Point)
                Else
                    Return CType(obj,Global.System.Drawing.Point)
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property BtP1_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("BtP1.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Point.
        '''</summary>
        Friend Shared ReadOnly Property BtVerlfEbld_TrayLocation() As Global.System.Drawing.Point
            Get
                Dim obj As Object = ResourceManager.GetObject("BtVerlfEbld.TrayLocation", resourceCulture)
                If (obj Is Nothing) Then
                    Return CType(Nothing,Global.System.Drawing.Point)
                Else
                    Return CType(obj,Global.System.Drawing.Point)
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property dChBtCLB_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("dChBtCLB.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property dChBtDt_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("dChBtDt.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property dChBtEl_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("dChBtEl.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property dChBtFk_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("dChBtFk.Locked", resourceCulture),Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Friend Shared ReadOnly Property KdSpLg_Locked() As Boolean
            Get
                Return CType(ResourceManager.GetObject("KdSpLg.Locked", resourceCulture),Boolean)
            End Get
        End Property
    End Class
End Namespace
