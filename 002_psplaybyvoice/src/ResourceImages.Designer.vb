<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")> _
Friend Module ResourceImages

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '<summary>
    '  Returns the cached ResourceManager instance used by this class.
    '</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringDecoder.fh(1865494721), GetType(ResourceImages).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function

    '<summary>
    '  Returns the culture used for all resource lookups using this strongly typed resource class.
    '</summary>
    Friend Function GetCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    '<summary>
    '  Overrides the current thread's CurrentUICulture property for all
    '  resource lookups using this strongly typed resource class.
    '</summary>
    Friend Sub SetCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend Function GetBitmapResource01() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865494759), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend Function GetBitmapResource02() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865494591), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend Function GetBitmapResource03() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865494573), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend Function GetBitmapResource04() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865494616), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend Function GetBitmapResource05() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865494652), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
    '</summary>
    Friend Function GetIconResource01() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865494642), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
    '</summary>
    Friend Function GetIconResource02() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865494627), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
    '</summary>
    Friend Function GetIconResource03() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865494924), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
    '</summary>
    Friend Function GetIconResource04() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865494974), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
    '</summary>
    Friend Function GetIconResource05() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865494952), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend Function GetBitmapResource06() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865495007), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend Function GetBitmapResource07() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865494984), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
    '</summary>
    Friend Function GetIconResource06() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865495038), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend Function GetBitmapResource08() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865495026), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend Function GetBitmapResource09() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865494814), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend ReadOnly Property Tx247() As String
        Get
            Return GetResourceManager().GetString("Tx247", resourceCulture)
        End Get
    End Property

    Friend Function GetTextResource01() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865494789), resourceCulture)
    End Function

    Friend Function GetTextResource02() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865494837), resourceCulture)
    End Function

    Friend Function GetTextResource03() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865494822), resourceCulture)
    End Function

    Friend Function GetTextResource04() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865494871), resourceCulture)
    End Function

    Friend Function GetTextResource05() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865494851), resourceCulture)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Bitmap.
    '</summary>
    Friend Function GetBitmapResource10() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865494893), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '<summary>
    '  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
    '</summary>
    Friend Function GetIconResource07() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringDecoder.fh(1865495193), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function
End Module
