Namespace My.Resources
    
    '''<summary>
    '''  一个强类型的资源类，用于查找本地化的字符串等。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  返回此类使用的缓存的 ResourceManager 实例。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("OBTEREL.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  使用此强类型资源类，为所有资源查找
        '''  重写当前线程的 CurrentUICulture 属性。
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

        Friend ReadOnly Property arrow_redo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_redo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_undo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_undo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1001() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1001", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1002() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1002", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1003() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1003", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1004() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1004", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1005() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1005", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1006() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1006", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1007() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1007", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1008() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1008", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1009() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1009", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp101() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp101", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1010() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1010", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1012() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1012", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1013() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1013", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1014() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1014", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1015() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1015", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1016() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1016", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1017() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1017", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp102() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp102", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1021() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1021", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1022() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1022", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1023() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1023", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1026() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1026", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1028() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1028", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp103() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp103", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp1033() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp1033", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp104() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp104", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmp105() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmp105", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cur101() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("cur101", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property cur102() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("cur102", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property cur2001() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("cur2001", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property cur2002() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("cur2002", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property cur2003() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("cur2003", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property cut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cut", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("delete", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property disk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("disk", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dlgKp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dlgKp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property find() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("find", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder_page_white() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder_page_white", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hf_add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hf_add", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hf_delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hf_delete", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hf_goto_first() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hf_goto_first", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hf_goto_normal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hf_goto_normal", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hf_switch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hf_switch", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ico101() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ico101", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico102() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ico102", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico103() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ico103", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico3156() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ico3156", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ico3157() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ico3157", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property page_white() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_white", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white_copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_white_copy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white_magnify() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("page_white_magnify", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property paste_plain() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("paste_plain", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property printer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("printer", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property text_columns() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("text_columns", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
