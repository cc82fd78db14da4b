Namespace GISCode.GCD.GCDProject
''' <summary>
''' The paths of a project's outputs, under its output folder.
''' </summary>
Public Class OutputManager

    Private m_sOutputDirectory As String

    Public Sub New(ByVal sOutputDirectory As String)
        m_sOutputDirectory = sOutputDirectory
    End Sub

    ''' <summary>
    ''' &lt;output folder&gt;\Inputs\&lt;survey&gt;\ErrorSurfaces\&lt;error&gt;\&lt;error&gt;.tif, the names made
    ''' safe; with bCreateFolder the folder is made.
    ''' </summary>
    Public Function ErrorSurfaceRasterPath(ByVal sSurveyName As String, ByVal sErrorName As String, ByVal bCreateFolder As Boolean) As String
        Dim sError As String = FileSystem.FileSystem.RemoveDangerousCharacters(sErrorName)
        Dim sFolder As String = IO.Path.Combine(m_sOutputDirectory, "Inputs", FileSystem.FileSystem.RemoveDangerousCharacters(sSurveyName), "ErrorSurfaces", sError)
        If bCreateFolder Then IO.Directory.CreateDirectory(sFolder)
        Return IO.Path.Combine(sFolder, sError & ".tif")
    End Function

    ''' <summary>
    ''' &lt;output folder&gt;\Analyses\CD\&lt;new survey&gt;_&lt;old survey&gt;, made if it is not there.
    ''' </summary>
    Public Function ChangeDetectionFolder(ByVal sNewSurveyName As String, ByVal sOldSurveyName As String) As String
        Dim sFolder As String = IO.Path.Combine(m_sOutputDirectory, "Analyses", "CD", FileSystem.FileSystem.RemoveDangerousCharacters(sNewSurveyName & "_" & sOldSurveyName))
        IO.Directory.CreateDirectory(sFolder)
        Return sFolder
    End Function

    ''' <summary>
    ''' &lt;output folder&gt;\Analyses\Reservoir\&lt;survey&gt;_&lt;water surface&gt;, made if it is not there.
    ''' </summary>
    Public Function ReservoirFolder(ByVal sSurveyName As String, ByVal sWaterSurfaceName As String) As String
        Dim sFolder As String = IO.Path.Combine(m_sOutputDirectory, "Analyses", "Reservoir", FileSystem.FileSystem.RemoveDangerousCharacters(sSurveyName & "_" & sWaterSurfaceName))
        IO.Directory.CreateDirectory(sFolder)
        Return sFolder
    End Function

End Class
End Namespace
