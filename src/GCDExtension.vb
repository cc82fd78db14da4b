Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.esriSystem
Imports ESRI.ArcGIS.Framework
Imports GCDPluggin.GISCode.GCD.GCDProject

''' <summary>
''' The GCD extension of ArcMap. It holds the state that the GCD commands share: whether a project
''' is open. At start it empties the temporary workspace (when ClearWorkspaceOnStartup is on) and
''' opens the project that was current when ArcMap last closed.
''' </summary>
<ComClass(GCDExtension.ClassId, GCDExtension.InterfaceId, GCDExtension.EventsId), _
ProgId("GCD.GCDExtension")> _
Public Class GCDExtension
    Implements IExtension

#Region "COM GUIDs"
    Public Const ClassId As String = "d1985883-a84f-42f2-bbc1-116a30209506"
    Public Const InterfaceId As String = "e9f5fd30-acf2-46a8-9891-96d3272792a5"
    Public Const EventsId As String = "122d00d9-2a3a-444c-9ce4-a2c89bb55252"
#End Region

#Region "COM Registration Function(s)"
    <ComRegisterFunction(), ComVisible(False)> _
    Public Shared Sub RegisterFunction(ByVal registerType As Type)
        MxExtension.Register(String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID))
    End Sub

    <ComUnregisterFunction(), ComVisible(False)> _
    Public Shared Sub UnregisterFunction(ByVal registerType As Type)
        MxExtension.Unregister(String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID))
    End Sub
#End Region

    ''' <summary>
    ''' The GCD extension of the running ArcMap.
    ''' </summary>
    Public Shared Function GetGCDExtension(ByVal pApp As IApplication) As GCDExtension
        Dim uid As New UID
        uid.Value = "{" & ClassId & "}"
        Return pApp.FindExtensionByCLSID(uid)
    End Function

    Public ReadOnly Property Name() As String Implements IExtension.Name
        Get
            Return "GCD"
        End Get
    End Property

    Public Sub Startup(ByRef initializationData As Object) Implements IExtension.Startup
        ProjectManager.ArcMapManager = New ArcMapManager(initializationData)
        If My.Settings.ClearWorkspaceOnStartup Then
            For Each sEntry As String In IO.Directory.GetFileSystemEntries(GISCode.GP.WorkspaceManager.WorkspacePath)
                If IO.Directory.Exists(sEntry) Then IO.Directory.Delete(sEntry, True) Else IO.File.Delete(sEntry)
            Next
        End If
        If Not String.IsNullOrEmpty(My.Settings.CurrentProjectName) AndAlso IO.File.Exists(My.Settings.CurrentProjectName) Then
            Try
                ProjectManager.Load(My.Settings.CurrentProjectName)
            Catch ex As Exception
                ProjectManager.Close()
                GISCode.ErrorHandling.Exceptions.HandleExceptionUI(ex, "The last GCD project could not be opened.")
            End Try
        End If
    End Sub

    Public Sub Shutdown() Implements IExtension.Shutdown
    End Sub

    Public ReadOnly Property IsCurrentProject() As Boolean
        Get
            Return TypeOf ProjectManager.ds Is ProjectDS
        End Get
    End Property

    ''' <summary>The command of the change detection panel; it sets itself here when it is created.</summary>
    Public Property DoDPanel() As DoDPanelCmd

    ''' <summary>Closes the project and hides the change detection panel.</summary>
    Public Sub CloseCurrentProject()
        ProjectManager.Close()
        If DoDPanel IsNot Nothing Then DoDPanel.Visible = False
    End Sub

End Class
