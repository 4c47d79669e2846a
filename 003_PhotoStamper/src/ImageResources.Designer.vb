'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Module ImageResources

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringLookup.Lookup(698427149), GetType(ImageResources).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function

    '''<summary>
    '''  Returns the culture used for all resource lookups.
    '''</summary>
    Friend Function GetResourceCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Sub SetResourceCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage001() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427234), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage002() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427249), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage003() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427213), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage004() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427224), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage005() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427310), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage006() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427324), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage007() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427266), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage008() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427280), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage009() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427360), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage010() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427376), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage011() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427337), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage012() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698426914), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage013() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698426940), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage014() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698426894), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage015() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698426908), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage016() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698426978), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage017() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698426992), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage018() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698426956), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage019() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698426968), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage020() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427051), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage021() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427014), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage022() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427028), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage023() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427108), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage024() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427112), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage025() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427134), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage026() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427082), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage027() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427685), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage028() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427702), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage029() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427655), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage030() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427670), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage031() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427749), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage032() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427754), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage033() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427769), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage034() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427722), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage035() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427739), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage036() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427825), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage037() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427791), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage038() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427872), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage039() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427897), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage040() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427861), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage041() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427436), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage042() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427449), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage043() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427412), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage044() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427489), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage045() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427507), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage046() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427470), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage047() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427486), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage048() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427567), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage049() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427576), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage050() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427529), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage051() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427546), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage052() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427627), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage053() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427588), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage054() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427606), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage055() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428198), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage056() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428214), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage057() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428160), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage058() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428179), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage059() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428268), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage060() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428285), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage061() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428238), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage062() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428255), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage063() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428335), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage064() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428351), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage065() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428299), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage066() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428391), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage067() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428401), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage068() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428355), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage069() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428381), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage070() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427949), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage071() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427909), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage072() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427933), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage073() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428029), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage074() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698427997), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage075() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428084), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage076() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428035), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage077() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428130), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage078() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428097), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage079() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428118), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage080() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428709), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage081() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428724), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage082() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428730), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage083() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428682), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage084() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428768), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage085() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428784), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage086() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428742), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage087() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428754), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetImage088() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringLookup.Lookup(698428833), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function
End Module
