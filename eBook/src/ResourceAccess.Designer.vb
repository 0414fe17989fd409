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
    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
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
    Friend ReadOnly Property Biblia_with_Author() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Biblia_with_Author", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property ebUnknown() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ebUnknown", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property frmButtons() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("frmButtons", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property frmButtonsAdv() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("frmButtonsAdv", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property frmButtonsFoot() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("frmButtonsFoot", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property frmButtonsSave() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("frmButtonsSave", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property smlBook() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("smlBook", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property smlComm() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("smlComm", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property smlJata() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("smlJata", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property smlLib() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("smlLib", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property smlPali() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("smlPali", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtAbbrevAll() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtAbbrevAll", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtAuthor() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtAuthor", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtC() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtC", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtCP() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtCP", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtF() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtF", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtG() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtG", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtHead() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtHead", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtLib() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtLib", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtMatchCase() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtMatchCase", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtNextPage() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtNextPage", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtPage() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtPage", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtPageSettings() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtPageSettings", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtPaliAbbrevs() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtPaliAbbrevs", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtPaliWord() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtPaliWord", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property txtPrevPage() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("txtPrevPage", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
End Module
