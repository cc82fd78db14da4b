Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UseDefaultWorkspace() As Boolean
            Get
                Return CType(Me("UseDefaultWorkspace"),Boolean)
            End Get
            Set
                Me("UseDefaultWorkspace") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UserdefinedWorkspace() As String
            Get
                Return CType(Me("UserdefinedWorkspace"),String)
            End Get
            Set
                Me("UserdefinedWorkspace") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ClearWorkspaceOnStartup() As Boolean
            Get
                Return CType(Me("ClearWorkspaceOnStartup"),Boolean)
            End Get
            Set
                Me("ClearWorkspaceOnStartup") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AddInputLayersToMap() As Boolean
            Get
                Return CType(Me("AddInputLayersToMap"),Boolean)
            End Get
            Set
                Me("AddInputLayersToMap") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FISLibraryXML() As String
            Get
                Return CType(Me("FISLibraryXML"),String)
            End Get
            Set
                Me("FISLibraryXML") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LastUsedProjectFolder() As String
            Get
                Return CType(Me("LastUsedProjectFolder"),String)
            End Get
            Set
                Me("LastUsedProjectFolder") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("13")>  _
        Public ReadOnly Property SafeRasterFileNameLength() As Byte
            Get
                Return CType(Me("SafeRasterFileNameLength"),Byte)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AddOutputLayersToMap() As Boolean
            Get
                Return CType(Me("AddOutputLayersToMap"),Boolean)
            End Get
            Set
                Me("AddOutputLayersToMap") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ESRI GeoTIFF")>  _
        Public Property DefaultRasterFormat() As String
            Get
                Return CType(Me("DefaultRasterFormat"),String)
            End Get
            Set
                Me("DefaultRasterFormat") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CurrentProjectName() As String
            Get
                Return CType(Me("CurrentProjectName"),String)
            End Get
            Set
                Me("CurrentProjectName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AddMapLayersIfAlreadyPresent() As Boolean
            Get
                Return CType(Me("AddMapLayersIfAlreadyPresent"),Boolean)
            End Get
            Set
                Me("AddMapLayersIfAlreadyPresent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1000")>  _
        Public Property Chartwidth() As Integer
            Get
                Return CType(Me("Chartwidth"),Integer)
            End Get
            Set
                Me("Chartwidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1000")>  _
        Public Property ChartHeight() As Integer
            Get
                Return CType(Me("ChartHeight"),Integer)
            End Get
            Set
                Me("ChartHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DEM_Default.lyr")>  _
        Public Property SymbologyDEM() As String
            Get
                Return CType(Me("SymbologyDEM"),String)
            End Get
            Set
                Me("SymbologyDEM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SlopePercentRise.lyr")>  _
        Public Property SymbologySlopePercentRise() As String
            Get
                Return CType(Me("SymbologySlopePercentRise"),String)
            End Get
            Set
                Me("SymbologySlopePercentRise") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PointDensity.lyr")>  _
        Public Property SymbologyPointDensity() As String
            Get
                Return CType(Me("SymbologyPointDensity"),String)
            End Get
            Set
                Me("SymbologyPointDensity") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Error_Default.lyr")>  _
        Public Property SymbologyError() As String
            Get
                Return CType(Me("SymbologyError"),String)
            End Get
            Set
                Me("SymbologyError") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DEM_Default.lyr")>  _
        Public Property SymbologyDefault() As String
            Get
                Return CType(Me("SymbologyDefault"),String)
            End Get
            Set
                Me("SymbologyDefault") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DOD_Classed_1m.lyr")>  _
        Public Property SymbologyDoD() As String
            Get
                Return CType(Me("SymbologyDoD"),String)
            End Get
            Set
                Me("SymbologyDoD") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Point_Quality.lyr")>  _
        Public Property SymbologyPointQuality() As String
            Get
                Return CType(Me("SymbologyPointQuality"),String)
            End Get
            Set
                Me("SymbologyPointQuality") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property WarnAboutLongPaths() As Boolean
            Get
                Return CType(Me("WarnAboutLongPaths"),Boolean)
            End Get
            Set
                Me("WarnAboutLongPaths") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public ReadOnly Property MapZoomPercent() As Double
            Get
                Return CType(Me("MapZoomPercent"),Double)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property RasterBuffer() As Double
            Get
                Return CType(Me("RasterBuffer"),Double)
            End Get
            Set
                Me("RasterBuffer") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("255")>  _
        Public ReadOnly Property SafePathLength() As Integer
            Get
                Return CType(Me("SafePathLength"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SlopeDegrees.lyr")>  _
        Public Property SymbologySlopeDegrees() As String
            Get
                Return CType(Me("SymbologySlopeDegrees"),String)
            End Get
            Set
                Me("SymbologySlopeDegrees") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Roughness.lyr")>  _
        Public Property SymbologyRoughness() As String
            Get
                Return CType(Me("SymbologyRoughness"),String)
            End Get
            Set
                Me("SymbologyRoughness") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.GCDPluggin.My.MySettings
            Get
                Return Global.GCDPluggin.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
