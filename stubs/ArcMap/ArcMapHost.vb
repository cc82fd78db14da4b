' Stand-in for the ArcMap host program (ArcGIS Desktop): a window with the add-in's toolbar and menus,
' a map that is a list of layer names, and a status bar. It is not the real program and draws no map.
'   ArcMap.exe           starts the window with the classes registered in the ArcMap categories
'   ArcMap.exe --setup   plays the ArcGIS installer: writes the ArcGIS version and install folder
Public Module ArcMapHost

    Public Const ArcGISKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\ESRI\ArcGIS"

    Sub Main(ByVal args As String())
        If args.Contains("--setup") Then
            ' This program lives in <install folder>\bin beside ESRIRegAsm.exe.
            Dim sBin As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
            Registry.SetValue(ArcGISKey, "RealVersion", "10.1")
            Registry.SetValue(ArcGISKey, "InstallDir", IO.Path.GetDirectoryName(sBin))
            Console.WriteLine("ArcGIS 10.1 set up in " & IO.Path.GetDirectoryName(sBin))
            Return
        End If
        Application.EnableVisualStyles()
        Dim app As New MxApplication()
        Application.Run(New MainForm(app))
        app.Shutdown()
    End Sub

    ''' <summary>The CLSIDs ("{guid}") of the classes filed under a component category.</summary>
    Public Function Registered(ByVal catid As String) As List(Of String)
        Dim lClasses As New List(Of String)
        Using clsids As RegistryKey = Registry.ClassesRoot.OpenSubKey("CLSID")
            If clsids Is Nothing Then Return lClasses
            For Each sClsid As String In clsids.GetSubKeyNames()
                Using cat As RegistryKey = clsids.OpenSubKey(sClsid & "\Implemented Categories\" & catid)
                    If cat IsNot Nothing Then lClasses.Add(sClsid)
                End Using
            Next
        End Using
        Return lClasses
    End Function

    ''' <summary>Creates a registered class from its InprocServer32 CodeBase and Class, as COM would.</summary>
    Public Function Create(ByVal clsid As String) As Object
        Using key As RegistryKey = Registry.ClassesRoot.OpenSubKey("CLSID\" & clsid & "\InprocServer32")
            If key Is Nothing Then Throw New ArgumentException("Class not registered: " & clsid)
            Dim asm = Reflection.Assembly.LoadFrom(New Uri(key.GetValue("CodeBase")).LocalPath)
            Return Activator.CreateInstance(asm.GetType(key.GetValue("Class"), True))
        End Using
    End Function

End Module

''' <summary>
''' The application object handed to the add-in's commands; it is also ArcMap's document and status
''' bar. Creating it starts the extensions registered in MxExtension, as ArcMap does when it starts.
''' </summary>
Public Class MxApplication
    Implements IApplication, IMxApplication, IDocument, IMxDocument, IStatusBar, IDockableWindowManager

    Private ReadOnly m_extensions As New Dictionary(Of String, IExtension)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly m_map As New Map()
    Private ReadOnly m_windows As New Dictionary(Of String, DockableWindow)(StringComparer.OrdinalIgnoreCase)
    Private m_sStatus As String = ""

    ''' <summary>Raised when the add-in shows a message on the status bar.</summary>
    Public Event StatusChanged(ByVal sMessage As String)

    Public Sub New()
        m_extensions("esriEditor.Editor") = New HostEditor()
        For Each sClsid As String In ArcMapHost.Registered(MxExtension.CATID)
            Dim ext As IExtension = ArcMapHost.Create(sClsid)
            m_extensions(sClsid) = ext
            ext.Startup(Me)
        Next
        For Each sClsid As String In ArcMapHost.Registered(MxDockableWindows.CATID)
            Dim windowDef As IDockableWindowDef = ArcMapHost.Create(sClsid)
            windowDef.OnCreate(Me)
            m_windows(sClsid) = New DockableWindow(windowDef)
        Next
    End Sub

    Public Function GetDockableWindow(ByVal uid As UID) As IDockableWindow Implements IDockableWindowManager.GetDockableWindow
        Dim window As DockableWindow = Nothing
        m_windows.TryGetValue(uid.Value, window)
        Return window
    End Function

    ''' <summary>The controls of the dockable windows, for the main window to dock.</summary>
    Public ReadOnly Property DockableControls() As IEnumerable(Of Control)
        Get
            Return m_windows.Values.Select(Function(w) w.Control)
        End Get
    End Property

    Public Function FindExtensionByCLSID(ByVal uid As UID) As IExtension Implements IApplication.FindExtensionByCLSID
        Dim ext As IExtension = Nothing
        m_extensions.TryGetValue(uid.Value, ext)
        Return ext
    End Function

    Public ReadOnly Property StatusBar() As IStatusBar Implements IApplication.StatusBar
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property Document() As IDocument Implements IApplication.Document
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property FocusMap() As ESRI.ArcGIS.Carto.IMap Implements IMxDocument.FocusMap
        Get
            Return m_map
        End Get
    End Property

    ''' <summary>The map's layers, by name.</summary>
    Public ReadOnly Property Layers() As ComponentModel.BindingList(Of String)
        Get
            Return m_map.LayerNames
        End Get
    End Property

    Public Property Message(ByVal pane As Integer) As String Implements IStatusBar.Message
        Get
            Return m_sStatus
        End Get
        Set(ByVal value As String)
            m_sStatus = value
            RaiseEvent StatusChanged(value)
        End Set
    End Property

    Public Sub Shutdown()
        For Each ext As IExtension In m_extensions.Values
            ext.Shutdown()
        Next
    End Sub

    ''' <summary>The map: a list of layers, in meters.</summary>
    Private Class Map
        Implements ESRI.ArcGIS.Carto.IMap

        Public ReadOnly LayerNames As New ComponentModel.BindingList(Of String)
        Private ReadOnly m_layers As New List(Of ESRI.ArcGIS.Carto.ILayer)

        Public Sub AddLayer(ByVal pLayer As ESRI.ArcGIS.Carto.ILayer) Implements ESRI.ArcGIS.Carto.IMap.AddLayer
            m_layers.Insert(0, pLayer)
            LayerNames.Insert(0, pLayer.Name)
        End Sub

        Public ReadOnly Property LayerCount() As Integer Implements ESRI.ArcGIS.Carto.IMap.LayerCount
            Get
                Return m_layers.Count
            End Get
        End Property

        Public ReadOnly Property Layer(ByVal index As Integer) As ESRI.ArcGIS.Carto.ILayer Implements ESRI.ArcGIS.Carto.IMap.Layer
            Get
                Return m_layers(index)
            End Get
        End Property

        Public ReadOnly Property MapUnits() As esriUnits Implements ESRI.ArcGIS.Carto.IMap.MapUnits
            Get
                Return esriUnits.esriMeters
            End Get
        End Property
    End Class

    ''' <summary>A dockable window: its definition is its control, shown or hidden.</summary>
    Private Class DockableWindow
        Implements IDockableWindow

        Public ReadOnly Control As Control
        Private m_bVisible As Boolean

        Public Sub New(ByVal windowDef As IDockableWindowDef)
            Control = windowDef
            Control.Dock = DockStyle.Right
            Control.Visible = False
        End Sub

        Public Sub Show(ByVal bShow As Boolean) Implements IDockableWindow.Show
            m_bVisible = bShow
            Control.Visible = bShow
        End Sub

        Public Function IsVisible() As Boolean Implements IDockableWindow.IsVisible
            Return m_bVisible
        End Function
    End Class

    ''' <summary>ArcMap's editor; this host does no editing, so it is never in an edit session.</summary>
    Private Class HostEditor
        Implements IExtension, ESRI.ArcGIS.Editor.IEditor

        Public ReadOnly Property Name() As String Implements IExtension.Name
            Get
                Return "Editor"
            End Get
        End Property

        Public ReadOnly Property EditState() As ESRI.ArcGIS.Editor.esriEditState Implements ESRI.ArcGIS.Editor.IEditor.EditState
            Get
                Return ESRI.ArcGIS.Editor.esriEditState.esriStateNotEditing
            End Get
        End Property

        Public Sub Startup(ByRef initializationData As Object) Implements IExtension.Startup
        End Sub

        Public Sub Shutdown() Implements IExtension.Shutdown
        End Sub
    End Class

End Class
