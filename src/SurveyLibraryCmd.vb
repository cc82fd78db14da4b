Option Strict Off
Option Explicit On

Imports ESRI.ArcGIS
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.Catalog
Imports ESRI.ArcGIS.CatalogUI
Imports ESRI.ArcGIS.Framework
Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.ADF
''' <summary>
'''   Command that works in ArcMap/Map/PageLayout
''' </summary>
<ComClass(SurveyLibraryCmd.ClassId, SurveyLibraryCmd.InterfaceId, SurveyLibraryCmd.EventsId), _
 ProgId("GCD.SurveyLibraryCmd")> _
Public NotInheritable Class SurveyLibraryCmd
    Inherits ESRI.ArcGIS.ADF.BaseClasses.BaseCommand

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "314ed17e-3663-4036-8f81-406bd33c1f2c"
    Public Const InterfaceId As String = "e068108a-31df-4f93-b5bc-b6c6f442264c"
    Public Const EventsId As String = "c9510bfb-0d24-4c7a-a904-ec94847e6044"
#End Region

#Region "COM Registration Function(s)"
    <ComRegisterFunction(), ComVisibleAttribute(False)> _
    Public Shared Sub RegisterFunction(ByVal registerType As System.Type)
        ' Required for ArcGIS Component Category Registrar support
        ArcGISCategoryRegistration(registerType)

        'Add any COM registration code after the ArcGISCategoryRegistration() call

    End Sub

    <ComUnregisterFunction(), ComVisibleAttribute(False)> _
    Public Shared Sub UnregisterFunction(ByVal registerType As System.Type)
        ' Required for ArcGIS Component Category Registrar support
        ArcGISCategoryUnregistration(registerType)

        'Add any COM unregistration code after the ArcGISCategoryUnregistration() call

    End Sub

#Region "ArcGIS Component Category Registrar generated code"
    ''' <summary>
    ''' Required method for ArcGIS Component Category registration -
    ''' Do not modify the contents of this method with the code editor.
    ''' </summary>
    Private Shared Sub ArcGISCategoryRegistration(ByVal registerType As Type)
        ' Doubled braces emit literal braces, giving "HKEY_CLASSES_ROOT\CLSID\{guid}";
        ' unregistration must build the same key.
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        MxCommands.Register(regKey)

    End Sub
    ''' <summary>
    ''' Required method for ArcGIS Component Category unregistration -
    ''' Do not modify the contents of this method with the code editor.
    ''' </summary>
    Private Shared Sub ArcGISCategoryUnregistration(ByVal registerType As Type)
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        MxCommands.Unregister(regKey)

    End Sub

#End Region
#End Region

#Region "Class Members (module level)"
    Private m_application As IApplication
#End Region

    Public Sub New()
        MyBase.New()

        ' Base class populates these values
        ' - Group name
        ' - Localized caption
        ' - Localized button tooltip
        ' - Localized tooltip text
        ' - Help file name
        ' - Help context ID
        ' - Registry key name

        m_category = "GCD"
        m_caption = My.Resources.idsSurveyLibrary
        m_message = "Load Surveys for GCD Analysis here."
        m_toolTip = "Load Surveys for GCD Analysis here."
        m_name = "GCD_SurveyLibrary"

        Try
            Dim bitmapResourceName As String = Me.GetType().Name & ".bmp"
            ' Looks for an embedded resource named after the type, e.g. "SurveyLibraryCmd.bmp"; if
            ' it is missing, the error is only traced and the command has no image.
            m_bitmap = New System.Drawing.Bitmap(Me.GetType(), bitmapResourceName)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine(ex.Message, "Invalid Bitmap")
        End Try

    End Sub

    Public Overrides Sub OnCreate(ByVal hook As Object)
        If hook Is Nothing Then
            Exit Sub
        End If

        ' Cast before the IMxApplication test, so a hook that is not an IApplication fails here
        ' rather than being left disabled.
        m_application = CType(hook, IApplication)

        If TypeOf hook Is IMxApplication Then
            m_enabled = True
        Else
            m_enabled = False
        End If
    End Sub

    Public Overrides Sub OnClick()
        ' Checked before the extension test, so an edit session is reported first and the dialog
        ' never opens while editing.
        If GISCode.ArcMap.ArcMap.IsInEditSession(m_application) Then
            MsgBox(My.Resources.ArcMapInEditSession, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, My.Resources.ApplicationNameLong)
            Exit Sub
        End If
        ' Any state other than esriESEnabled stops the command, so an installed but switched-off
        ' extension is refused too.
        If GISCode.Extensions.ObtainExtension(GCDPluggin.GISCode.Extensions.ESRI_Extensions.SpatialAnalyst, False) <> esriSystem.esriExtensionState.esriESEnabled Then
            MsgBox(My.Resources.SpatialAnalystUnavailable, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, My.Resources.ApplicationNameLong)
            Exit Sub
        End If
        Dim SurveyLibraryFrm As New SurveyLibraryForm(m_application)
        ' Modal, so OnClick does not return until the dialog closes.
        SurveyLibraryFrm.ShowDialog()
        SurveyLibraryFrm.Dispose()
    End Sub

    Public Overrides ReadOnly Property Enabled() As Boolean
        Get
            ' Availability follows only the open GCD project; the m_enabled value set in OnCreate
            ' is not read by this override.
            Return GCDExtension.GetGCDExtension(m_application).IsCurrentProject
        End Get
    End Property

End Class 'SurveyLibraryCmd
