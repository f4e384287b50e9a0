''' <summary>
''' A strongly typed accessor module over one embedded resource set. Each property fetches a named
''' object through the shared ResourceManager.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module ImageResources

    ''' <summary>
    ''' Created on first use by the ResourceManager property and reused after that.
    ''' </summary>
    Private resourceMan As Global.System.Resources.ResourceManager

    ''' <summary>
    ''' While this is Nothing, lookups use the current thread's UI culture.
    ''' </summary>
    Private resourceCulture As Global.System.Globalization.CultureInfo

    '<summary>
    '  Returns the cached ResourceManager instance used by this class.
    '</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            ' The manager is built only once; later calls return the cached instance.
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                ' The resource base name comes from StringStore.fab and is looked up in this
                ' module's assembly.
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringStore.fab, GetType(ImageResources).Assembly)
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
        Set
            ' Setting this affects every later lookup made through this module.
            resourceCulture = Value
        End Set
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
    '</summary>
    Friend ReadOnly Property IconResourceOne() As System.Drawing.Icon
        Get
            ' GetObject returns Nothing for a missing name, and the cast passes Nothing through. A
            ' resource of another type makes the cast throw InvalidCastException.
            Dim result As Object = ResourceManager.GetObject(StringStore.fad, resourceCulture)
            Return CType(result, System.Drawing.Icon)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource01() As System.Drawing.Bitmap
        Get
            ' The same lookup-and-cast pattern holds for every bitmap property below; only the
            ' resource key differs.
            Dim result As Object = ResourceManager.GetObject(StringStore.faf, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource02() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fah, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource03() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.faj, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource04() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fal, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource05() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fan, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource06() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fap, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource07() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.far, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource08() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fat, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource09() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.B27AA, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource10() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.C27AA, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource11() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fav, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource12() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fax, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource13() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.faz, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource14() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fbb, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource15() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fbd, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource16() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fbf, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource17() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fbh, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource18() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fbj, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource19() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fbl, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource20() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fbn, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource21() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.B37AA, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource22() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.C37AA, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource23() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fbp, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource24() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fbr, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource25() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fbt, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend ReadOnly Property BitmapResource26() As System.Drawing.Bitmap
        Get
            Dim result As Object = ResourceManager.GetObject(StringStore.fbv, resourceCulture)
            Return CType(result, System.Drawing.Bitmap)
        End Get
    End Property

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
    '</summary>
    Friend ReadOnly Property IconResourceTwo() As System.Drawing.Icon
        Get
            ' Like IconResourceOne, this returns Nothing when the key is not in the resource set.
            Dim result As Object = ResourceManager.GetObject(StringStore.fbx, resourceCulture)
            Return CType(result, System.Drawing.Icon)
        End Get
    End Property
End Module
