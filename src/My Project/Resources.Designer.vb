Option Strict On
Option Explicit On

Namespace My.Resources

    'Stark typisierte Ressourcenklasse zu Resources.resx.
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
                    resourceMan = New Global.System.Resources.ResourceManager("Servosteuerung.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = Value
            End Set
        End Property

        Friend ReadOnly Property favicon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("favicon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property BA_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BA_1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BA_10() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BA_10", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BA_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BA_2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BA_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BA_3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BA_4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BA_4", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BA_5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BA_5", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BA_6() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BA_6", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BA_7() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BA_7", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BA_8() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BA_8", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BA_9() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BA_9", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Info() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Info", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Taster_Neutral() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Taster_Neutral", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Taster_ag_bg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Taster_ag_bg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Taster_ag_bo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Taster_ag_bo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Taster_ao_bg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Taster_ao_bg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Taster_ao_bo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Taster_ao_bo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Uebertragung1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Uebertragung1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Uebertragung2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Uebertragung2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Uebertragung3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Uebertragung3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Uebertragung4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Uebertragung4", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1Taster_Neutral() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1Taster_Neutral", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1Taster_g() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1Taster_g", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1Taster_o() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1Taster_o", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property debug_aus() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("debug_aus", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property debug_ein() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("debug_ein", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lichtschranke_inaktiv() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lichtschranke_inaktiv", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lichtschranke_offen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lichtschranke_offen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lichtschranke_unterbrochen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lichtschranke_unterbrochen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property schalter_geschlossen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("schalter_geschlossen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property schalter_neutral() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("schalter_neutral", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property schalter_offen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("schalter_offen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property servo_mini_4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("servo_mini_4", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
