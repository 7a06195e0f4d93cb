Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class LAStrings
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("LA.LAStrings", GetType(LAStrings).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property strAbortSampling() As String
            Get
                Return CType(ResourceManager.GetString("strAbortSampling", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strChannel() As String
            Get
                Return CType(ResourceManager.GetString("strChannel", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCheckSampleClock() As String
            Get
                Return CType(ResourceManager.GetString("strCheckSampleClock", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strClock() As String
            Get
                Return CType(ResourceManager.GetString("strClock", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDate() As String
            Get
                Return CType(ResourceManager.GetString("strDate", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr100() As String
            Get
                Return CType(ResourceManager.GetString("strErr100", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr1010() As String
            Get
                Return CType(ResourceManager.GetString("strErr1010", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr1011() As String
            Get
                Return CType(ResourceManager.GetString("strErr1011", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr1040() As String
            Get
                Return CType(ResourceManager.GetString("strErr1040", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr110() As String
            Get
                Return CType(ResourceManager.GetString("strErr110", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr111() As String
            Get
                Return CType(ResourceManager.GetString("strErr111", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr120() As String
            Get
                Return CType(ResourceManager.GetString("strErr120", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr121() As String
            Get
                Return CType(ResourceManager.GetString("strErr121", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr140() As String
            Get
                Return CType(ResourceManager.GetString("strErr140", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr141() As String
            Get
                Return CType(ResourceManager.GetString("strErr141", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr142() As String
            Get
                Return CType(ResourceManager.GetString("strErr142", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr143() As String
            Get
                Return CType(ResourceManager.GetString("strErr143", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr144() As String
            Get
                Return CType(ResourceManager.GetString("strErr144", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr145() As String
            Get
                Return CType(ResourceManager.GetString("strErr145", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr146() As String
            Get
                Return CType(ResourceManager.GetString("strErr146", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr150() As String
            Get
                Return CType(ResourceManager.GetString("strErr150", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr151() As String
            Get
                Return CType(ResourceManager.GetString("strErr151", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr152() As String
            Get
                Return CType(ResourceManager.GetString("strErr152", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr153() As String
            Get
                Return CType(ResourceManager.GetString("strErr153", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr154() As String
            Get
                Return CType(ResourceManager.GetString("strErr154", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr155() As String
            Get
                Return CType(ResourceManager.GetString("strErr155", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr156() As String
            Get
                Return CType(ResourceManager.GetString("strErr156", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr157() As String
            Get
                Return CType(ResourceManager.GetString("strErr157", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr1571() As String
            Get
                Return CType(ResourceManager.GetString("strErr1571", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr1572() As String
            Get
                Return CType(ResourceManager.GetString("strErr1572", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr1573() As String
            Get
                Return CType(ResourceManager.GetString("strErr1573", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr1574() As String
            Get
                Return CType(ResourceManager.GetString("strErr1574", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr158() As String
            Get
                Return CType(ResourceManager.GetString("strErr158", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr160() As String
            Get
                Return CType(ResourceManager.GetString("strErr160", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr161() As String
            Get
                Return CType(ResourceManager.GetString("strErr161", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr162() As String
            Get
                Return CType(ResourceManager.GetString("strErr162", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr163() As String
            Get
                Return CType(ResourceManager.GetString("strErr163", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr164() As String
            Get
                Return CType(ResourceManager.GetString("strErr164", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr165() As String
            Get
                Return CType(ResourceManager.GetString("strErr165", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr166() As String
            Get
                Return CType(ResourceManager.GetString("strErr166", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr200() As String
            Get
                Return CType(ResourceManager.GetString("strErr200", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2000() As String
            Get
                Return CType(ResourceManager.GetString("strErr2000", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2001() As String
            Get
                Return CType(ResourceManager.GetString("strErr2001", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2002() As String
            Get
                Return CType(ResourceManager.GetString("strErr2002", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2003() As String
            Get
                Return CType(ResourceManager.GetString("strErr2003", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2004() As String
            Get
                Return CType(ResourceManager.GetString("strErr2004", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr201() As String
            Get
                Return CType(ResourceManager.GetString("strErr201", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr210() As String
            Get
                Return CType(ResourceManager.GetString("strErr210", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr211() As String
            Get
                Return CType(ResourceManager.GetString("strErr211", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr212() As String
            Get
                Return CType(ResourceManager.GetString("strErr212", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr213() As String
            Get
                Return CType(ResourceManager.GetString("strErr213", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr214() As String
            Get
                Return CType(ResourceManager.GetString("strErr214", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr215() As String
            Get
                Return CType(ResourceManager.GetString("strErr215", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr216() As String
            Get
                Return CType(ResourceManager.GetString("strErr216", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr220() As String
            Get
                Return CType(ResourceManager.GetString("strErr220", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr221() As String
            Get
                Return CType(ResourceManager.GetString("strErr221", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr230() As String
            Get
                Return CType(ResourceManager.GetString("strErr230", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr231() As String
            Get
                Return CType(ResourceManager.GetString("strErr231", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr232() As String
            Get
                Return CType(ResourceManager.GetString("strErr232", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr233() As String
            Get
                Return CType(ResourceManager.GetString("strErr233", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr234() As String
            Get
                Return CType(ResourceManager.GetString("strErr234", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr240() As String
            Get
                Return CType(ResourceManager.GetString("strErr240", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr241() As String
            Get
                Return CType(ResourceManager.GetString("strErr241", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr242() As String
            Get
                Return CType(ResourceManager.GetString("strErr242", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr243() As String
            Get
                Return CType(ResourceManager.GetString("strErr243", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr244() As String
            Get
                Return CType(ResourceManager.GetString("strErr244", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr245() As String
            Get
                Return CType(ResourceManager.GetString("strErr245", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr250() As String
            Get
                Return CType(ResourceManager.GetString("strErr250", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr251() As String
            Get
                Return CType(ResourceManager.GetString("strErr251", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr260() As String
            Get
                Return CType(ResourceManager.GetString("strErr260", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2601() As String
            Get
                Return CType(ResourceManager.GetString("strErr2601", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2602() As String
            Get
                Return CType(ResourceManager.GetString("strErr2602", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2603() As String
            Get
                Return CType(ResourceManager.GetString("strErr2603", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr261() As String
            Get
                Return CType(ResourceManager.GetString("strErr261", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2610() As String
            Get
                Return CType(ResourceManager.GetString("strErr2610", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2612() As String
            Get
                Return CType(ResourceManager.GetString("strErr2612", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2613() As String
            Get
                Return CType(ResourceManager.GetString("strErr2613", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr262() As String
            Get
                Return CType(ResourceManager.GetString("strErr262", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr263() As String
            Get
                Return CType(ResourceManager.GetString("strErr263", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr264() As String
            Get
                Return CType(ResourceManager.GetString("strErr264", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr265() As String
            Get
                Return CType(ResourceManager.GetString("strErr265", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr266() As String
            Get
                Return CType(ResourceManager.GetString("strErr266", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr267() As String
            Get
                Return CType(ResourceManager.GetString("strErr267", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr268() As String
            Get
                Return CType(ResourceManager.GetString("strErr268", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr269() As String
            Get
                Return CType(ResourceManager.GetString("strErr269", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr270() As String
            Get
                Return CType(ResourceManager.GetString("strErr270", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2701() As String
            Get
                Return CType(ResourceManager.GetString("strErr2701", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2702() As String
            Get
                Return CType(ResourceManager.GetString("strErr2702", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr2703() As String
            Get
                Return CType(ResourceManager.GetString("strErr2703", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr271() As String
            Get
                Return CType(ResourceManager.GetString("strErr271", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr272() As String
            Get
                Return CType(ResourceManager.GetString("strErr272", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr273() As String
            Get
                Return CType(ResourceManager.GetString("strErr273", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr274() As String
            Get
                Return CType(ResourceManager.GetString("strErr274", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr275() As String
            Get
                Return CType(ResourceManager.GetString("strErr275", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr276() As String
            Get
                Return CType(ResourceManager.GetString("strErr276", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr277() As String
            Get
                Return CType(ResourceManager.GetString("strErr277", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr278() As String
            Get
                Return CType(ResourceManager.GetString("strErr278", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr279() As String
            Get
                Return CType(ResourceManager.GetString("strErr279", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr280() As String
            Get
                Return CType(ResourceManager.GetString("strErr280", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr281() As String
            Get
                Return CType(ResourceManager.GetString("strErr281", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr282() As String
            Get
                Return CType(ResourceManager.GetString("strErr282", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr283() As String
            Get
                Return CType(ResourceManager.GetString("strErr283", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr284() As String
            Get
                Return CType(ResourceManager.GetString("strErr284", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr285() As String
            Get
                Return CType(ResourceManager.GetString("strErr285", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr286() As String
            Get
                Return CType(ResourceManager.GetString("strErr286", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr287() As String
            Get
                Return CType(ResourceManager.GetString("strErr287", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr288() As String
            Get
                Return CType(ResourceManager.GetString("strErr288", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr289() As String
            Get
                Return CType(ResourceManager.GetString("strErr289", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr290() As String
            Get
                Return CType(ResourceManager.GetString("strErr290", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr291() As String
            Get
                Return CType(ResourceManager.GetString("strErr291", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr300() As String
            Get
                Return CType(ResourceManager.GetString("strErr300", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr301() As String
            Get
                Return CType(ResourceManager.GetString("strErr301", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr302() As String
            Get
                Return CType(ResourceManager.GetString("strErr302", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr303() As String
            Get
                Return CType(ResourceManager.GetString("strErr303", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr304() As String
            Get
                Return CType(ResourceManager.GetString("strErr304", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr500() As String
            Get
                Return CType(ResourceManager.GetString("strErr500", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr501() As String
            Get
                Return CType(ResourceManager.GetString("strErr501", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr510() As String
            Get
                Return CType(ResourceManager.GetString("strErr510", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr521() As String
            Get
                Return CType(ResourceManager.GetString("strErr521", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr522() As String
            Get
                Return CType(ResourceManager.GetString("strErr522", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr523() As String
            Get
                Return CType(ResourceManager.GetString("strErr523", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr530() As String
            Get
                Return CType(ResourceManager.GetString("strErr530", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr540() As String
            Get
                Return CType(ResourceManager.GetString("strErr540", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr560() As String
            Get
                Return CType(ResourceManager.GetString("strErr560", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr561() As String
            Get
                Return CType(ResourceManager.GetString("strErr561", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr562() As String
            Get
                Return CType(ResourceManager.GetString("strErr562", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr563() As String
            Get
                Return CType(ResourceManager.GetString("strErr563", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr570() As String
            Get
                Return CType(ResourceManager.GetString("strErr570", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr571() As String
            Get
                Return CType(ResourceManager.GetString("strErr571", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr572() As String
            Get
                Return CType(ResourceManager.GetString("strErr572", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr573() As String
            Get
                Return CType(ResourceManager.GetString("strErr573", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr574() As String
            Get
                Return CType(ResourceManager.GetString("strErr574", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr575() As String
            Get
                Return CType(ResourceManager.GetString("strErr575", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr576() As String
            Get
                Return CType(ResourceManager.GetString("strErr576", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr577() As String
            Get
                Return CType(ResourceManager.GetString("strErr577", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr578() As String
            Get
                Return CType(ResourceManager.GetString("strErr578", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr579() As String
            Get
                Return CType(ResourceManager.GetString("strErr579", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr600() As String
            Get
                Return CType(ResourceManager.GetString("strErr600", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr610() As String
            Get
                Return CType(ResourceManager.GetString("strErr610", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr620() As String
            Get
                Return CType(ResourceManager.GetString("strErr620", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr630() As String
            Get
                Return CType(ResourceManager.GetString("strErr630", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr650() As String
            Get
                Return CType(ResourceManager.GetString("strErr650", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr660() As String
            Get
                Return CType(ResourceManager.GetString("strErr660", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr670() As String
            Get
                Return CType(ResourceManager.GetString("strErr670", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr680() As String
            Get
                Return CType(ResourceManager.GetString("strErr680", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr750() As String
            Get
                Return CType(ResourceManager.GetString("strErr750", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr751() As String
            Get
                Return CType(ResourceManager.GetString("strErr751", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr752() As String
            Get
                Return CType(ResourceManager.GetString("strErr752", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr760() As String
            Get
                Return CType(ResourceManager.GetString("strErr760", resourceCulture), String)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr761() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr761", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr762() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr762", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr770() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr770", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr771() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr771", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr772() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr772", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr773() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr773", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr780() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr780", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr781() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr781", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr790() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr790", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr800() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr800", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr801() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr801", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr802() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr802", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr810() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr810", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr811() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr811", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr820() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr820", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr830() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr830", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr831() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr831", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr840() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr840", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr850() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr850", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr900() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr900", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr901() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr901", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr910() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr910", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr911() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr911", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr920() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr920", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr921() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr921", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr930() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr930", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr931() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr931", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr940() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr940", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr941() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr941", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr942() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr942", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr943() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr943", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr950() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr950", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr951() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr951", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr960() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr960", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr961() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr961", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr962() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr962", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr963() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr963", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErr964() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErr964", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErrUnknown() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strErrUnknown", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strH0andH1() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strH0andH1", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strH0orH1() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strH0orH1", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strHelper0() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strHelper0", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strHelper1() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strHelper1", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInfo() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strInfo", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInProgress() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strInProgress", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLanguage() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strLanguage", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNote1012() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strNote1012", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNotYetRealized() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strNotYetRealized", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strQuestAbort() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strQuestAbort", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strQuestion() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strQuestion", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strQuestSave() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strQuestSave", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSamplingRate() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strSamplingRate", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSaved() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strSaved", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSpecial() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strSpecial", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTimeFalse() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strTimeFalse", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTimeTrue() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strTimeTrue", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strValidFor() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strValidFor", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strWarn1() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strWarn1", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strWhenValid() As Global.System.String
            Get
                Return Global.LA.My.Resources.LAStrings.ResourceManager.GetString("strWhenValid", Global.LA.My.Resources.LAStrings.resourceCulture)
            End Get
        End Property
    End Class
End Namespace
