Imports ESRI.ArcGIS.Framework

Namespace GISCode.ArcMap
''' <summary>
''' Calls on the running ArcMap: its editor, status bar and map.
''' </summary>
Public Module ArcMap

    ''' <summary>True while ArcMap's editor is in an edit session.</summary>
    Public Function IsInEditSession(ByVal pApp As IApplication) As Boolean
        Dim uid As New ESRI.ArcGIS.esriSystem.UID
        uid.Value = "esriEditor.Editor"
        Dim pEditor As ESRI.ArcGIS.Editor.IEditor = TryCast(pApp.FindExtensionByCLSID(uid), ESRI.ArcGIS.Editor.IEditor)
        Return pEditor IsNot Nothing AndAlso pEditor.EditState <> ESRI.ArcGIS.Editor.esriEditState.esriStateNotEditing
    End Function

    ''' <summary>Shows a message in ArcMap's status bar.</summary>
    Public Sub SetStatus(ByVal pApp As IApplication, ByVal sMessage As String)
        pApp.StatusBar.Message(0) = sMessage
    End Sub

    ''' <summary>The map's units, abbreviated, in parentheses when asked: "(m)".</summary>
    Public Function GetArcMapDisplayUnitsAsString(ByVal pApp As IApplication, ByVal bParentheses As Boolean) As String
        Dim pMxDoc As ESRI.ArcGIS.ArcMapUI.IMxDocument = pApp.Document
        Dim sUnits As String = GISDataStructures.GISDataSourceSharedMethods.GetLinearUnitsAsString(pMxDoc.FocusMap.MapUnits, True, 1)
        Return If(bParentheses, "(" & sUnits & ")", sUnits)
    End Function

End Module
End Namespace
