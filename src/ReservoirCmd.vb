Imports System.Runtime.InteropServices
Imports System.Drawing
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.ArcMapUI
Imports System.Diagnostics

''' <summary>
''' ComClass gives the class ClassId as its GUID, and registration builds the CLSID key from
''' registerType.GUID.
''' </summary>
<ComClass(ReservoirCmd.ClassId, ReservoirCmd.InterfaceId, ReservoirCmd.EventsId), _
ProgId("GCD.ReservoirCmd")> _
Public NotInheritable Class ReservoirCmd
    Inherits ESRI.ArcGIS.ADF.BaseClasses.BaseCommand


#Region "COM GUIDs"
    Public Const ClassId As String = "128fdbca-5210-4f3a-8798-8472b67ed9f3"
    Public Const InterfaceId As String = "676fc1ec-5ad3-4202-be79-9c996a68de7b"
    Public Const EventsId As String = "01bc282d-f6b1-4d89-9945-3ad35a333d14"
#End Region

    Private m_application As IApplication
#Region "COM Registration Function(s)"
    <ComRegisterFunction(), ComVisibleAttribute(False)> _
    Public Shared Sub RegisterFunction(ByVal registerType As Type)
        ' Required for ArcGIS Component Category Registrar support
        ArcGISCategoryRegistration(registerType)

        'Add any COM registration code after the ArcGISCategoryRegistration() call
    End Sub

    <ComUnregisterFunction(), ComVisibleAttribute(False)> _
    Public Shared Sub UnregisterFunction(ByVal registerType As Type)
        ' Required for ArcGIS Component Category Registrar support
        ArcGISCategoryUnregistration(registerType)
        'Add any COM unregistration code after the ArcGISCategoryUnregistration() call

    End Sub

#Region "ArcGIS Component Category Registrar generated code"
    ''' <summary>
    ''' Required method for ArcGIS Component Category registration -
    '''  Do not modify the contents of this method with the code editor.
    ''' </summary>
    Private Shared Sub ArcGISCategoryRegistration(ByVal registerType As Type)
        ' The doubled braces are literal, so the key ends in \CLSID\{128fdbca-...} with the GUID
        ' wrapped in braces.
        Dim strRegKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        MxCommands.Register(strRegKey)

    End Sub
    ''' <summary>
    ''' Required method for ArcGIS Component Category unregistration -
    '''  Do not modify the contents of this method with the code editor.
    ''' </summary>
    Private Shared Sub ArcGISCategoryUnregistration(ByVal registerType As Type)
        Dim strRegKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        MxCommands.Unregister(strRegKey)

    End Sub

#End Region
#End Region

    Public Sub New()
        MyBase.m_category = "GCD" 'localizable text
        MyBase.m_caption = "Reservoir"  'localizable text
        MyBase.m_message = "Reservoir Analysis Tools"  'localizable text
        MyBase.m_toolTip = "Reservoir Analysis Tools"  'localizable text
        MyBase.m_name = "GCDReservoir"   'unique id, non-localizable (e.g. "MyCategory_ArcMapCommand")

        Try
            ' The bitmap is an embedded resource named after the class, here "ReservoirCmd.bmp",
            ' so renaming the class means renaming the resource.
            Dim bitmapResourceName As String = Me.GetType().Name + ".bmp"
            MyBase.m_bitmap = New Bitmap(Me.GetType(), bitmapResourceName)
        Catch ex As Exception
            ' A missing bitmap is only traced, so the command still loads without an icon.
            Trace.WriteLine(ex.Message, "Invalid Bitmap")
        End Try
    End Sub

    Public Overrides Sub OnCreate(ByVal hook As Object)
        If hook Is Nothing Then Return
        ' The hook must implement IApplication, or this cast throws before m_enabled is set.
        m_application = CType(hook, IApplication)

        'Disable if it is not ArcMap
        If TypeOf hook Is IMxApplication Then
            MyBase.m_enabled = True
        Else
            MyBase.m_enabled = False
        End If
    End Sub

    Public Overrides Sub OnClick()
        'create the form
        Dim frmReservoir As New ReservoirForm2(m_application)
        ' A new modal form is built on every click, and OnClick waits until it closes.
        frmReservoir.ShowDialog()
        frmReservoir.Dispose()
    End Sub

    Public Overloads Overrides ReadOnly Property Enabled() As Boolean
        Get
            ' The button state depends only on whether a GCD project is open; m_enabled set in
            ' OnCreate is not read here.
            Dim extension As GCDExtension = GCDExtension.GetGCDExtension(m_application)
            Return extension.IsCurrentProject
        End Get
    End Property

End Class
