Imports ESRI.ArcGIS.Geometry

Namespace GISCode.GISDataStructures
''' <summary>
''' A point feature class of topographic survey points, each coded in a field (for example
''' bankfull "BF" and top of bank "TB" points).
''' </summary>
Public Class TopoPoints
    Inherits VectorDataSource

    ''' <summary>
    ''' New checks that the field name and both codes are non-empty. The three minimum counts are
    ''' stored as given.
    ''' </summary>
    Private m_sTopoCodeFieldName As String
    Private m_sBankfullPointCode As String
    Private m_sTopOfBankPointCode As String
    Private m_nMinBFPoints As Integer
    Private m_nMinTopOfBankPoints As Integer
    Private m_nMinDesiredBankPoints As Integer

    Public Sub New(ByVal sFullPath As String, ByVal sTopoCodeFieldName As String, _
                   ByVal sBankfullPointCode As String, ByVal sTopOfBankPointCode As String, _
                   ByVal nMinBFPoints As Integer, ByVal nMinTopOfBankPoints As Integer, ByVal nMinDesiredBankPoints As Integer)
        MyBase.New(sFullPath)
        If String.IsNullOrEmpty(sTopoCodeFieldName) Then Throw New Exception("The topo code field name is null or empty")
        If String.IsNullOrEmpty(sBankfullPointCode) Then Throw New Exception("The bankfull point code is null or empty")
        If String.IsNullOrEmpty(sTopOfBankPointCode) Then Throw New Exception("The top of bank point code is null or empty")
        m_sTopoCodeFieldName = sTopoCodeFieldName
        m_sBankfullPointCode = sBankfullPointCode
        m_sTopOfBankPointCode = sTopOfBankPointCode
        m_nMinBFPoints = nMinBFPoints
        m_nMinTopOfBankPoints = nMinTopOfBankPoints
        m_nMinDesiredBankPoints = nMinDesiredBankPoints
    End Sub

    Public ReadOnly Property TopoCodeFieldName() As String
        Get
            Return m_sTopoCodeFieldName
        End Get
    End Property

    ''' <summary>
    ''' Adds to lPoints (made when Nothing) the geometry of each point whose field holds the code,
    ''' and returns how many there are.
    ''' </summary>
    Public Function GetPointsWithCode(ByVal sFieldName As String, ByVal sCode As String, ByRef lPoints As List(Of IGeometry)) As Integer
        ' Because lPoints is ByRef, a caller passing Nothing gets a new list. Validate passes the
        ' literal Nothing and uses only the returned count.
        If lPoints Is Nothing Then lPoints = New List(Of IGeometry)
        Dim nField As Integer = FindField(sFieldName)
        ' A negative index from FindField is treated as a missing field and raised as a critical
        ' GISException, which Validate records.
        If nField < 0 Then
            Dim ex As New ErrorHandling.GISException(ErrorHandling.GISException.ErrorTypes.CriticalError, "The topo points have no " & sFieldName & " field", "Add the field that holds the point codes to the topo points feature class")
            Throw ex
        End If
        Dim nCount As Integer = 0
        ' A search with no filter visits every feature. With recycling False, each feature is a
        ' separate object, so the Shape kept in lPoints stays valid after the cursor moves on.
        Dim pCursor As ESRI.ArcGIS.Geodatabase.IFeatureCursor = FeatureClass.Search(Nothing, False)
        Dim pFeature As ESRI.ArcGIS.Geodatabase.IFeature = pCursor.NextFeature
        Do Until pFeature Is Nothing
            ' The match ignores case. Convert.ToString turns a DBNull field into an empty string,
            ' which never equals a code because New rejects empty codes.
            If String.Compare(Convert.ToString(pFeature.Value(nField)), sCode, True) = 0 Then
                lPoints.Add(pFeature.Shape)
                nCount += 1
            End If
            pFeature = pCursor.NextFeature
        Loop
        Return nCount
    End Function

    ''' <summary>
    ''' Checks that there are enough bankfull and top of bank points: too few of either is a
    ''' critical error, fewer of both together than desired is a warning. Returns True when no
    ''' error was added.
    ''' </summary>
    Public Function Validate(ByRef lErrors As List(Of ErrorHandling.GISException), ByVal gDEM As Raster) As Boolean
        ' The starting count makes the result depend only on entries added by this call.
        Dim nErrors As Integer = lErrors.Count
        Try
            Dim nBF As Integer = GetPointsWithCode(m_sTopoCodeFieldName, m_sBankfullPointCode, Nothing)
            Dim nTB As Integer = GetPointsWithCode(m_sTopoCodeFieldName, m_sTopOfBankPointCode, Nothing)
            ' For example, with minimums of 3 bankfull, 3 top-of-bank and 10 desired points,
            ' finding 4 BF and 2 TB adds a critical top-of-bank error and a warning (6 < 10), so
            ' Validate returns False.
            If nBF < m_nMinBFPoints Then
                lErrors.Add(CountError(ErrorHandling.GISException.ErrorTypes.CriticalError, "bankfull", m_sBankfullPointCode, nBF, m_nMinBFPoints))
            End If
            If nTB < m_nMinTopOfBankPoints Then
                lErrors.Add(CountError(ErrorHandling.GISException.ErrorTypes.CriticalError, "top of bank", m_sTopOfBankPointCode, nTB, m_nMinTopOfBankPoints))
            End If
            If nBF + nTB < m_nMinDesiredBankPoints Then
                lErrors.Add(CountError(ErrorHandling.GISException.ErrorTypes.Warning, "bank", m_sBankfullPointCode & " and " & m_sTopOfBankPointCode, nBF + nTB, m_nMinDesiredBankPoints))
            End If
        Catch ex As ErrorHandling.GISException
            ' Only GISException, such as a missing code field, is recorded here; any other
            ' exception propagates to the caller.
            lErrors.Add(ex)
        End Try
        ' A warning also raises the count, so Validate returns False for warnings as well as for
        ' critical errors.
        Return (lErrors.Count <= nErrors)
    End Function

    Private Function CountError(ByVal eType As ErrorHandling.GISException.ErrorTypes, ByVal sKind As String, ByVal sCode As String, ByVal nCount As Integer, ByVal nMinimum As Integer) As ErrorHandling.GISException
        ' For example, this produces "Too few bankfull points: 2 found, at least 3 expected", with
        ' the feature class path and code attached in Data.
        Dim ex As New ErrorHandling.GISException(eType, "Too few " & sKind & " points: " & nCount & " found, at least " & nMinimum & " expected", "Add " & sCode & " points to the topo points feature class")
        ex.Data.Add("Feature Class", FullPath)
        ex.Data.Add("Point code", sCode)
        Return ex
    End Function

End Class
End Namespace
