Namespace GISCode.GCD.GCDProject
''' <summary>
''' The current GCD project: its dataset and the file it is kept in. The file's path is kept in
''' My.Settings.CurrentProjectName, so the project is opened again when ArcMap starts.
''' </summary>
Public Class ProjectManager

    Private Shared m_ds As ProjectDS
    Private Shared m_sFilePath As String
    Private Shared m_fisds As FISLibrary
    Private Shared m_sFISLibraryXML As String
    Private Shared m_surveyds As SurveyTypes

    ''' <summary>Adds the project's layers to ArcMap's map; set when the GCD extension starts.</summary>
    Public Shared Property ArcMapManager() As ArcMapManager

    ''' <summary>The current project, or Nothing when no project is open.</summary>
    Public Shared ReadOnly Property ds() As ProjectDS
        Get
            Return m_ds
        End Get
    End Property

    ''' <summary>
    ''' The FIS library, read from the file that My.Settings.FISLibraryXML names (again when the
    ''' setting changes); empty when that file does not exist.
    ''' </summary>
    Public Shared ReadOnly Property fisds() As FISLibrary
        Get
            If m_fisds Is Nothing OrElse m_sFISLibraryXML <> My.Settings.FISLibraryXML Then
                m_fisds = New FISLibrary
                m_sFISLibraryXML = My.Settings.FISLibraryXML
                If IO.File.Exists(m_sFISLibraryXML) Then m_fisds.ReadXml(m_sFISLibraryXML)
            End If
            Return m_fisds
        End Get
    End Property

    ''' <summary>The survey methods, read from SurveyTypes.xml beside this assembly.</summary>
    Public Shared ReadOnly Property surveyds() As SurveyTypes
        Get
            If m_surveyds Is Nothing Then
                m_surveyds = New SurveyTypes
                m_surveyds.ReadXml(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(SurveyTypes).Assembly.Location), "SurveyTypes.xml"))
            End If
            Return m_surveyds
        End Get
    End Property

    ''' <summary>Where the current project's outputs go.</summary>
    Public Shared ReadOnly Property OutputManager() As OutputManager
        Get
            Return New OutputManager(m_ds.Project(0).OutputDirectory)
        End Get
    End Property

    Public Shared ReadOnly Property FilePath() As String
        Get
            Return m_sFilePath
        End Get
    End Property

    ''' <summary>
    ''' Writes a new project file with its Project row and makes it the current project.
    ''' </summary>
    Public Shared Sub CreateProject(ByVal sFilePath As String, ByVal sName As String, ByVal sDescription As String, ByVal sOutputDirectory As String)
        Dim newDS As New ProjectDS
        newDS.Project.AddProjectRow(sName, sDescription, sOutputDirectory, DateTime.Now, GetType(ProjectManager).Assembly.GetName().Version.ToString(), 1)
        newDS.WriteXml(sFilePath)
        SetCurrent(newDS, sFilePath)
    End Sub

    ''' <summary>
    ''' Reads a project file and makes it the current project.
    ''' </summary>
    Public Shared Sub Load(ByVal sFilePath As String)
        Dim newDS As New ProjectDS
        newDS.ReadXml(sFilePath)
        SetCurrent(newDS, sFilePath)
    End Sub

    Public Shared Sub save()
        m_ds.WriteXml(m_sFilePath)
    End Sub

    Public Shared Sub Close()
        SetCurrent(Nothing, Nothing)
    End Sub

    Private Shared Sub SetCurrent(ByVal newDS As ProjectDS, ByVal sFilePath As String)
        m_ds = newDS
        m_sFilePath = sFilePath
        My.Settings.CurrentProjectName = sFilePath
        My.Settings.Save()
    End Sub

End Class
End Namespace
