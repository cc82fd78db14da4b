Namespace GISCode.GISDataStructures
''' <summary>
''' A specialized version of the time 0 topo points gesdatabase feature 
''' class that also contains the in and outflow points.
''' </summary>
''' <remarks></remarks>
Public Class TopoPointsWithFlowPoints
    Inherits TopoPoints

#Region "Member Variables"
    ''' <summary>
    ''' The value of the field that contains the inflow point code. 
    ''' This in combination with Description is used to uniquely identify the inflow point
    ''' </summary>
    ''' <remarks></remarks>
    Private m_sInflowPointCode As String

    ''' <summary>
    ''' The value of the field that contains the outflow point code. 
    ''' This in combination with Description is used to uniquely identify the outflow point
    ''' </summary>
    ''' <remarks></remarks>
    Private m_sOutflowPointCode As String
#End Region

#Region "Properties"
    ''' <summary>
    ''' Return the feature geometry representing the inflow point
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property InPoint() As ESRI.ArcGIS.Geometry.IPoint
        Get
            InPoint = Nothing
            Dim lInPts As System.Collections.Generic.List(Of ESRI.ArcGIS.Geometry.IGeometry) = Nothing
            Me.GetPointsWithCode(Me.TopoCodeFieldName, Me.m_sInflowPointCode, lInPts)
            ' TypeOf is False for Nothing, so this also covers GetPointsWithCode leaving the list
            ' unset.
            If TypeOf lInPts Is System.Collections.Generic.List(Of ESRI.ArcGIS.Geometry.IGeometry) Then
                If lInPts.Count > 0 Then
                    ' When several points share the code, only the first one is returned; with
                    ' none, the property stays Nothing.
                    InPoint = CType(lInPts.Item(0), ESRI.ArcGIS.Geometry.IPoint)
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Return the feature geometry representing the outflow point
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OutPoint() As ESRI.ArcGIS.Geometry.IPoint
        Get
            OutPoint = Nothing
            Dim lOutPts As System.Collections.Generic.List(Of ESRI.ArcGIS.Geometry.IGeometry) = Nothing
            Me.GetPointsWithCode(Me.TopoCodeFieldName, Me.m_sOutflowPointCode, lOutPts)
            If TypeOf lOutPts Is System.Collections.Generic.List(Of ESRI.ArcGIS.Geometry.IGeometry) Then
                If lOutPts.Count > 0 Then
                    OutPoint = CType(lOutPts.Item(0), ESRI.ArcGIS.Geometry.IPoint)
                End If
            End If
        End Get
    End Property

#End Region

    ''' <summary>
    ''' A full load of the class
    ''' </summary>
    ''' <param name="sFullPath"></param>
    ''' <param name="sTopoCodeFieldName"></param>
    ''' <param name="sBankfullPointCode"></param>
    ''' <param name="sTopOfBankPointCode"></param>
    ''' <param name="sInFlowPointCode"></param>
    ''' <param name="sOutFlowPointCode"></param>
    ''' <remarks></remarks>
    Sub New(ByVal sFullPath As String, ByVal sTopoCodeFieldName As String, _
                        ByVal sBankfullPointCode As String, ByVal sTopOfBankPointCode As String, _
                        ByVal sInFlowPointCode As String, ByVal sOutFlowPointCode As String, _
                        ByVal nMinBFPoints As Integer, ByVal nMinTopOfBankPoints As Integer, ByVal nMinDesiredBankPoints As Integer)
        ' The base constructor runs outside the Try, so its exceptions propagate without the data
        ' path and flow codes attached below.
        MyBase.New(sFullPath, sTopoCodeFieldName, sBankfullPointCode, sTopOfBankPointCode, nMinBFPoints, nMinTopOfBankPoints, nMinDesiredBankPoints)
        Try
            ' Both codes must be non-empty because they are later used to look up exactly one
            ' feature each.
            If String.IsNullOrEmpty(sInFlowPointCode) Then Throw New System.Exception("The inlow point code is null or empty")
            If String.IsNullOrEmpty(sOutFlowPointCode) Then Throw New System.Exception("The outflow point code is null or empty")

            Me.m_sInflowPointCode = sInFlowPointCode
            Me.m_sOutflowPointCode = sOutFlowPointCode
        Catch ex As System.Exception
            ex.Data.Add("Data path", sFullPath)
            ex.Data.Add("sInflowCode", sInFlowPointCode)
            ex.Data.Add("sOutFlowCode", sOutFlowPointCode)
            ' A bare Throw rethrows the same exception and keeps its original stack trace.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This is the most generic constructor that can be used when there is only 1 dataset
    ''' that will be used and that those datasets are not DEM data
    ''' </summary>
    ''' <param name="sFullPath"></param>
    ''' <remarks></remarks>
    Sub New(ByVal sFullPath As String)
        ' Uses field "Description" and codes BF, TB, IN and OUT, with minimums 3 bankfull, 1
        ' top-of-bank and 20 desired bank points.
        Me.New(sFullPath, "Description", "BF", "TB", "IN", "OUT", 3, 1, 20)
    End Sub

#Region " Validation "
    ''' <summary>
    ''' Check that the topo points and flow points are all found there satisfies the error conditions
    ''' </summary>
    ''' <param name="lerrors"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Overloads Function Validate(ByRef lerrors As System.Collections.Generic.List(Of ErrorHandling.GISException), ByVal gDEM As Raster) As Boolean
        ' Counting errors before the base check lets the result reflect errors added by either the
        ' base or this method, but not errors already in the list.
        Dim nErrors As Integer = lerrors.Count
        MyBase.Validate(lerrors, gDEM)

        Try
            ' Each check throws on its first failure, so a bad inflow point skips the outflow
            ' check and the elevation comparison. The comparison therefore only runs when both
            ' points exist exactly once.
            ValidateFlowPoint(gDEM, Me.m_sInflowPointCode)
            ValidateFlowPoint(gDEM, Me.m_sOutflowPointCode)

            Dim pInPoint As ESRI.ArcGIS.Geometry.IPoint = Me.InPoint()
            Dim pOutPoint As ESRI.ArcGIS.Geometry.IPoint = Me.OutPoint()
            ''** Specific topo pooint checks
            '** Check that the inflow and outlow points are at close to the same elevationw
            If pInPoint.Z < pOutPoint.Z Then
                ' The warning is thrown so the catch below records it, which also makes Validate
                ' return False.
                Dim gisError As New ErrorHandling.GISException(ErrorHandling.GISException.ErrorTypes.Warning, "The inflow point is at a lower elevation than the outflow point", "Check the locations of the in and outflow points. Ensure one or both are not directly located in pools or riffles that might affect their elevations")
                ' For example, 1234.567 is shown as "1,234.57".
                gisError.Data.Add("In flow elevation", pInPoint.Z.ToString("#,##0.##"))
                gisError.Data.Add("Out flow elevation", pOutPoint.Z.ToString("#,##0.##"))
                Throw gisError
            End If
        Catch ex As ErrorHandling.GISException
            ex.Data.Add("Feature Class", Me.FullPath)
            ex.Data.Add("sInflowCode", Me.m_sInflowPointCode)
            ex.Data.Add("sOutflowCode", Me.m_sOutflowPointCode)

            lerrors.Add(ex)
        End Try

        ' True only when no entry was added during this call.
        Return (lerrors.Count <= nErrors)
    End Function

    Public Sub ValidateFlowPoint(ByVal gDEM As Raster, ByVal sFlowCode As String)
        ''Check that there is a record in the feature class with the appropriate value
        Dim lFlowPoints As System.Collections.Generic.List(Of ESRI.ArcGIS.Geometry.IGeometry) = Nothing
        Dim nFlowPtCount As Integer = Me.GetPointsWithCode(Me.TopoCodeFieldName, sFlowCode, lFlowPoints)
        ' Zero matches and duplicates are both critical, because the flow point must be unique.
        If nFlowPtCount <> 1 Then
            Dim gisError As New ErrorHandling.GISException(ErrorHandling.GISException.ErrorTypes.CriticalError, "Incorrect number of " & sFlowCode & " flow points. Expected exactly 1", "")
            gisError.Data.Add("flow point code", sFlowCode)
            gisError.Data.Add("flow point count", nFlowPtCount)
            Throw gisError
        End If

        ''Validate there is a good Z value on the DEM at this point
        Dim pFlowPoint As ESRI.ArcGIS.Geometry.IPoint = CType(lFlowPoints.Item(0), ESRI.ArcGIS.Geometry.IPoint)
        Dim dVal As Double = 0.0#
        If gDEM.GetValueAtPoint(pFlowPoint, dVal) Then
            ' A negative value is treated as off the DEM extent, while an elevation of exactly
            ' zero passes.
            If dVal < 0.0 Then
                '' the point is not on the DEM extent
                Dim gisError As New ErrorHandling.GISException(ErrorHandling.GISException.ErrorTypes.CriticalError, "The " & sFlowCode & " flow topo point has a negative elevation", "Edit the topo points feature class and move the flow point onto the DEM data extent")
                gisError.Data.Add("flow point code", sFlowCode)
                gisError.Data.Add("X", pFlowPoint.X.ToString)
                gisError.Data.Add("Y", pFlowPoint.Y.ToString)
                gisError.Data.Add("Value", dVal.ToString)
                Throw gisError
            End If
        Else
            '' the point is not on the DEM extent
            Dim gisError As New ErrorHandling.GISException(ErrorHandling.GISException.ErrorTypes.CriticalError, "The " & sFlowCode & " flow topo point location has no value on the DEM", "Edit the topo points feature class and move the flow point onto the DEM data extent")
            gisError.Data.Add("flow point code", sFlowCode)
            gisError.Data.Add("X", pFlowPoint.X.ToString)
            gisError.Data.Add("Y", pFlowPoint.Y.ToString)
            Throw gisError
        End If
    End Sub
#End Region

End Class
End Namespace
