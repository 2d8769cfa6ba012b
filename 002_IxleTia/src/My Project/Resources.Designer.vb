Option Strict On
Option Explicit On

Namespace My.Resources

    ' 厳密に型指定されたリソース クラス（My Project\Resources.resx の画像とアイコン）。
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("IxleTia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Maru_B() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Maru_B", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Maru_W() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Maru_W", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Batsu_B() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Batsu_B", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Batsu_W() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Batsu_W", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ue_B() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ue_B", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ue_W() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ue_W", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Shita_B() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Shita_B", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Shita_W() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Shita_W", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Scroll_Ue() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Scroll_Ue", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Scroll_Shita() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Scroll_Shita", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property H_Kirihanasi_Hidari() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("H_Kirihanasi_Hidari", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CATについて() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CATについて", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 試験方法() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("試験方法", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DalrorioIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("DalrorioIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

    End Module
End Namespace
