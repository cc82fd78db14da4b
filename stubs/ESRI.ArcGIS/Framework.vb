' Stand-in for ArcGIS Desktop's application interfaces (ESRI.ArcGIS.Framework, ESRI.ArcGIS.ArcMapUI,
' ESRI.ArcGIS.esriSystem).
' ArcMap.exe in stubs/ArcMap implements them. Not the real library.
Namespace Framework

    ''' <summary>The running application, handed to each command's OnCreate.</summary>
    Public Interface IApplication
        ''' <summary>The started extension whose CLSID is uid.Value ("{guid}"), else Nothing.</summary>
        Function FindExtensionByCLSID(ByVal uid As esriSystem.UID) As esriSystem.IExtension
    End Interface

End Namespace

Namespace ArcMapUI

    ''' <summary>Marks the application as ArcMap.</summary>
    Public Interface IMxApplication
    End Interface

End Namespace

Namespace esriSystem

    ''' <summary>A class identifier: Value is a CLSID in braces.</summary>
    Public Class UID
        Public Property Value() As Object
    End Class

    Public Enum esriUnits
        esriUnknownUnits
        esriFeet
        esriMeters
    End Enum

    ''' <summary>Lets a long operation be cancelled; the stand-in never cancels.</summary>
    Public Interface ITrackCancel
    End Interface

    ''' <summary>An extension: ArcMap creates it at start and calls Startup with the application.</summary>
    Public Interface IExtension
        ReadOnly Property Name() As String
        Sub Startup(ByRef initializationData As Object)
        Sub Shutdown()
    End Interface

End Namespace
