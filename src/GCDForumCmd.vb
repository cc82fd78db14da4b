Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.Framework
Imports System.Diagnostics

''' <summary>
''' Command that opens the forum address held in the resources in the default browser. It is enabled
''' only when hosted by ArcMap.
''' </summary>
<ComClass(GCDForumCmd.ClassId, GCDForumCmd.InterfaceId, GCDForumCmd.EventsId)> _
<ProgId("GCD.GCDForumCmd")> _
Public NotInheritable Class GCDForumCmd
Inherits ESRI.ArcGIS.ADF.BaseClasses.BaseCommand

#Region "COM GUIDs"
    ' These GUIDs provide the COM identity for this class
    ' and its COM interfaces. If you change them, existing
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "37b36e0b-ca82-4e12-acd0-9b8857e4b017"
    Public Const InterfaceId As String = "1fc67ec6-303a-4cc2-859f-603109101246"
    Public Const EventsId As String = "5e63d31d-c4e6-4fab-b41f-e7f3fa93fb0f"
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
        ' "HKEY_CLASSES_ROOT\CLSID\{37b36e0b-ca82-4e12-acd0-9b8857e4b017}", and files it in the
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
        m_caption = "GCD Online Forum" 'localizable text
        m_message = "Launches the GCD Online Forum" 'localizable text
        m_toolTip = "Launches the GCD Online Forum" 'localizable text
        m_name = "GCD_OnlineForum"
        Try
            ' The icon is an embedded resource named after the class, here "GCDForumCmd.bmp". If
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
        Process.Start(My.Resources.GCDForumURL)
    End Sub

End Class
