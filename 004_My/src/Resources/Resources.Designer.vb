Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Installation.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property AxInterop_TAPIEXLib() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AxInterop_TAPIEXLib", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Data() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Data", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property DirectReminder() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("DirectReminder", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property DR994b() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("DR994b", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property DRupdate() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("DRupdate", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property en_us() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("en_us", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property fe_en_us() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("fe_en_us", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Interop_readhd() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Interop_readhd", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Interop_SpeechLib() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Interop_SpeechLib", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Interop_TAPIEXLib() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Interop_TAPIEXLib", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property licenseReader() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("licenseReader", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Microsoft_Office_Interop_Access() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Microsoft_Office_Interop_Access", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property nvdesktopproxy() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("nvdesktopproxy", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property nvdttts() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("nvdttts", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property nvdttts40() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("nvdttts40", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property rdhd() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("rdhd", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property regsvr32() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("regsvr32", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property runUninstall() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("runUninstall", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property sapi() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("sapi", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property TAPIExCt() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("TAPIExCt", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property tts() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("tts", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property ttsdesktopfile() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ttsdesktopfile", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property ttsdesktopproxy() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ttsdesktopproxy", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Uninstall() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Uninstall", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property WinDictEdit() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("WinDictEdit", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
    End Module
End Namespace
