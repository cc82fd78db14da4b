Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.Framework
Imports System.Diagnostics
Imports GCDPluggin.My

''' <summary>
''' Command that opens the online help address held in the resources in the default browser. It is
''' enabled only when hosted by ArcMap.
''' </summary>
<ComClass(OnlineHelpCmd.ClassId, OnlineHelpCmd.InterfaceId, OnlineHelpCmd.EventsId)> _
<ProgId("GCD.OnlineHelpCmd")> _
Public NotInheritable Class OnlineHelpCmd
Inherits ESRI.ArcGIS.ADF.BaseClasses.BaseCommand

#Region "COM GUIDs"
    ' These GUIDs provide the COM identity for this class
    ' and its COM interfaces. If you change them, existing
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "bea1025a-5f5f-4c87-93e5-4475d0b9bf98"
    Public Const InterfaceId As String = "1a0d5b4c-3f5e-4240-a37f-57cbfc362cc5"
    Public Const EventsId As String = "ad004e14-1858-4f6d-b5cd-8860d3bc4a6a"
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
        ' "HKEY_CLASSES_ROOT\CLSID\{bea1025a-5f5f-4c87-93e5-4475d0b9bf98}", and files it in the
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
        m_caption = "Online GCD 5 Help" 'localizable text
        m_message = "Launches the GCD 5 Online Help" 'localizable text
        m_toolTip = "Launches the GCD 5 Online Help" 'localizable text
        m_name = "GCD_OnlineHelp"
        Try
            ' The icon is an embedded resource named after the class, here "OnlineHelpCmd.bmp". If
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
        Process.Start(My.Resources.GCDHelpWebSiteURL)
    End Sub

End Class
