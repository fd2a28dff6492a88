'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend NotInheritable Class ResourceStrings

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Friend Sub New()
        MyBase.New
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    Friend Shared Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringDecoder.fh(1865496277), GetType(ResourceStrings).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function

    '''<summary>
    '''  Returns the culture used for all resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Shared Function GetCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Shared Sub SetCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    Friend Shared Function GetStringResource01() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496314), resourceCulture)
    End Function

    Friend Shared Function GetStringResource02() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496292), resourceCulture)
    End Function

    Friend Shared Function GetStringResource03() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496094), resourceCulture)
    End Function

    Friend Shared Function GetStringResource04() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496083), resourceCulture)
    End Function

    Friend Shared Function GetStringResource05() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496124), resourceCulture)
    End Function

    Friend Shared Function GetStringResource06() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496111), resourceCulture)
    End Function

    Friend Shared Function GetStringResource07() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496157), resourceCulture)
    End Function

    Friend Shared Function GetStringResource08() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496147), resourceCulture)
    End Function

    Friend Shared Function GetStringResource09() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496128), resourceCulture)
    End Function

    Friend Shared Function GetStringResource10() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496181), resourceCulture)
    End Function

    Friend Shared Function GetStringResource11() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496171), resourceCulture)
    End Function

    Friend Shared Function GetStringResource12() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496479), resourceCulture)
    End Function

    Friend Shared Function GetStringResource13() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496460), resourceCulture)
    End Function

    Friend Shared Function GetStringResource14() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496508), resourceCulture)
    End Function

    Friend Shared Function GetStringResource15() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496494), resourceCulture)
    End Function

    Friend Shared Function GetStringResource16() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496541), resourceCulture)
    End Function

    Friend Shared Function GetStringResource17() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496530), resourceCulture)
    End Function

    Friend Shared Function GetStringResource18() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496573), resourceCulture)
    End Function

    Friend Shared Function GetStringResource19() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496557), resourceCulture)
    End Function

    Friend Shared Function GetStringResource20() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496344), resourceCulture)
    End Function

    Friend Shared Function GetStringResource21() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496333), resourceCulture)
    End Function

    Friend Shared Function GetStringResource22() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496322), resourceCulture)
    End Function

    Friend Shared Function GetStringResource23() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496371), resourceCulture)
    End Function

    Friend Shared Function GetStringResource24() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496355), resourceCulture)
    End Function

    Friend Shared Function GetStringResource25() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496399), resourceCulture)
    End Function

    Friend Shared Function GetStringResource26() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496440), resourceCulture)
    End Function

    Friend Shared Function GetStringResource27() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865496420), resourceCulture)
    End Function

    Friend Shared Function GetStringResource28() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865494682), resourceCulture)
    End Function

    Friend Shared Function GetStringResource29() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865494667), resourceCulture)
    End Function

    Friend Shared Function GetStringResource30() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865494710), resourceCulture)
    End Function

    Friend Shared Function GetStringResource31() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865494690), resourceCulture)
    End Function

    Friend Shared Function GetStringResource32() As String
        Return GetResourceManager().GetString(StringDecoder.fh(1865494735), resourceCulture)
    End Function
End Class
