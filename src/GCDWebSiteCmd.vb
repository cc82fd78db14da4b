Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.Framework
Imports System.Diagnostics
Imports GCDPluggin.My

''' <summary>
''' Command that opens the GCD web site address held in the resources in the default browser. It is
''' enabled only when hosted by ArcMap.
''' </summary>
<ComClass(GCDWebSiteCmd.ClassId, GCDWebSiteCmd.InterfaceId, GCDWebSiteCmd.EventsId)> _
<ProgId("GCD.GCDWebSiteCmd")> _
Public NotInheritable Class GCDWebSiteCmd
Inherits ESRI.ArcGIS.ADF.BaseClasses.BaseCommand

#Region "COM GUIDs"
    ' These GUIDs provide the COM identity for this class
    ' and its COM interfaces. If you change them, existing
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "21f7d50f-b42e-4a88-8556-120fad48fe08"
    Public Const InterfaceId As String = "a078d5c8-365f-4674-9d52-bc5c697e9d2b"
    Public Const EventsId As String = "7cba3f5a-456b-493c-aafa-b389a7c3bbf4"
#End Region

    Private m_application As IApplication

#Region "COM Registration Function(s)"
    <ComRegisterFunction(), ComVisible(False)> _
    Shared Sub RegisterFunction(ByVal registerType As Type)
        ' Required for ArcGIS Component Category Registrar support
        ArcGISCategoryRegistration(registerType)
    End Sub

    <ComUnregisterFunction(), ComVisible(False)> _
    Shared Sub UnregisterFunction(ByVal registerType As Type)
        ' Required for ArcGIS Component Category Registrar support
        ArcGISCategoryUnregistration(registerType)
    End Sub

    Private Shared Sub ArcGISCategoryRegistration(ByVal registerType As Type)
        ' Builds the class's CLSID key with the GUID in braces, e.g.
        ' "HKEY_CLASSES_ROOT\CLSID\{21f7d50f-b42e-4a88-8556-120fad48fe08}", and files it in the
        ' ArcMap command category so the command can be placed in menus.
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        MxCommands.Register(regKey)

    End Sub
    Private Shared Sub ArcGISCategoryUnregistration(ByVal registerType As Type)
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        MxCommands.Unregister(regKey)

    End Sub

#End Region

    Public Sub New()
        m_category = "GCD" 'localizable text 
        m_caption = "GCD Web Site" 'localizable text
        m_message = "Launches the Geomorphic Change Detection Web Site." 'localizable text
        m_toolTip = "Launches the Geomorphic Change Detection Web Site." 'localizable text
        m_name = "GCD_WebSite"
        Try
            ' The icon is an embedded resource named after the class, here "GCDWebSiteCmd.bmp". If
            ' it is missing, the error is only traced and the command is still created without an
            ' icon.
            Dim resourceName As String = Me.GetType.Name & ".bmp"
            m_bitmap = New System.Drawing.Bitmap(Me.GetType, resourceName)
        Catch ex As Exception
            Trace.WriteLine(ex.Message, "Invalid Bitmap")
        End Try
    End Sub

    Public Overrides Sub OnCreate(ByVal hook As Object)
        ' With a null hook, m_application stays unset and the enabled state is left unchanged.
        If hook Is Nothing Then Exit Sub
        m_application = hook

        'Disable if it is not ArcMap
        m_enabled = TypeOf hook Is IMxApplication
    End Sub

    Public Overrides Sub OnClick()
        ' Starting a URL hands it to the shell, which opens the default browser. Nothing catches a
        ' failure here.
        Process.Start(My.Resources.GCDWebSiteURL)

    End Sub

End Class
