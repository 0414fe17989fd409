Option Strict On
Option Explicit On


'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module ResourceAccess
    
    Private resourceMan As Global.System.Resources.ResourceManager
    
    Private resourceCulture As Global.System.Globalization.CultureInfo
    
    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    Friend ReadOnly Property GetResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("eBook.Resources", GetType(ResourceAccess).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    Friend Function GetCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function
    
    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Sub SetCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap01() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("Biblia_with_Author", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap02() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("ebUnknown", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap03() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("frmButtons", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap04() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("frmButtonsAdv", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap05() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("frmButtonsFoot", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap06() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("frmButtonsSave", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap07() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("smlBook", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap08() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("smlComm", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap09() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("smlJata", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap10() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("smlLib", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap11() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("smlPali", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap12() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtAbbrevAll", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap13() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtAuthor", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap14() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtC", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap15() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtCP", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap16() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtF", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap17() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtG", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap18() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtHead", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap19() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtLib", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap20() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtMatchCase", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap21() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtNextPage", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap22() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtPage", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap23() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtPageSettings", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap24() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtPaliAbbrevs", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap25() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtPaliWord", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property GetBitmap26() As System.Drawing.Bitmap
        Get
            Dim obj As Object = GetResourceManager.GetObject("txtPrevPage", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
End Module
