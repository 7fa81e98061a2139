' Strongly typed access to My Project\Resources.resx (the VB resource generator's form).
Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _1390967628_save() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1390967628_save"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1395792322_ok() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1395792322_ok"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1425008430_autoship() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1425008430_autoship"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1433979802_bill() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1433979802_bill"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _new() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_new"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Actions_view_pim_tasks_icon__1_() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Actions_view_pim_tasks_icon__1_"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Actions_view_pim_tasks_icon__1_1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Actions_view_pim_tasks_icon__1_1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_1_icon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add_1_icon"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Alarma() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Alarma")
            End Get
        End Property

        Friend ReadOnly Property bgazul2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bgazul2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_ok() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("button_ok"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bWarning96x96() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bWarning96x96"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property caja() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("caja"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calendar_time_day_management_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("calendar_time_day_management_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calendar_time_management_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("calendar_time_management_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property callcenter() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("callcenter"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancel() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cancel"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancel1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cancel1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancel2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cancel2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cash_icon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cash_icon"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cerrar24x24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cerrar24x24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clean() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clean"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clear() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clear"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CodeBar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CodeBar"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property comprainterna() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("comprainterna"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property compuestos64x64() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("compuestos64x64"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property consumoo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("consumoo"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property continue32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("continue32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property correo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("correo"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property credit_cards_icon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("credit_cards_icon"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property credit_money1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("credit_money1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property diagram_v2_321() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("diagram_v2_321"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dolar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dolar"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit_add"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_add1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit_add1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property enviar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("enviar"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property falta() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("falta"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property finalizar32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("finalizar32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property floppy() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("floppy"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gallo_pollo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gallo_pollo"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property generar64x64() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("generar64x64"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gold() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gold"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property google_web_search_64() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("google_web_search_64"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GRAFICO() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GRAFICO"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hand_truck_icon__1_() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hand_truck_icon__1_"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property huella1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("huella1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_excel_0() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_excel_0"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property impresora64x64() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("impresora64x64"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property limpiar_icon2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("limpiar_icon2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property limpiar_icon2_fw() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("limpiar_icon2_fw"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logout_icon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logout_icon"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property maps32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("maps32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minimizar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("minimizar"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nomina_2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("nomina_2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pendiente() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pendiente"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property print() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("print"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refrescar24x24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refrescar24x24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refresh() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refresh"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property REPORTE() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("REPORTE"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ring() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("ring")
            End Get
        End Property

        Friend ReadOnly Property salir() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("salir"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property salir32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("salir32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property salir_black() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("salir_black"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Save_as() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Save_as"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shopping_basket_add_icon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("shopping_basket_add_icon"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sign_up128() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sign_up128"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sobra() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sobra"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property softwareUp() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("softwareUp"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Update1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Update1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property user() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("user"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property usuarios_control_3___copia() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("usuarios_control_3___copia"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
