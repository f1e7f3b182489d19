Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  Clase de recurso fuertemente tipado, para buscar cadenas traducidas, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Pinochle.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Invalida la propiedad CurrentUICulture del subproceso actual para todas las
        '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property back1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("back1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property back2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("back2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Back3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Back3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Bezique() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Bezique", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        Friend ReadOnly Property BtnCancel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BtnCancel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BtnDeal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BtnDeal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BtnExit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BtnExit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BtnHelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BtnHelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BtnNewGame() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BtnNewGame", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BtnOptions() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BtnOptions", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property CA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property CardDeal1() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("CardDeal1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardDown() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("CardDown", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CJ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CJ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property CK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property CQ1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CQ1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property D10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("D10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property D9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("D9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Deal() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Deal", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property diamond() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diamond", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DJ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DJ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DQ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DQ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property H10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("H10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property H9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("H9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property HA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property heart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("heart", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property HJ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HJ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property HK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property HQ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HQ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property NT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NT", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property PinochleRules() As String
            Get
                Return ResourceManager.GetString("PinochleRules", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property playcard() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("playcard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RIFFLE() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("RIFFLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ringout() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("ringout", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property S10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property S9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property SA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property shuffle() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("shuffle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SJ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SJ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property SK1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SK1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property softapplause() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("softapplause", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property spade() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("spade", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property SQ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SQ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property tref() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tref", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Uhho() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Uhho", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property win() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("win", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
