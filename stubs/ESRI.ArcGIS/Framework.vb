' Stand-in for ArcGIS Desktop's application interfaces (ESRI.ArcGIS.Framework, ESRI.ArcGIS.ArcMapUI).
' ArcMap.exe in stubs/ArcMap implements them. Not the real library.
Namespace Framework

    ''' <summary>The running application, handed to each command's OnCreate.</summary>
    Public Interface IApplication
    End Interface

End Namespace

Namespace ArcMapUI

    ''' <summary>Marks the application as ArcMap.</summary>
    Public Interface IMxApplication
    End Interface

End Namespace
