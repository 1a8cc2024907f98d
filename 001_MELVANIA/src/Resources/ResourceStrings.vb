Namespace Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module ResourceStrings

        ''' <summary>
        ''' Created on first use of Manager and kept for the life of the process.
        ''' </summary>
        Private resourceMan As Global.System.Resources.ResourceManager

        ''' <summary>
        ''' Nothing means every lookup uses the calling thread's CurrentUICulture.
        ''' </summary>
        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property Manager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    ' The base name must match the embedded resource file. Renaming that file or
                    ' the namespace makes lookups throw MissingManifestResourceException.
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("MELVANIA.Core.Resources", GetType(ResourceStrings).Assembly)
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
                ' The field is shared, so setting this changes lookups for all callers on every
                ' thread.
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetAdvancedBitmap() As System.Drawing.Bitmap
            ' A missing resource returns Nothing. A resource named "advanced" that is not a Bitmap makes
            ' CType throw InvalidCastException.
            Dim obj As Object = Manager.GetObject("advanced", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property security_high_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Manager.GetObject("security_high_16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetOsWindowsBitmap() As System.Drawing.Bitmap
            ' Same rules as GetAdvancedBitmap, for the resource named "os-windows".
            Dim obj As Object = Manager.GetObject("os-windows", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_cs() As String
            Get
                ' Resource keys are culture names, and a hyphen becomes an underscore in the
                ' property name, as "pt-PT" gives Strings_pt_PT. GetString returns Nothing when no
                ' culture in the fallback chain has the key.
                Return Manager.GetString("cs", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_de() As String
            Get
                Return Manager.GetString("de", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_en() As String
            Get
                Return Manager.GetString("en", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_fr() As String
            Get
                Return Manager.GetString("fr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_hu() As String
            Get
                Return Manager.GetString("hu", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_it() As String
            Get
                Return Manager.GetString("it", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_ja() As String
            Get
                Return Manager.GetString("ja", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_nl() As String
            Get
                Return Manager.GetString("nl", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_pl() As String
            Get
                Return Manager.GetString("pl", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_pt_PT() As String
            Get
                Return Manager.GetString("pt-PT", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_ru() As String
            Get
                Return Manager.GetString("ru", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_tr() As String
            Get
                Return Manager.GetString("tr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_uk() As String
            Get
                Return Manager.GetString("uk", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_zh_CN() As String
            Get
                ' "zh-CN" and "zh-TW" are distinct keys, and each property reads only its own
                ' name.
                Return Manager.GetString("zh-CN", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Strings_zh_TW() As String
            Get
                Return Manager.GetString("zh-TW", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
