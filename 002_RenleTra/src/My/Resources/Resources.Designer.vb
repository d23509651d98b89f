Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RenleTra.Resources", GetType(Resources).Assembly)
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
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized string with sample contact information.
        '''</summary>
        Friend ReadOnly Property BasicInfos0() As String
            Get
                Return ResourceManager.GetString("BasicInfos0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string with sample contact information.
        '''</summary>
        Friend ReadOnly Property BasicInfos1() As String
            Get
                Return ResourceManager.GetString("BasicInfos1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Alberta
        '''British Columbia
        '''Manitoba
        '''...
        '''Quebec
        '''Saskatchewan
        '''Yukon.
        '''</summary>
        Friend ReadOnly Property CanadaProvinces() As String
            Get
                Return ResourceManager.GetString("CanadaProvinces", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property Loading() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Loading", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string with sample location information.
        '''</summary>
        Friend ReadOnly Property Location0() As String
            Get
                Return ResourceManager.GetString("Location0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string with sample location information.
        '''</summary>
        Friend ReadOnly Property Location1() As String
            Get
                Return ResourceManager.GetString("Location1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string with sample web information.
        '''</summary>
        Friend ReadOnly Property WebInfos0() As String
            Get
                Return ResourceManager.GetString("WebInfos0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string with sample web information.
        '''</summary>
        Friend ReadOnly Property WebInfos1() As String
            Get
                Return ResourceManager.GetString("WebInfos1", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
