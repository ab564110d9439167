Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CyneTia.Resources", GetType(Resources).Assembly)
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
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Bank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bank", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property button_fill() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("button_fill", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property button_fill_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("button_fill_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property decityButtons() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("decityButtons", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_fill() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_fill", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_fill_over() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_fill_over", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_fill_over1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_fill_over1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_fill_over2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_fill_over2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_fill_over3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_fill_over3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_fill_over4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_fill_over4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_fill_over5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_fill_over5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_fill_over6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_fill_over6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_fill_over7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_fill_over7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_side() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_side", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_side_over() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_side_over", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_side_over1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_side_over1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_side_over2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_side_over2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_side_over3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_side_over3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_side_over4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_side_over4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_side_over5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_side_over5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_side1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_side1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_side2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_side2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_side3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_side3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_side4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_side4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_side5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_side5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property group_side6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("group_side6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property metalpatchwork() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("metalpatchwork", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RibbonBackground2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RibbonBackground2", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shield() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("shield", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property splash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splash", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cynetia_splash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cynetia_splash", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sX_button() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sX_button", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sX_button_dn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sX_button_dn", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_body", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_body1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_body1", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_body2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_body2", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_body3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_body3", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_disabled_body() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_disabled_body", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_disabled_body1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_disabled_body1", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_disabled_body2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_disabled_body2", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_disabled_body3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_disabled_body3", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_disabled_side() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_disabled_side", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_disabled_side1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_disabled_side1", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_disabled_side2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_disabled_side2", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_disabled_side3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_disabled_side3", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_full_background() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_full_background", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_full_background1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_full_background1", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_side() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_side", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_side1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_side1", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_side2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_side2", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_side3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_side3", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_side4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_side4", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_side5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_side5", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_side6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_side6", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_side7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_side7", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tc_main() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc_main", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tc_main1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc_main1", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tc_main2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc_main2", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tc_main3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc_main3", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tc_main4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc_main4", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tc_main5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc_main5", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tc_main6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc_main6", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tc_main7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tc_main7", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property theme_white_group_side() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("theme_white_group_side", resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
