Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.ADF.BaseClasses
Imports ESRI.ArcGIS.ADF.CATIDs

''' <summary>
''' Menu captioned "Help" that groups the help commands. It is registered as a command bar, not as a
''' command.
''' </summary>
<ComClass(HelpMenu.ClassId, HelpMenu.InterfaceId, HelpMenu.EventsId)> _
<ProgId("GCD.HelpMenu")> _
Public NotInheritable Class HelpMenu
    Inherits BaseMenu

#Region "COM GUIDs"
    ' These GUIDs provide the COM identity for this class
    ' and its COM interfaces. If you change them, existing
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "56387dd5-5c6c-43f3-a11b-00418829d969"
    Public Const InterfaceId As String = "4e740905-6d59-49fe-8ffa-129045b73bed"
    Public Const EventsId As String = "aa046756-cf61-445b-b6da-454909085117"
#End Region

#Region "Component Category Registration"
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
        ' Uses the same key format as the commands, e.g.
        ' "HKEY_CLASSES_ROOT\CLSID\{56387dd5-5c6c-43f3-a11b-00418829d969}", but files it in the
        ' command bar category so ArcMap lists it as a menu.
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        MxCommandBars.Register(regKey)

    End Sub
    Private Shared Sub ArcGISCategoryUnregistration(ByVal registerType As Type)
        Dim regKey As String = String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID)
        MxCommandBars.Unregister(regKey)

    End Sub
#End Region

    Public Sub New()
        ' Items appear in the order they are added. Each is looked up by its CLSID in braces, so
        ' these values must stay equal to the commands' ComClass GUIDs, and those commands must be
        ' registered too.
        Me.AddItem("{" & GCDPluggin.OnlineHelpCmd.ClassId & "}")
        Me.AddItem("{" & GCDPluggin.GCDWebSiteCmd.ClassId & "}")
        Me.AddItem("{" & GCDPluggin.GCDForumCmd.ClassId & "}")
        Me.AddItem("{" & GCDPluggin.RequestDemoCmd.ClassId & "}")
    End Sub

    Public Overrides ReadOnly Property Caption() As String
        Get
            Return "Help" 'localizable text
        End Get
    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return "HelpMenu" 'name as appears in Configuration.xml
        End Get
    End Property


End Class
