' Defines two ArcMap toolbar commands in the "GCD" category: one closes the open project and one
' opens a dialog to create a new project. Each class has fixed COM GUIDs, and its shared register
' functions add it to the ArcMap command category when the assembly is registered with COM. ArcMap
' builds the command, then calls OnCreate with the application hook, which is kept in
' m_application. OnClick and Enabled read that stored application, so OnCreate must run before
' either is used. Closing is handed to the GCD extension found through the application, while
' creating shows a modal form.
Option Explicit On
Option Strict On
Imports System
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Diagnostics
Imports System.Windows.Forms
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.SystemUI
Imports ESRI.ArcGIS.ADF.BaseClasses
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.esriSystem
Imports System.Environment
Imports ESRI.ArcGIS.Catalog
Imports ESRI.ArcGIS.CatalogUI
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.DataSourcesFile
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.Geometry
Imports SpatialAnalystTools = ESRI.ArcGIS.SpatialAnalystTools
Imports ESRI.ArcGIS.Analyst3DTools
Imports Analyst3DTools = ESRI.ArcGIS.Analyst3DTools
Imports DataMgtTools = ESRI.ArcGIS.DataManagementTools
Imports SSToolsDM=ESRI.ArcGIS.SpatialStatisticsTools.DataManagement
Imports CartoTools = ESRI.ArcGIS.CartographyTools

''' <summary>
''' A command that closes the current project
''' </summary>
<ProgId("GCD.CloseProjectCmd"), _
ComClass(CloseProjectCmd.ClassId, CloseProjectCmd.InterfaceId, CloseProjectCmd.EventsId)> _
Public NotInheritable Class CloseProjectCmd
    Inherits BaseCommand

#Region "COM GUIDs"
    ''' <summary>
    ''' These three GUIDs feed the ComClass attribute above, so they fix the class, interface and
    ''' events identities that ArcMap uses to find this command. Changing them registers it as a
    ''' different COM object.
    ''' </summary>
    Public Const ClassId As String = "910d74a3-a244-49e5-a367-bfdbb6b600c5"
    Public Const InterfaceId As String = "a64f7d24-afdd-4b1c-999f-123c4e9a7a59"
    Public Const EventsId As String = "4aa7984a-94eb-424c-8e08-c34d506fa415"
#End Region

#Region "class variables"
    ''' <summary>
    ''' the application
    ''' </summary>
    Private m_application As IApplication
#End Region

#Region "COM Registration Function(s)"
    ''' <summary>
    ''' COM registration calls this shared method with this class's type, and COM unregistration
    ''' calls the one below it.
    ''' </summary>
    <ComVisible(False), ComRegisterFunction()>
    Public Shared Sub RegisterFunction(ByVal registerType As Type)
        ArcGISCategoryRegistration(registerType)
    End Sub

    <ComVisible(False), ComUnregisterFunction()>
    Public Shared Sub UnregisterFunction(ByVal registerType As Type)
        ArcGISCategoryUnregistration(registerType)
    End Sub

    Private Shared Sub ArcGISCategoryRegistration(ByVal registerType As Type)
        ' The doubled braces emit literal braces around the GUID, giving
        ' "HKEY_CLASSES_ROOT\CLSID\{910d74a3-a244-49e5-a367-bfdbb6b600c5}" for this class.
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        ' Adds the CLSID key to the ArcMap commands component category so the command shows up in
        ' ArcMap's customize list.
        MxCommands.Register(regKey)

    End Sub

    Private Shared Sub ArcGISCategoryUnregistration(ByVal registerType As Type)
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        MxCommands.Unregister(regKey)

    End Sub

#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        Me.m_category = "GCD"
        Me.m_caption = "Close"
        Me.m_message = "Closes the Current Project"
        Me.m_toolTip = "Closes the Current Project"
        Me.m_name = "GCD_CloseCurrentProject"

        Try
            ' get the bitmap
            Dim bmpName As String = Me.GetType().Name + ".bmp"
            Me.m_bitmap = New Bitmap(Me.GetType(), bmpName)
        Catch ex As Exception
            ' A missing or bad image is only traced, so the command still loads, just without an
            ' icon.
            System.Diagnostics.Trace.WriteLine(ex.Message, "Invalid Bitmap")
        End Try


    End Sub
#End Region

#Region "Overrides"
    ''' <summary>
    ''' when the command is created
    ''' </summary>
    Public Overrides Sub OnCreate(ByVal hook As Object)
        If (Not hook Is Nothing) Then
            ' The cast runs before the ArcMap check, so a hook that is not an IApplication throws
            ' here rather than just disabling the command.
            Me.m_application = CType(hook, IApplication)

            ' disable if it is not ArcMap
            If TypeOf hook Is IMxApplication Then
                Me.m_enabled = True
            Else
                Me.m_enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' when the command is clicked
    ''' </summary>
    Public Overrides Sub OnClick()
        ' Closing goes through the extension tied to this application instance, so the project
        ' state stays in the extension and not in the command.
        GCDExtension.GetGCDExtension(Me.m_application).CloseCurrentProject()

    End Sub

    ''' <summary>
    ''' enables / disables the button
    ''' </summary>
    Public Overrides ReadOnly Property Enabled() As Boolean
        Get
            ' The extension is asked again every time the framework polls this property, so the
            ' button is only available while a project is open.
            Return GCDExtension.GetGCDExtension(Me.m_application).IsCurrentProject
        End Get
    End Property

#End Region

End Class

''' <summary>
''' A command that creates a new project.
''' </summary>
<ProgId("GCD.CreateNewProjectCmd"), _
ComClass(CreateNewProjectCmd.ClassId, CreateNewProjectCmd.InterfaceId, CreateNewProjectCmd.EventsId)> _
Public NotInheritable Class CreateNewProjectCmd
    Inherits BaseCommand

#Region "COM GUIDs"
    Public Const ClassId As String = "67bc55e5-1332-4718-aed6-40d6d9dca55e"
    Public Const InterfaceId As String = "da3026f3-2d2c-4c44-a084-0f2cfd5b38ee"
    Public Const EventsId As String = "b528c4c8-980d-4fda-9608-91c6e45b6373"
#End Region

#Region "class variables"
    ''' <summary>
    ''' the application
    ''' </summary>
    Private m_application As IApplication
#End Region

#Region "COM Registration Function(s)"
    ''' <summary>
    ''' Same registration pattern as the close command, keyed by this class's own GUID.
    ''' </summary>
    <ComVisible(False), _
    ComRegisterFunction()> _
    Public Shared Sub RegisterFunction(ByVal registerType As Type)
        ArcGISCategoryRegistration(registerType)
    End Sub

    <ComVisible(False), _
    ComUnregisterFunction()> _
    Public Shared Sub UnregisterFunction(ByVal registerType As Type)
        ArcGISCategoryUnregistration(registerType)
    End Sub

    Private Shared Sub ArcGISCategoryRegistration(ByVal registerType As Type)
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        MxCommands.Register(regKey)

    End Sub

    Private Shared Sub ArcGISCategoryUnregistration(ByVal registerType As Type)
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        MxCommands.Unregister(regKey)

    End Sub
#End Region


    Public Sub New()
        MyBase.New()

        Me.m_category = "GCD"
        Me.m_caption = "New..."
        ' The message text is what the framework shows in its status bar; the shorter tool tip
        ' appears on hover.
        Me.m_message = "Creates a new GCD Project that contains " & _
            "DEM surveys that can be used for change detection."
        Me.m_toolTip = "Creates a new GCD Project"
        Me.m_name = "GCD_CreateNewProject"

        Try
            ' get the bitmap
            Dim bmpName As String = Me.GetType().Name + ".bmp"
            Me.m_bitmap = New Bitmap(Me.GetType(), bmpName)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine(ex.Message, "Invalid Bitmap")
        End Try


    End Sub

    ''' <summary>
    ''' when the command is created
    ''' </summary>
    Public Overrides Sub OnCreate(ByVal hook As Object)
        If (Not hook Is Nothing) Then
            ' As in the close command, the hook must be an IApplication or this cast throws. The
            ' ArcMap check below only sets the enabled flag.
            Me.m_application = CType(hook, IApplication)

            ' disable if it is not ArcMap
            If TypeOf hook Is IMxApplication Then
                Me.m_enabled = True
            Else
                Me.m_enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' when the command is clicked
    ''' </summary>
    Public Overrides Sub OnClick()
        ' show the form to create a new project
        Dim projectForm As New CreateNewProjectForm(m_application)
        ' ShowDialog blocks until the user closes the form, and the project is created inside the
        ' form using the application passed to its constructor.
        projectForm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here to
        ' free its window resources.
        projectForm.Dispose()
    End Sub
End Class
