Namespace GISCode.GISDataStructures
''' <summary>
''' A polygon shapefile, such as a survey method mask.
''' </summary>
Public Class PolygonDataSource
    Inherits VectorDataSource

    Public Sub New(ByVal sFullPath As String)
        MyBase.New(sFullPath)
    End Sub

End Class
End Namespace
