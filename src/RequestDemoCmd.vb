Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.Framework
Imports System.Diagnostics

''' <summary>
''' Command that opens the demo request address held in the resources in the default browser. It is enabled
''' only when hosted by ArcMap.
''' </summary>
<ComClass(RequestDemoCmd.ClassId, RequestDemoCmd.InterfaceId, RequestDemoCmd.EventsId)> _
<ProgId("GCD.RequestDemoCmd")> _
Public NotInheritable Class RequestDemoCmd
Inherits ESRI.ArcGIS.ADF.BaseClasses.BaseCommand

#Region "COM GUIDs"
    ' These GUIDs provide the COM identity for this class
    ' and its COM interfaces. If you change them, existing
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "df61314b-4d7c-4ea8-9a02-7771fc1ecc84"
    Public Const InterfaceId As String = "fbcf18b2-7e8b-4383-a4f2-25561b5071a2"
    Public Const EventsId As String = "37346c72-ec92-4fb8-b5a2-017f9c1e9e93"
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
        m_caption = "Request a GCD Demo" 'localizable text
        m_message = "Launches the page to request a GCD demonstration" 'localizable text
        m_toolTip = "Launches the page to request a GCD demonstration" 'localizable text
        m_name = "GCD_RequestDemo"
        Try
            Dim resourceName As String = Me.GetType.Name & ".bmp"
            m_bitmap = New System.Drawing.Bitmap(Me.GetType, resourceName)
        Catch ex As Exception
            Trace.WriteLine(ex.Message, "Invalid Bitmap")
        End Try
    End Sub

    Public Overrides Sub OnCreate(ByVal hook As Object)
        If hook Is Nothing Then Exit Sub
        m_application = hook

        'Disable if it is not ArcMap
        m_enabled = TypeOf hook Is IMxApplication
    End Sub

    Public Overrides Sub OnClick()
        Process.Start(My.Resources.GCDRequestDemoURL)
    End Sub

End Class
