Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("fishingtimer.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property fish_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_0_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_0_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_1_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_1_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_2_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_2_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_3_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_3_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_4_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_4_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_5_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_5_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_6_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_6_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_7_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_7_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_8_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_8_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_9_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_9_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_background() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_background", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_clear() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_clear", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_clear_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_clear_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_disp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_disp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_input_table() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_input_table", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_kettei() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_kettei", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_kettei_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_kettei_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_Meter01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_Meter01", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_Meter02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_Meter02", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_start() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_start", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_start_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_start_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_stop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_stop", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_stop_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_stop_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_turibari() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_turibari", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fish_turibari_push() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fish_turibari_push", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SoundFishingAlarm() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("SoundFishingAlarm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SoundFishingHook() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("SoundFishingHook", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SoundFishingStart() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("SoundFishingStart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SoundInput() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("SoundInput", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SoundInputSubmit() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("SoundInputSubmit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SoundWindowClose() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("SoundWindowClose", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
