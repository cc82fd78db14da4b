Imports GCDPluggin.GISCode.GISDataStructures

Namespace GISCode.GCD
''' <summary>
''' Change detection between two concurrent DEMs: the raw DEM of difference (new minus old) and a
''' DoD thresholded by a minimum level of detection, by the propagated error sqrt(e_new^2 + e_old^2)
''' or by the probability that the change is real, each with histograms of the raw and thresholded
''' change (area and volume of erosion and deposition by elevation change bin) as CSV files.
''' </summary>
Public Class UncertaintyAnalysisClass

    Public newSurvey As String
    Public oldSurvey As String
    Public newError As String
    Public oldError As String

    ''' <summary>The confidence that a change must reach to be kept by the probabilistic threshold.</summary>
    Public m_fProbability As Double = 0.95
    ''' <summary>Whether the probability is updated by the spatial coherence of the change.</summary>
    Public m_bBaysian As Boolean
    ''' <summary>The width, in cells, of the spatial coherence window.</summary>
    Public filterSize As Integer

    Public RawHist As String
    Public ProbabilityHist As String
    Public m_sDoDRasterRaw As String
    Public m_sDoDRasterThresholded As String

    Private Const NumberOfBins As Integer = 100

    ''' <summary>
    ''' Keeps the change whose size is above the threshold; writes the raw and thresholded DoDs and
    ''' their histograms (RawHist, ProbabilityHist).
    ''' </summary>
    Public Sub CalculateMinLoDDoD(ByVal fThreshold As Double)
        Dim gNew As RasterGDAL = Nothing
        Dim raw As Double() = RawDoD(newSurvey, oldSurvey, gNew)
        Dim thresholded As Double() = raw.Select(Function(dz) If(Math.Abs(dz) > fThreshold, dz, Double.NaN)).ToArray()
        RasterGDAL.Create(m_sDoDRasterRaw, gNew, raw)
        RasterGDAL.Create(m_sDoDRasterThresholded, gNew, thresholded)
        WriteHistograms(raw, thresholded, gNew.CellSize, RawHist, ProbabilityHist)
    End Sub

    ''' <summary>
    ''' Keeps the change whose size is above the error propagated from the two error surfaces;
    ''' writes the thresholded DoD, the propagated error and the two histograms.
    ''' </summary>
    Public Sub CalculatePropogatedDoD(ByVal sNewSurvey As String, ByVal sOldSurvey As String, ByVal sNewError As String, ByVal sOldError As String, _
                                      ByVal sThresholdedDoD As String, ByVal sPropagatedError As String, ByVal sRawHistogram As String, ByVal sThresholdedHistogram As String)
        Dim gNew As RasterGDAL = Nothing
        Dim raw As Double() = RawDoD(sNewSurvey, sOldSurvey, gNew)
        Dim propagated As Double() = PropagatedError(sNewError, sOldError, gNew)
        Dim thresholded(raw.Length - 1) As Double
        For i As Integer = 0 To raw.Length - 1
            thresholded(i) = If(Math.Abs(raw(i)) > propagated(i), raw(i), Double.NaN)
        Next
        RasterGDAL.Create(sPropagatedError, gNew, propagated)
        RasterGDAL.Create(sThresholdedDoD, gNew, thresholded)
        WriteHistograms(raw, thresholded, gNew.CellSize, sRawHistogram, sThresholdedHistogram)
    End Sub

    ''' <summary>
    ''' Keeps the change whose probability of being real (updated by its spatial coherence when
    ''' m_bBaysian is set) reaches m_fProbability; writes the raw and thresholded DoDs and the histograms.
    ''' </summary>
    Public Sub CalculateProbabilityDoD()
        Dim gNew As RasterGDAL = Nothing
        Dim raw As Double() = RawDoD(newSurvey, oldSurvey, gNew)
        Dim propagated As Double() = PropagatedError(newError, oldError, gNew)
        Dim probability(raw.Length - 1) As Double
        For i As Integer = 0 To raw.Length - 1
            probability(i) = ProbabilityOfChange(raw(i), propagated(i))
        Next
        If m_bBaysian Then probability = UpdateBySpatialCoherence(probability, raw, gNew.Columns, filterSize)

        Dim thresholded(raw.Length - 1) As Double
        For i As Integer = 0 To raw.Length - 1
            thresholded(i) = If(probability(i) >= m_fProbability, raw(i), Double.NaN)
        Next
        RasterGDAL.Create(m_sDoDRasterRaw, gNew, raw)
        RasterGDAL.Create(m_sDoDRasterThresholded, gNew, thresholded)
        WriteHistograms(raw, thresholded, gNew.CellSize, RawHist, ProbabilityHist)
    End Sub

    ''' <summary>
    ''' The probability that a change dz is real when its error is normal with standard deviation
    ''' fError: P(|Z| &lt; t) for t = |dz| / fError. NaN where either is NoData.
    ''' </summary>
    Public Shared Function ProbabilityOfChange(ByVal dz As Double, ByVal fError As Double) As Double
        If Double.IsNaN(dz) OrElse Double.IsNaN(fError) Then Return Double.NaN
        If fError = 0 Then Return If(dz = 0, 0, 1)
        Return Erf(Math.Abs(dz) / fError / Math.Sqrt(2))
    End Function

    ''' <summary>The error function (Abramowitz and Stegun 7.1.26; error below 1.5e-7), for x &gt;= 0.</summary>
    Private Shared Function Erf(ByVal x As Double) As Double
        Dim t As Double = 1 / (1 + 0.3275911 * x)
        Dim poly As Double = t * (0.254829592 + t * (-0.284496736 + t * (1.421413741 + t * (-1.453152027 + t * 1.061405429))))
        Return 1 - poly * Math.Exp(-x * x)
    End Function

    ''' <summary>
    ''' Bayes' update of each cell's probability by the share s of like-signed change among the
    ''' cells with data in the window around it: p s / (p s + (1 - p)(1 - s)).
    ''' </summary>
    Public Shared Function UpdateBySpatialCoherence(ByVal probability As Double(), ByVal raw As Double(), ByVal nColumns As Integer, ByVal nFilterSize As Integer) As Double()
        Dim nRows As Integer = raw.Length \ nColumns
        Dim nHalf As Integer = nFilterSize \ 2
        Dim updated(raw.Length - 1) As Double
        For r As Integer = 0 To nRows - 1
            For c As Integer = 0 To nColumns - 1
                Dim i As Integer = r * nColumns + c
                updated(i) = probability(i)
                If Double.IsNaN(raw(i)) OrElse raw(i) = 0 Then Continue For
                Dim nLike As Integer = 0, nCells As Integer = 0
                For wr As Integer = Math.Max(0, r - nHalf) To Math.Min(nRows - 1, r + nHalf)
                    For wc As Integer = Math.Max(0, c - nHalf) To Math.Min(nColumns - 1, c + nHalf)
                        Dim dz As Double = raw(wr * nColumns + wc)
                        If Double.IsNaN(dz) Then Continue For
                        nCells += 1
                        If Math.Sign(dz) = Math.Sign(raw(i)) Then nLike += 1
                    Next
                Next
                Dim s As Double = nLike / nCells
                Dim p As Double = probability(i)
                Dim fDenominator As Double = p * s + (1 - p) * (1 - s)
                If fDenominator > 0 Then updated(i) = p * s / fDenominator
            Next
        Next
        Return updated
    End Function

    ''' <summary>New minus old, cell by cell; NaN where either has no data. The rasters must be concurrent.</summary>
    Private Shared Function RawDoD(ByVal sNewSurvey As String, ByVal sOldSurvey As String, ByRef gNew As RasterGDAL) As Double()
        gNew = New RasterGDAL(sNewSurvey, -1, "")
        Dim gOld As New RasterGDAL(sOldSurvey, -1, "")
        CheckConcurrent(gNew, gOld)
        Dim newValues As Double() = gNew.ReadValues()
        Dim oldValues As Double() = gOld.ReadValues()
        Return newValues.Select(Function(z, i) z - oldValues(i)).ToArray()
    End Function

    ''' <summary>sqrt(e_new^2 + e_old^2), cell by cell.</summary>
    Private Shared Function PropagatedError(ByVal sNewError As String, ByVal sOldError As String, ByVal gNew As RasterGDAL) As Double()
        Dim gNewError As New RasterGDAL(sNewError, -1, "")
        Dim gOldError As New RasterGDAL(sOldError, -1, "")
        CheckConcurrent(gNew, gNewError)
        CheckConcurrent(gNew, gOldError)
        Dim newValues As Double() = gNewError.ReadValues()
        Dim oldValues As Double() = gOldError.ReadValues()
        Return newValues.Select(Function(e, i) Math.Sqrt(e * e + oldValues(i) * oldValues(i))).ToArray()
    End Function

    Private Shared Sub CheckConcurrent(ByVal gRaster As RasterGDAL, ByVal gOther As RasterGDAL)
        If Not gRaster.IsConcurrent(gOther) Then
            Dim ex As New Exception("The rasters of the change detection are not concurrent.")
            ex.Data("Raster") = gRaster.FullPath
            ex.Data("Other raster") = gOther.FullPath
            Throw ex
        End If
    End Sub

    ''' <summary>
    ''' Writes the histograms of the raw and thresholded change on the same bins: NumberOfBins bins
    ''' spread evenly over +/- the largest raw change; for each, the area and volume of erosion
    ''' (change below 0) and of deposition (above 0).
    ''' </summary>
    Private Shared Sub WriteHistograms(ByVal raw As Double(), ByVal thresholded As Double(), ByVal fCellSize As Double, ByVal sRawHistogram As String, ByVal sThresholdedHistogram As String)
        Dim fMax As Double = raw.Where(Function(dz) Not Double.IsNaN(dz)).Select(Function(dz) Math.Abs(dz)).DefaultIfEmpty(0).Max()
        If fMax = 0 Then fMax = 1
        Dim fBinWidth As Double = 2 * fMax / NumberOfBins
        WriteHistogram(raw, fCellSize, fMax, fBinWidth, sRawHistogram)
        WriteHistogram(thresholded, fCellSize, fMax, fBinWidth, sThresholdedHistogram)
    End Sub

    Private Shared Sub WriteHistogram(ByVal values As Double(), ByVal fCellSize As Double, ByVal fMax As Double, ByVal fBinWidth As Double, ByVal sPath As String)
        Dim fCellArea As Double = fCellSize * fCellSize
        Dim bins(NumberOfBins - 1, 3) As Double
        For Each dz As Double In values
            If Double.IsNaN(dz) OrElse dz = 0 Then Continue For
            Dim nBin As Integer = Math.Min(NumberOfBins - 1, CInt(Math.Floor((dz + fMax) / fBinWidth)))
            Dim nColumn As Integer = If(dz < 0, 0, 1)
            bins(nBin, nColumn) += fCellArea
            bins(nBin, nColumn + 2) += Math.Abs(dz) * fCellArea
        Next
        Using sw As New IO.StreamWriter(sPath)
            sw.WriteLine("Elevation Change,Area Erosion,Area Deposition,Volume Erosion,Volume Deposition")
            For n As Integer = 0 To NumberOfBins - 1
                sw.WriteLine(String.Join(",", New Double() {-fMax + (n + 0.5) * fBinWidth, bins(n, 0), bins(n, 1), bins(n, 2), bins(n, 3)}.Select(Function(f) f.ToString(Globalization.CultureInfo.InvariantCulture))))
            Next
        End Using
    End Sub

End Class
End Namespace
