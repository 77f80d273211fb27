Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Clase de recurso fuertemente tipado, para buscar cadenas traducidas, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("QuaveLor.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Reemplaza la propiedad CurrentUICulture del subproceso actual para todas las
        '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property BackUpFolder() As String
            Get
                Return ResourceManager.GetString("BackUpFolder", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CapT1() As String
            Get
                Return ResourceManager.GetString("CapT1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CapT2() As String
            Get
                Return ResourceManager.GetString("CapT2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CapT3() As String
            Get
                Return ResourceManager.GetString("CapT3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CapT4() As String
            Get
                Return ResourceManager.GetString("CapT4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property cnTxt1() As String
            Get
                Return ResourceManager.GetString("cnTxt1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CnTxt2() As String
            Get
                Return ResourceManager.GetString("CnTxt2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property cnTxt3() As String
            Get
                Return ResourceManager.GetString("cnTxt3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property cnTxt4() As String
            Get
                Return ResourceManager.GetString("cnTxt4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC217_FHead() As String
            Get
                Return ResourceManager.GetString("DC217_FHead", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC250_FHead() As String
            Get
                Return ResourceManager.GetString("DC250_FHead", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC270_FHead() As String
            Get
                Return ResourceManager.GetString("DC270_FHead", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC320_FHead() As String
            Get
                Return ResourceManager.GetString("DC320_FHead", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DC430_FHead() As String
            Get
                Return ResourceManager.GetString("DC430_FHead", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErText0() As String
            Get
                Return ResourceManager.GetString("ErText0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErText1() As String
            Get
                Return ResourceManager.GetString("ErText1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gnome_fs_directory() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gnome_fs_directory", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gtk_execute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gtk_execute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gtk_floppy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gtk_floppy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gtk_harddisk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gtk_harddisk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gtk_help() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gtk_help", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gtk_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gtk_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gtk_open() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gtk_open", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gtk_preferences() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gtk_preferences", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gtk_quit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gtk_quit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gtk_revert_to_saved_rtl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gtk_revert_to_saved_rtl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gtk_save_as() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gtk_save_as", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property MC190_FHead() As String
            Get
                Return ResourceManager.GetString("MC190_FHead", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MC980_FHead() As String
            Get
                Return ResourceManager.GetString("MC980_FHead", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg1() As String
            Get
                Return ResourceManager.GetString("Msg1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg2() As String
            Get
                Return ResourceManager.GetString("Msg2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg3() As String
            Get
                Return ResourceManager.GetString("Msg3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg4() As String
            Get
                Return ResourceManager.GetString("Msg4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg5() As String
            Get
                Return ResourceManager.GetString("Msg5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg6() As String
            Get
                Return ResourceManager.GetString("Msg6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg7() As String
            Get
                Return ResourceManager.GetString("Msg7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg8() As String
            Get
                Return ResourceManager.GetString("Msg8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg9() As String
            Get
                Return ResourceManager.GetString("Msg9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgA() As String
            Get
                Return ResourceManager.GetString("MsgA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MsgB() As String
            Get
                Return ResourceManager.GetString("MsgB", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RESOURCE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RESOURCE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property sMdName0() As String
            Get
                Return ResourceManager.GetString("sMdName0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sMdName1() As String
            Get
                Return ResourceManager.GetString("sMdName1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sMdName2() As String
            Get
                Return ResourceManager.GetString("sMdName2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sMdName3() As String
            Get
                Return ResourceManager.GetString("sMdName3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sName_0() As String
            Get
                Return ResourceManager.GetString("sName_0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sName_4() As String
            Get
                Return ResourceManager.GetString("sName_4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sName0() As String
            Get
                Return ResourceManager.GetString("sName0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sName1() As String
            Get
                Return ResourceManager.GetString("sName1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sName2() As String
            Get
                Return ResourceManager.GetString("sName2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sName3() As String
            Get
                Return ResourceManager.GetString("sName3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sName4() As String
            Get
                Return ResourceManager.GetString("sName4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sName5() As String
            Get
                Return ResourceManager.GetString("sName5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sName6() As String
            Get
                Return ResourceManager.GetString("sName6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sName7() As String
            Get
                Return ResourceManager.GetString("sName7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp0() As String
            Get
                Return ResourceManager.GetString("stHelp0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp01() As String
            Get
                Return ResourceManager.GetString("stHelp01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp1() As String
            Get
                Return ResourceManager.GetString("stHelp1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp2() As String
            Get
                Return ResourceManager.GetString("stHelp2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp3() As String
            Get
                Return ResourceManager.GetString("stHelp3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp31() As String
            Get
                Return ResourceManager.GetString("stHelp31", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp4() As String
            Get
                Return ResourceManager.GetString("stHelp4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp41() As String
            Get
                Return ResourceManager.GetString("stHelp41", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp5() As String
            Get
                Return ResourceManager.GetString("stHelp5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp51() As String
            Get
                Return ResourceManager.GetString("stHelp51", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp52() As String
            Get
                Return ResourceManager.GetString("stHelp52", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp6() As String
            Get
                Return ResourceManager.GetString("stHelp6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp7() As String
            Get
                Return ResourceManager.GetString("stHelp7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp8() As String
            Get
                Return ResourceManager.GetString("stHelp8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelp9() As String
            Get
                Return ResourceManager.GetString("stHelp9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelpA() As String
            Get
                Return ResourceManager.GetString("stHelpA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelpB() As String
            Get
                Return ResourceManager.GetString("stHelpB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stHelpC() As String
            Get
                Return ResourceManager.GetString("stHelpC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sTiTle() As String
            Get
                Return ResourceManager.GetString("sTiTle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stMsg1() As String
            Get
                Return ResourceManager.GetString("stMsg1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stMsg2() As String
            Get
                Return ResourceManager.GetString("stMsg2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stMsg3() As String
            Get
                Return ResourceManager.GetString("stMsg3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stMsg4() As String
            Get
                Return ResourceManager.GetString("stMsg4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stMsg5() As String
            Get
                Return ResourceManager.GetString("stMsg5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stMsg6() As String
            Get
                Return ResourceManager.GetString("stMsg6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stMsg7() As String
            Get
                Return ResourceManager.GetString("stMsg7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stMsg8() As String
            Get
                Return ResourceManager.GetString("stMsg8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stMsg9() As String
            Get
                Return ResourceManager.GetString("stMsg9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stMsgA() As String
            Get
                Return ResourceManager.GetString("stMsgA", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
