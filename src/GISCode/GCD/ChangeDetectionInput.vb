Namespace GISCode.GCD
''' <summary>
''' The rasters of a change detection: the new and old DEM surveys and their error surfaces (empty
''' paths when there are none). Concurrent copies, once made, take the place of the originals.
''' </summary>
Public Class ChangeDetectionInput

    Private m_sNewSurveyPath As String
    Private m_sOldSurveyPath As String
    Private m_sNewErrorPath As String
    Private m_sOldErrorPath As String

    Public Sub New(ByVal sNewSurveyPath As String, ByVal sOldSurveyPath As String, ByVal sNewErrorPath As String, ByVal sOldErrorPath As String)
        m_sNewSurveyPath = sNewSurveyPath
        m_sOldSurveyPath = sOldSurveyPath
        m_sNewErrorPath = sNewErrorPath
        m_sOldErrorPath = sOldErrorPath
    End Sub

    Public ReadOnly Property NewSurveyPath() As String
        Get
            Return m_sNewSurveyPath
        End Get
    End Property

    Public ReadOnly Property OldSurveyPath() As String
        Get
            Return m_sOldSurveyPath
        End Get
    End Property

    Public ReadOnly Property NewErrorPath() As String
        Get
            Return m_sNewErrorPath
        End Get
    End Property

    Public ReadOnly Property OldErrorPath() As String
        Get
            Return m_sOldErrorPath
        End Get
    End Property

    Public Sub SetConcurrentSurveyRasters(ByVal sNewSurveyPath As String, ByVal sOldSurveyPath As String)
        m_sNewSurveyPath = sNewSurveyPath
        m_sOldSurveyPath = sOldSurveyPath
    End Sub

    Public Sub SetConcurrentErrorRasters(ByVal sNewErrorPath As String, ByVal sOldErrorPath As String)
        m_sNewErrorPath = sNewErrorPath
        m_sOldErrorPath = sOldErrorPath
    End Sub

End Class
End Namespace
