Imports ESRI.ArcGIS.Geodatabase

Namespace GISCode.GISDataStructures
''' <summary>
''' A shapefile and its feature class.
''' </summary>
Public Class VectorDataSource

    Private m_sFullPath As String
    Private m_pFeatureClass As IFeatureClass

    Public Sub New(ByVal sFullPath As String)
        If String.IsNullOrEmpty(sFullPath) Then Throw New ArgumentNullException("sFullPath", "The feature class path is null or empty.")
        m_sFullPath = sFullPath
    End Sub

    Public ReadOnly Property FullPath() As String
        Get
            Return m_sFullPath
        End Get
    End Property

    Public ReadOnly Property Exists() As Boolean
        Get
            Return IO.File.Exists(m_sFullPath) OrElse IO.File.Exists(m_sFullPath & ".shp")
        End Get
    End Property

    ''' <summary>The feature class, opened from the shapefile the first time it is asked for.</summary>
    Public ReadOnly Property FeatureClass() As IFeatureClass
        Get
            If m_pFeatureClass Is Nothing Then
                Dim pWorkspace As IFeatureWorkspace = New ESRI.ArcGIS.DataSourcesFile.ShapefileWorkspaceFactory().OpenFromFile(IO.Path.GetDirectoryName(m_sFullPath), 0)
                m_pFeatureClass = pWorkspace.OpenFeatureClass(IO.Path.GetFileName(m_sFullPath))
            End If
            Return m_pFeatureClass
        End Get
    End Property

    ''' <summary>The index of a field, -1 when the feature class has no such field.</summary>
    Public Function FindField(ByVal sFieldName As String) As Integer
        Return FeatureClass.FindField(sFieldName)
    End Function

    ''' <summary>Adds a field to the feature class and returns its index.</summary>
    Public Function AddField(ByVal sFieldName As String, ByVal eType As esriFieldType, ByVal nLength As Integer) As Integer
        FeatureClass.AddField(New Field With {.Name = sFieldName, .Type = eType, .Length = nLength})
        Return FindField(sFieldName)
    End Function

    ''' <summary>
    ''' A path in the folder for a shapefile that does not exist yet, its name made of safe
    ''' characters and, when nMaxLength is positive, no longer than that (a number is added to make it free).
    ''' </summary>
    Public Shared Function GetNewSafeName(ByVal sFolder As String, ByVal sName As String, ByVal nMaxLength As Integer) As String
        Dim sSafe As String = FileSystem.FileSystem.RemoveDangerousCharacters(sName)
        If nMaxLength <= 0 Then nMaxLength = Integer.MaxValue
        Dim sCandidate As String = sSafe.Substring(0, Math.Min(nMaxLength, sSafe.Length))
        Dim n As Integer = 0
        Do While IO.File.Exists(IO.Path.Combine(sFolder, sCandidate & ".shp"))
            n += 1
            sCandidate = sSafe.Substring(0, Math.Min(nMaxLength - n.ToString.Length, sSafe.Length)) & n.ToString
        Loop
        Return IO.Path.Combine(sFolder, sCandidate & ".shp")
    End Function

End Class
End Namespace
