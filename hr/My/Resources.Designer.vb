Namespace My.Resources

    'Strongly typed access to My/Resources.resx (hr.Resources).
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("hr.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _wage() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_wage", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_b() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_b", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_r() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_r", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property B06() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B06", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property B07() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B07", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property B08() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("B08", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CRM09() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CRM09", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CRM18() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CRM18", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property d1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("d1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property del() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("del", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property discuss() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("discuss", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property draftbox() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("draftbox", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dxman() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dxman", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property findreplace() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("findreplace", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property frame_bg1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("frame_bg1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property frame_bg2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("frame_bg2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property guide_print() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("guide_print", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property guide_search() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("guide_search", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property guide_sum() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("guide_sum", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property J05() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("J05", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property J12() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("J12", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property J18() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("J18", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property J60() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("J60", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property K53() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("K53", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_bar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("menu_bar", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_cardcnt() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("menu_cardcnt", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_collect() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("menu_collect", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_dept() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("menu_dept", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_dfttime() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("menu_dfttime", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_icid() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("menu_icid", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu_settime() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("menu_settime", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property openfolder() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("openfolder", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p07() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p07", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p09() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p09", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p10() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p10", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p11() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p11", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p12() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p12", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p14() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p14", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p17() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p17", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p18() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p18", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plus() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("plus", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pwdchg() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pwdchg", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property S03() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("S03", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property S05() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("S05", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sellplanflow() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sellplanflow", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property supplyproductquery() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("supplyproductquery", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sys() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sys", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property task_1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("task_1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property task_2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("task_2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property task_3() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("task_3", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property undo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("undo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property yes() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("yes", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
