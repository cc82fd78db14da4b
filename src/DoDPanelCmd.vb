Imports System.Drawing
Imports System.Runtime.InteropServices

Imports ESRI.ArcGIS.ADF.BaseClasses
Imports ESRI.ArcGIS.Catalog
Imports ESRI.ArcGIS.CatalogUI
Imports ESRI.ArcGIS.Editor
Imports ESRI.ArcGIS.esriSystem
Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.Geometry

Imports GCDPluggin.GISCode

<ComClass(DoDPanelCmd.ClassId, DoDPanelCmd.InterfaceId, DoDPanelCmd.EventsId), ProgId("GCD.DoDPanelCmd")> _
Public NotInheritable Class DoDPanelCmd
    Inherits BaseCommand

#Region "COM GUIDs"
    ' These GUIDs provide the COM identity for this class
    ' and its COM interfaces. If you change them, existing
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "726b34e2-e1e3-40ea-b7ef-a3c657c3ba79" ' Do NOT change this ID
    Public Const InterfaceId As String = "11c55b47-2d00-40b6-a472-568a3dbbb782" ' Generate a new ID when needed
    Public Const EventsId As String = "0301279c-fade-4c98-8151-a5d65d58815c" ' Generate a new ID when needed
#End Region

#Region "COM Registration Function(s)"
    <System.Runtime.InteropServices.ComVisible(False), ComRegisterFunction()> Public Shared Sub RegisterFunction(ByVal registerType As System.Type)
        ' Required for ArcGIS Component Category Registrar support
        ArcGISCategoryRegistration(registerType)
    End Sub

    <System.Runtime.InteropServices.ComVisible(False), ComUnregisterFunction()> Public Shared Sub UnregisterFunction(ByVal registerType As System.Type)
        ' Required for ArcGIS Component Category Registrar support
        ArcGISCategoryUnregistration(registerType)
    End Sub

    Private Shared Sub ArcGISCategoryRegistration(ByVal registerType As Type)
        ' Doubled braces emit literal braces, giving e.g.
        ' HKEY_CLASSES_ROOT\CLSID\{726b34e2-e1e3-40ea-b7ef-a3c657c3ba79}.
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        ESRI.ArcGIS.ADF.CATIDs.MxCommands.Register(regKey)
    End Sub

    Private Shared Sub ArcGISCategoryUnregistration(ByVal registerType As Type)
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        ESRI.ArcGIS.ADF.CATIDs.MxCommands.Unregister(regKey)
    End Sub
#End Region

#Region "Private Variables"
    Private m_application As IApplication
    Private m_dockableWindow As IDockableWindow
    Private m_DockableWindowGUID As String
#End Region

#Region "Constructors"
    Public Sub New()
        MyBase.m_category = "GCD" 'localizable text 
        MyBase.m_caption = "Change Detection" 'localizable text 
        MyBase.m_message = "Performs a Change Detection Analysis between two DEMs (i.e. calculate a DoD)" 'localizable text 
        MyBase.m_toolTip = "Performs a Change Detection Analysis between two DEMs " 'localizable text
        MyBase.m_name = "GCD_DoDPanel" 'unique id, non-localizable (e.g. "MyCategory_MyCommand")

        ' The window is looked up by this braced GUID, so it has to match the dockable window's
        ' own ClassId.
        m_DockableWindowGUID = "{63577f5f-2916-4acb-8375-11b52c5fcbd8}"

        Try
            ' The bitmap is an embedded resource named after the class, here "DoDPanelCmd.bmp". A
            ' missing one only writes a trace line.
            Dim bitmapResourceName As String = Me.GetType().Name & ".bmp"
            m_bitmap = New Bitmap(Me.GetType(), bitmapResourceName)
        Catch exp As Exception
            Trace.WriteLine(exp.Message, "Invalid Bitmap")
        End Try
    End Sub
#End Region

    Public Overrides Sub OnCreate(ByVal hook As Object)
        If hook Is Nothing Then Return

        m_application = TryCast(hook, IApplication)
        If m_application IsNot Nothing Then
            SetupDockableWindow()
            ' The command stays disabled when no dockable window is found for the GUID.
            m_enabled = Not (m_dockableWindow Is Nothing)
            ' Hands this command to the extension, which keeps it as its DoDPanel.
            GCDExtension.GetGCDExtension(m_application).DoDPanel = Me
        Else
            m_enabled = False
        End If
    End Sub

    Public Overrides Sub OnClick()
        If m_dockableWindow Is Nothing Then Return

        ' stop the changes if a user is editing
        If ArcMap.IsInEditSession(m_application) Then
            MsgBox(My.Resources.ArcMapInEditSession, MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
        ElseIf Extensions.ObtainExtension(Extensions.ESRI_Extensions.SpatialAnalyst, False) = esriExtensionState.esriESEnabled Then
            ' Show takes the wanted visibility, so passing the negated current state toggles the
            ' panel.
            m_dockableWindow.Show(Not m_dockableWindow.IsVisible)
        Else
            MsgBox(My.Resources.SpatialAnalystUnavailable, MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
        End If

        ' The checked state is read back from the window after every branch, so it matches real
        ' visibility even when a warning blocked the toggle.
        m_checked = m_dockableWindow.IsVisible()
    End Sub

    Public Property Visible() As Boolean
        Get
            Return m_dockableWindow.IsVisible()
        End Get
        Set(value As Boolean)
            m_dockableWindow.Show(value)
        End Set
    End Property

    ''' <summary>
    ''' Availability follows whether a project is open, re-read on each query, once OnCreate found
    ''' the dockable window.
    ''' </summary>
    Public Overrides ReadOnly Property Enabled() As Boolean
        Get
            Return m_enabled AndAlso GCDExtension.GetGCDExtension(m_application).IsCurrentProject
        End Get
    End Property

    Public Overrides ReadOnly Property Checked() As Boolean
        Get
            ' With no window found the button never appears pressed.
            If m_dockableWindow Is Nothing OrElse m_dockableWindow.IsVisible = False Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Private Sub SetupDockableWindow()
        If m_dockableWindow Is Nothing Then
            Dim dockableWindowManager As IDockableWindowManager = m_application
            If TypeOf dockableWindowManager Is IDockableWindowManager Then
                Dim uid As UID = New UID()
                uid.Value = m_DockableWindowGUID
                m_dockableWindow = dockableWindowManager.GetDockableWindow(uid)
                If TypeOf m_dockableWindow Is IDockableWindow Then
                    ' OK, so now we now obtaining a handle to the "Window..." not the "Dockable Window..."
                    m_dockableWindow.Show(False) ' Starts off hidden.
                End If
            End If
        End If
    End Sub
End Class
