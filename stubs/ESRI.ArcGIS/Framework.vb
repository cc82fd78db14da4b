' Stand-in for ArcGIS Desktop's application interfaces (ESRI.ArcGIS.Framework, ESRI.ArcGIS.ArcMapUI,
' ESRI.ArcGIS.esriSystem, ESRI.ArcGIS.Carto, ESRI.ArcGIS.Editor, ESRI.ArcGIS.ProductCode).
' ArcMap.exe in stubs/ArcMap implements them. Not the real library.
Namespace Framework

    ''' <summary>The running application, handed to each command's OnCreate.</summary>
    Public Interface IApplication
        ''' <summary>The started extension whose CLSID is uid.Value ("{guid}"), else Nothing.</summary>
        Function FindExtensionByCLSID(ByVal uid As esriSystem.UID) As esriSystem.IExtension
        ReadOnly Property StatusBar() As IStatusBar
        ReadOnly Property Document() As IDocument
    End Interface

    Public Interface IStatusBar
        ''' <summary>The text of a pane of the status bar; pane 0 is the main one.</summary>
        Property Message(ByVal pane As Integer) As String
    End Interface

    ''' <summary>
    ''' The definition of a dockable window that an add-in registers in MxDockableWindows: ArcMap
    ''' creates it, calls OnCreate with the application and docks it (here the class is the window's
    ''' control itself), hidden.
    ''' </summary>
    Public Interface IDockableWindowDef
        Sub OnCreate(ByVal hook As Object)
        ReadOnly Property Caption() As String
        ReadOnly Property Name() As String
    End Interface

    ''' <summary>ArcMap's dockable windows, found by the CLSID of their definition.</summary>
    Public Interface IDockableWindowManager
        Function GetDockableWindow(ByVal uid As esriSystem.UID) As IDockableWindow
    End Interface

    Public Interface IDockableWindow
        Sub Show(ByVal bShow As Boolean)
        Function IsVisible() As Boolean
    End Interface

    ''' <summary>The open document; in ArcMap it is also an IMxDocument.</summary>
    Public Interface IDocument
    End Interface

End Namespace

Namespace ArcMapUI

    ''' <summary>Marks the application as ArcMap.</summary>
    Public Interface IMxApplication
    End Interface

    Public Interface IMxDocument
        ReadOnly Property FocusMap() As Carto.IMap
    End Interface

End Namespace

''' <summary>The ArcGIS products that a program can run under.</summary>
Public Enum ProductCode
    esriProductCodeEngine
    esriProductCodeDesktop
End Enum

Namespace esriSystem

    ''' <summary>A class identifier: Value is a CLSID in braces.</summary>
    Public Class UID
        Public Property Value() As Object
    End Class

    Public Enum esriUnits
        esriUnknownUnits
        esriFeet
        esriMeters
    End Enum

    Public Enum esriExtensionState
        esriESEnabled
        esriESDisabled
        esriESUnavailable
    End Enum

    ''' <summary>Whether an extension is turned on.</summary>
    Public Interface IExtensionConfig
        Property State() As esriExtensionState
    End Interface

    ''' <summary>
    ''' The licensed extensions of ArcGIS. Here it knows one, "Spatial Analyst", and it is
    ''' unavailable, always: it is not licensed and cannot be turned on.
    ''' </summary>
    Public Class ExtensionManager

        Public Function FindExtension(ByVal nameOrID As Object) As IExtension
            If "Spatial Analyst".Equals(nameOrID) Then Return New UnlicensedExtension(CStr(nameOrID))
            Return Nothing
        End Function

        Private Class UnlicensedExtension
            Implements IExtension, IExtensionConfig

            Private ReadOnly m_sName As String

            Public Sub New(ByVal sName As String)
                m_sName = sName
            End Sub

            Public ReadOnly Property Name() As String Implements IExtension.Name
                Get
                    Return m_sName
                End Get
            End Property

            Public Property State() As esriExtensionState Implements IExtensionConfig.State
                Get
                    Return esriExtensionState.esriESUnavailable
                End Get
                Set(ByVal value As esriExtensionState)
                End Set
            End Property

            Public Sub Startup(ByRef initializationData As Object) Implements IExtension.Startup
            End Sub

            Public Sub Shutdown() Implements IExtension.Shutdown
            End Sub
        End Class

    End Class

    ''' <summary>Lets a long operation be cancelled; the stand-in never cancels.</summary>
    Public Interface ITrackCancel
    End Interface

    ''' <summary>An extension: ArcMap creates it at start and calls Startup with the application.</summary>
    Public Interface IExtension
        ReadOnly Property Name() As String
        Sub Startup(ByRef initializationData As Object)
        Sub Shutdown()
    End Interface

End Namespace

Namespace Carto

    Public Interface ILayer
        Property Name() As String
    End Interface

    Public Interface IRasterLayer
        Inherits ILayer
        Sub CreateFromFilePath(ByVal sPath As String)
        ReadOnly Property FilePath() As String
    End Interface

    ''' <summary>A raster layer: the raster's path and a name.</summary>
    Public Class RasterLayer
        Implements IRasterLayer

        Public Property Name() As String Implements ILayer.Name
        Public ReadOnly Property FilePath() As String Implements IRasterLayer.FilePath

        Public Sub CreateFromFilePath(ByVal sPath As String) Implements IRasterLayer.CreateFromFilePath
            If Not IO.File.Exists(sPath) Then Throw New IO.FileNotFoundException("The raster does not exist.", sPath)
            _FilePath = sPath
            Name = IO.Path.GetFileNameWithoutExtension(sPath)
        End Sub
    End Class

    Public Interface IFeatureLayer
        Inherits ILayer
        Property FeatureClass() As Geodatabase.IFeatureClass
    End Interface

    ''' <summary>A feature layer: a feature class and a name.</summary>
    Public Class FeatureLayer
        Implements IFeatureLayer

        Public Property Name() As String Implements ILayer.Name
        Public Property FeatureClass() As Geodatabase.IFeatureClass Implements IFeatureLayer.FeatureClass
    End Class

    ''' <summary>A map: its layers and its units.</summary>
    Public Interface IMap
        Sub AddLayer(ByVal pLayer As ILayer)
        ReadOnly Property LayerCount() As Integer
        ''' <summary>The layer at this index, the top one first.</summary>
        ReadOnly Property Layer(ByVal index As Integer) As ILayer
        ReadOnly Property MapUnits() As esriSystem.esriUnits
    End Interface

End Namespace

Namespace Editor

    Public Enum esriEditState
        esriStateNotEditing
        esriStateEditing
    End Enum

    ''' <summary>ArcMap's editor, found with FindExtensionByCLSID and the UID "esriEditor.Editor".</summary>
    Public Interface IEditor
        ReadOnly Property EditState() As esriEditState
    End Interface

End Namespace
