Imports GCDPluggin.GISCode.GISDataStructures
Namespace GISCode.GCD.Concurrency
Public Class ConcurrencyManager

#Region "Methods"
    Public Shared Sub CreateOrthogonalityCellResolutionAndExtent(ByRef CellResolution As Double, ByRef ExtentLeft As Double, ByRef ExtentBottom As Double, ByRef ExtentRight As Double, ByRef ExtentTop As Double)
        'get an orthogonal resolution (based on the min resolution)
        'and an extent that 
        'completly encloses the input extent and
        'has edges on the new grid
        Dim ResolutionNoFloatingError As Double
        ' The size is rounded to three decimals and the counts below divide by that rounded size,
        ' so edges are the rounded size times a whole count. A zero size gives non-finite edges.
        ResolutionNoFloatingError = Math.Round(CellResolution, 3)

        'now make the extent orthogonal to the new resolution
        Dim leftGridLine As Double
        Dim rightGridLine As Double
        Dim lowerGridLine As Double
        Dim UpperGridLine As Double
        Dim count As Double


        'the left and lower line should be snap to the grid line
        'at a gridline that denotes a cells edges, not its center
        count = ExtentLeft / ResolutionNoFloatingError
        ' Left and bottom round down and right and top round up, so the snapped extent never
        ' shrinks the input. Worked example with cell size 2: left 103.7 gives count 51.85,
        ' floored to 51, so the edge is 102. Right 250.3 gives 125.15, ceiled to 126, so the edge
        ' is 252.
        Dim roundedLeftCount As Double = Math.Floor(count)
        ' Edges are whole multiples of the size counted from zero, so any two rasters snapped with
        ' the same size share gridlines.
        leftGridLine = roundedLeftCount * ResolutionNoFloatingError

        count = ExtentRight / ResolutionNoFloatingError
        Dim roundedRightCount As Double = Math.Ceiling(count)
        rightGridLine = roundedRightCount * ResolutionNoFloatingError

        'for the top and Right line
        'then the extent should enclose the lines
        'without actually falling on it
        count = ExtentTop / ResolutionNoFloatingError
        Dim roundedTopCount As Double = Math.Ceiling(count)
        UpperGridLine = roundedTopCount * ResolutionNoFloatingError

        count = ExtentBottom / ResolutionNoFloatingError
        Dim roundedBottomCount As Double = Math.Floor(count)
        lowerGridLine = roundedBottomCount * ResolutionNoFloatingError

        'now set the return variables
        CellResolution = ResolutionNoFloatingError
        ExtentLeft = leftGridLine
        ExtentBottom = lowerGridLine
        ExtentRight = rightGridLine
        ExtentTop = UpperGridLine
    End Sub
    Public Shared Sub CreateConcurrentAndOrthogonalRasters(ByVal gRaster1 As Raster, ByVal gRaster2 As Raster, ByVal outRaster1 As String, ByVal outRaster2 As String)
        Dim rasterCellSize As Double
        Dim leftGridLine As Double, lowerGridLine As Double, rightGridLine As Double, UpperGridLine As Double
        Dim extentString As String
        Dim tempString As String
        Dim cellSize, cellSize2 As Double
        Dim extentLeft, extentLeft2 As Double
        Dim extentRight, extentRight2 As Double
        Dim extentTop, extentTop2 As Double
        Dim extentBottom, extentBottom2 As Double

        gRaster1.GetRasterProperties(cellSize, extentLeft, extentBottom, extentRight, extentTop, -1)
        gRaster2.GetRasterProperties(cellSize2, extentLeft2, extentBottom2, extentRight2, extentTop2, -1)

        'get the cell resolution, which is just the maximum of the two rasters
        rasterCellSize = Math.Max(cellSize, cellSize2)

        'get the extent, it should be the inner most or minimum extent
        leftGridLine = Math.Max(extentLeft, extentLeft2)
        lowerGridLine = Math.Max(extentBottom, extentBottom2)
        rightGridLine = Math.Min(extentRight, extentRight2)
        UpperGridLine = Math.Min(extentTop, extentTop2)

        'get a orthogonal resolution (based on the min resolution)
        'and an extent that is snapped to the same gridlines for both rasters
        CreateOrthogonalityCellResolutionAndExtent(rasterCellSize, leftGridLine, lowerGridLine, rightGridLine, UpperGridLine)

        'create the extent string
        extentString = leftGridLine & " " & lowerGridLine & " " & rightGridLine & " " & UpperGridLine
        'create the new rasters
        tempString = """" & gRaster1.FullPath & """"
        ' Both outputs get the same extent string and cell size, so they line up cell for cell.
        ' The path is quoted so it reaches the calculator as one term.
        GCDPluggin.GISCode.GP.SpatialAnalyst.SpatialAnalyst.Raster_Calculator(tempString, outRaster1, extentString, rasterCellSize)
        'old survey
        tempString = """" & gRaster2.FullPath & """"
        GCDPluggin.GISCode.GP.SpatialAnalyst.SpatialAnalyst.Raster_Calculator(tempString, outRaster2, extentString, rasterCellSize)
    End Sub

    Public Shared Sub CreateConcurrentRastersForChangeDetection(ByRef inputParameters As ChangeDetectionInput)
        Dim outNewSurveyTemp As String = WorkspaceManager.GetTempRaster("ConNewDEM")
        Dim outOldSurveyTemp As String = WorkspaceManager.GetTempRaster("ConOldDEM")
        Try
            'Make the rasters concurrent
            Dim gNewRaster As New GCDPluggin.GISCode.GISDataStructures.RasterGDAL(inputParameters.NewSurveyPath, -1, "")
            Dim gOldRaster As New GCDPluggin.GISCode.GISDataStructures.RasterGDAL(inputParameters.OldSurveyPath, -1, "")
            ' Resampling happens only when the surveys are not already concurrent. Otherwise the
            ' input parameters are left unchanged.
            If gNewRaster.IsConcurrent(gOldRaster) = False Then

                'make new and old surveys concurrent

                CreateConcurrentAndOrthogonalRasters(gNewRaster, gOldRaster, outNewSurveyTemp, outOldSurveyTemp)
                ' This runs only after both concurrent surveys have been written.
                inputParameters.SetConcurrentSurveyRasters(outNewSurveyTemp, outOldSurveyTemp)

                'create a new error input parameter
                'create the error structure if applicable, if not then ignore the error
                If (inputParameters.NewErrorPath <> "" And inputParameters.OldErrorPath <> "") Then
                    Dim outNewErrorTemp As String = WorkspaceManager.GetTempRaster("ConNewError")
                    Dim outOldErrorTemp As String = WorkspaceManager.GetTempRaster("ConOldError")
                    Dim tmpRasterString As String


                    'make the error rasters concurrint but not necassartely orthogonal
                    Dim gConcurrentRaster As New GCDPluggin.GISCode.GISDataStructures.RasterGDAL(outNewSurveyTemp, -1, "")
                    tmpRasterString = """" & inputParameters.NewErrorPath & """"
                    GCDPluggin.GISCode.GP.SpatialAnalyst.SpatialAnalyst.Raster_Calculator(tmpRasterString, outNewErrorTemp, gConcurrentRaster.ExtentAsString, gConcurrentRaster.CellSize)

                    tmpRasterString = """" & inputParameters.OldErrorPath & """"
                    GCDPluggin.GISCode.GP.SpatialAnalyst.SpatialAnalyst.Raster_Calculator(tmpRasterString, outOldErrorTemp, gConcurrentRaster.ExtentAsString, gConcurrentRaster.CellSize)

                    inputParameters.SetConcurrentErrorRasters(outNewErrorTemp, outOldErrorTemp)

                End If

            End If


        Catch ex As Exception
            ' The message is attached to the exception for the UI before it is rethrown.
            ex.Data("UIMessage") = "An error occured while trying to create concurrent rasters"
            Throw ex
        End Try
    End Sub
#End Region
End Class
End Namespace
