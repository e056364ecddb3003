Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Θεματογράφος.Resources", GetType(Resources).Assembly)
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
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property downarrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("downarrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property favicon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("favicon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property NewItemBlBlack() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewItemBlBlack", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property NewItemIcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewItemIcon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property NewScaleBlBlack() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewScaleBlBlack", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property NewScaleIcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewScaleIcon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property NewValCorrespondence() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewValCorrespondence", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property NewValCorrespondenceBig() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewValCorrespondenceBig", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Looks up a localized resource of type System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property uparrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("uparrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
