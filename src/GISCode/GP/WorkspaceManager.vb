Namespace GISCode.GP
''' <summary>
''' The temporary workspace where intermediate rasters and shapefiles are written: a GCD folder in
''' the system's temporary folder, or the folder the user chose in the options.
''' </summary>
Public Class WorkspaceManager

    Private Shared ReadOnly m_Random As New Random()

    Public Shared ReadOnly Property WorkspacePath() As String
        Get
            Dim sPath As String = My.Settings.UserdefinedWorkspace
            If My.Settings.UseDefaultWorkspace OrElse String.IsNullOrEmpty(sPath) Then
                sPath = IO.Path.Combine(IO.Path.GetTempPath(), "GCD")
            End If
            IO.Directory.CreateDirectory(sPath)
            Return sPath
        End Get
    End Property

    ''' <summary>A free raster path in the workspace.</summary>
    Public Shared Function GetTempRaster(ByVal sName As String) As String
        Return GISDataStructures.Raster.GetNewSafeName(WorkspacePath, sName)
    End Function

    ''' <summary>A free shapefile path in the workspace.</summary>
    Public Shared Function GetTempShapeFile(ByVal sName As String) As String
        Return GISDataStructures.VectorDataSource.GetNewSafeName(WorkspacePath, sName, 0)
    End Function

    ''' <summary>Random text of nLength characters: letters only, or letters and digits.</summary>
    Public Shared Function GetRandomString(ByVal nLength As Integer, ByVal bLettersOnly As Boolean) As String
        Dim sChars As String = "abcdefghijklmnopqrstuvwxyz" & If(bLettersOnly, "", "0123456789")
        Return New String(Enumerable.Range(0, nLength).Select(Function(i) sChars(m_Random.Next(sChars.Length))).ToArray())
    End Function

End Class
End Namespace
