' Adds an "About the GCD" command to the ArcMap GCD category and shows the about form modally when
' the command is clicked. COM registration writes the class into the ArcMap command category under
' its CLSID key. OnCreate must run before OnClick, and it enables the command only when the host
' is ArcMap.
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.ADF.BaseClasses
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.Framework

<ComClass(AboutCmd.ClassId, AboutCmd.InterfaceId, AboutCmd.EventsId)> _
<ProgId("GCD.AboutCmd")> _
Public NotInheritable Class AboutCmd
    Inherits BaseCommand
#Region "COM GUIDs"
    ''' <summary>
    ''' The ComClass attribute uses ClassId as the class GUID, which registration reads to build the
    ''' registry key.
    ''' </summary>
    Public Const ClassId As String = "d37b1443-3d36-45e3-b99c-bb393579dc1d"        '***** Change this GUID if copying this code - see Class attribute above *****
    Public Const InterfaceId As String = "8321e636-591f-4aeb-9ff2-9f9ece5293b2"
    Public Const EventsId As String = "d106f642-f830-4352-bfb4-2d86cf5b4f9f"
#End Region

    Dim m_application As IApplication

#Region "COM Registration Function(s)"
    <ComRegisterFunction(), ComVisible(False)> _
    Public Shared Sub RegisterFunction(ByVal registerType As Type)
        ' Required for ArcGIS Component Category Registrar support
        ArcGISCategoryRegistration(registerType)
    End Sub

    <ComUnregisterFunction(), ComVisible(False)> _
    Public Shared Sub UnregisterFunction(ByVal registerType As Type)
        ' Required for ArcGIS Component Category Registrar support
        ArcGISCategoryUnregistration(registerType)
    End Sub

    Private Shared Sub ArcGISCategoryRegistration(ByVal registerType As Type)
        ' Doubled braces produce literal braces, so the key takes the form
        ' HKEY_CLASSES_ROOT\CLSID\{guid}, built from the type's GUID.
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

        Me.m_category = "GCD" 'localizable text
        Me.m_caption = "About the GCD" 'localizable text
        Me.m_message = "" 'localizable text 
        Me.m_toolTip = "Information about the GCD"  'localizable text
        Me.m_name = "GCD_AboutGCD" 'unique identifier

        Try
            ' Loads an embedded resource named after the class, AboutCmd.bmp. If it is missing,
            ' the error is only traced and the command has no image.
            Dim bitmapResourceName As String = Me.GetType().Name + ".bmp"
            m_bitmap = New Bitmap(Me.GetType(), bitmapResourceName)
        Catch ex As Exception
            Trace.WriteLine(ex.Message, "Invalid Bitmap")
        End Try

    End Sub

    Public Overrides Sub OnCreate(ByVal hook As Object)
        ' A null hook leaves the application unset and the enabled flag at its base default.
        If hook Is Nothing Then Exit Sub
        Me.m_application = hook
        ' Disable if it is not ArcMap
        If TypeOf hook Is IMxApplication Then
            m_enabled = True
        Else
            m_enabled = False
        End If
    End Sub

    Public Overrides Sub OnClick()

        Dim frmAbout As New AboutForm
        frmAbout.ShowDialog()
        ' ShowDialog blocks until the form closes, so disposing here frees the form only after the
        ' user is done with it.
        frmAbout.Dispose()

    End Sub

End Class
