Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("MouseClick.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("a", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property aa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property aakar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aakar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Antasthaja() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Antasthaja", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Antasthaya() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Antasthaya", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Anuswar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Anuswar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arroclick() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arroclick", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ba() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ba", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bba() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bba", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bda", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bdha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bdha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bhla() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bhla", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bixarga() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bixarga", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bkspc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bkspc", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bla() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bla", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Borgiya_ja() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Borgiya_ja", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cca() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cca", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ccha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ccha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Chandrabindu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Chandrabindu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property d_nba() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("d_nba", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property d_nda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("d_nda", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property d_nna() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("d_nna", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property d_nta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("d_nta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property d_ntha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("d_ntha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property d_ska() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("d_ska", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property d_sma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("d_sma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property d_sna() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("d_sna", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property d_sta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("d_sta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property d_stha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("d_stha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property d_tma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("d_tma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property d_tta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("d_tta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dantyada() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dantyada", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dantyadha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dantyadha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dantyana() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dantyana", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dantyasa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dantyasa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dantyata() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dantyata", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dantyatha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dantyatha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dari() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dari", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dbha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dbha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dda", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ddha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ddha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dga() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dga", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dhoiro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dhoiro", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dhwa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dhwa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Doyro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Doyro", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dspa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dspa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dspha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dspha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dwa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dwa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dwitiyacha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dwitiyacha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property e() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("e", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eekar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("eekar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ekar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ekar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Enter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Enter", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fla() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fla", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ga() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ga", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gdha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gdha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ghna() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ghna", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gla() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gla", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gna() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gna", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gya() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gya", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Hachantata() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Hachantata", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Halanta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Halanta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hba() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hba", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hla() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hla", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hna() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hna", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hrri() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hrri", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("i", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ii() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ii", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ikar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ikar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Jakar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Jakar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jja() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jja", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jjba() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jjba", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Joiner() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Joiner", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ka() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ka", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("kha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property khya() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("khya", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kka() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("kka", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kla() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("kla", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("kma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kmTa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("kmTa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("kra", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ksa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ksa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("kta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property La() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("La", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lba() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lba", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lga() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lga", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lka() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lka", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lla() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lla", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lpa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lpa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mana() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mana", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mba() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mba", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mbha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mbha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mbhra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mbhra", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mda", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Mdha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Mdha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mla() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mla", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Mna() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Mna", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mNba() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mNba", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mNDha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mNDha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mNmNa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mNmNa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mouse() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mouse", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mouse_h() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mouse_h", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mpa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mpa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mpha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mpha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mpra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mpra", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mSca() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mSca", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mScha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mScha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mShtra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mShtra", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mSla() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mSla", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Mta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Mta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mtha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mtha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mxa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mxa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property n_nga() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("n_nga", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ncha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ncha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nchha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nchha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Nda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Nda", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ndha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ndha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ndhra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ndhra", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ndra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ndra", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nga() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nga", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nja() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nja", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nka() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nka", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Nta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Nta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ntha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ntha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ntra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ntra", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nya() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nya", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property oi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("oi", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property oi_kar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("oi_kar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ooh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ooh", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ookar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ookar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ow", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ow_kar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ow_kar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pla() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pla", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pmNa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pmNa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pmTa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pmTa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ppa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ppa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property prathamcha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("prathamcha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property psa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("psa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ra", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rakar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Rakar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ref() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ref", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rri() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Rri", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rrikar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Rrikar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Shma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Shma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Shna() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Shna", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shwa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("shwa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ska() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ska", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property skra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("skra", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sma", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sna() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sna", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Spa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Spa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Spce() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Spce", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property spra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("spra", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Stha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stra", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property su() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("su", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property swa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("swa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Swargiya() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Swargiya", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tab() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tab", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Talabyaxa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Talabyaxa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tna() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tna", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tra", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tru() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tru", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ttha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ttha", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property twa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("twa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("u", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property u_kar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("u_kar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property uu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("uu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property uu_kar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("uu_kar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Waba() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Waba", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
