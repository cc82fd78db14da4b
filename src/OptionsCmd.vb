Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.ADF.BaseClasses
Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.ArcMapUI
''' <summary>
''' Summary description for OptionsCmd.
''' </summary>
<ComClass(OptionsCmd.ClassId, OptionsCmd.InterfaceId, OptionsCmd.EventsId)> _
<ProgId("GCD.AboutCmd")> _
Public NotInheritable Class OptionsCmd
    Inherits BaseCommand

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "919212a4-d057-4e78-b4bc-c0ed38109e8a"
    Public Const InterfaceId As String = "9b6011cd-b165-4fb4-8421-7df325b57b32"
    Public Const EventsId As String = "d1620bf0-b63e-4bbb-9981-7f654fa77431"
#End Region

#Region "COM Registration Function(s)"
    <ComRegisterFunction(), ComVisibleAttribute(False)> _
    Public Shared Sub RegisterFunction(ByVal registerType As Type)
        ' Required for ArcGIS Component Category Registrar support
        ArcGISCategoryRegistration(registerType)

        'Add any COM registration code here
    End Sub

    <ComUnregisterFunction(), ComVisibleAttribute(False)> _
    Public Shared Sub UnregisterFunction(ByVal registerType As Type)
        ' Required for ArcGIS Component Category Registrar support
        ArcGISCategoryUnregistration(registerType)

        'Add any COM unregistration code here
    End Sub

#Region "ArcGIS Component Category Registrar generated code"
    ''' <summary>
    ''' Required method for ArcGIS Component Category registration -
    ''' Do not modify the contents of this method with the code editor.
    ''' </summary>
    Private Shared Sub ArcGISCategoryRegistration(ByVal registerType As Type)
        ' Doubled braces emit literal ones, so the key reads like
        ' HKEY_CLASSES_ROOT\CLSID\{919212a4-d057-4e78-b4bc-c0ed38109e8a}.
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        ' Filing the class under the ArcMap commands category is what lets it be added to ArcMap
        ' toolbars.
        MxCommands.Register(regKey)

    End Sub
    ''' <summary>
    ''' Required method for ArcGIS Component Category unregistration -
    ''' Do not modify the contents of this method with the code editor.
    ''' </summary>
    Private Shared Sub ArcGISCategoryUnregistration(ByVal registerType As Type)
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        ' This must build the same key as registration, or the ArcMap command category entry is
        ' left behind after unregistering.
        MxCommands.Unregister(regKey)

    End Sub

#End Region
#End Region


    Private m_pArcMap As IApplication
    ''' <summary>
    ''' Summary of Instantiate Function() 
    ''' </summary>
    Sub New()
        MyBase.New()

        With Me
            .m_category = "GCD"
            .m_caption = "Options"
            .m_message = "Specify default GCD configuration settings"
            .m_toolTip = "Specify default GCD configuration settings"
            .m_name = "GCD_Options"

            Try
                ' The bitmap must be embedded as "OptionsCmd.bmp" in this type's namespace;
                ' renaming the class breaks the lookup.
                Dim sBmp As String = Me.GetType.Name & ".bmp"
                .m_bitmap = New System.Drawing.Bitmap(Me.GetType, sBmp)
            Catch ex As Exception
                ' A missing bitmap is only traced, so the button still loads without an icon.
                System.Diagnostics.Trace.WriteLine(ex.Message, "Invalid Bitmap")
            End Try
        End With

    End Sub
    ''' <summary>
    ''' Summary of OnCreate() 
    ''' </summary>
    ''' <param name="hook"> Description of hook </param>

    Public Overrides Sub OnCreate(ByVal hook As Object)
        ' Any other hook leaves m_pArcMap as Nothing, and that is what OnClick passes to the form.
        If TypeOf hook Is IApplication Then
            m_pArcMap = CType(hook, IApplication)
            'Disable if it is not ArcMap
            m_enabled = TypeOf m_pArcMap Is IMxApplication
        End If
    End Sub
    ''' <summary>
    ''' Summary of OnClick()
    ''' </summary>
    Public Overrides Sub OnClick()
    Dim frmOptions As New OptionsForm(m_pArcMap)
    ' The dialog is modal, so ArcMap waits here until it closes.
    frmOptions.ShowDialog()
    frmOptions.Dispose()
    End Sub
End Class
