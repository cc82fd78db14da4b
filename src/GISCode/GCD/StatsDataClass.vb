Namespace GISCode.GCD
''' <summary>
''' The totals of a change detection, from its raw and thresholded histograms (the CSV files that
''' UncertaintyAnalysisClass writes): areas and volumes of erosion and deposition, the volume of
''' difference, the net change, their shares, and the error volumes when they are set.
''' </summary>
Public Class StatsDataClass

    ''' <summary>
    ''' Both lists keep the bins as read, so callers can get the rows themselves; the totals are
    ''' worked out once in the constructor and do not follow later changes to these lists.
    ''' </summary>
    Private m_RawHistogram As List(Of Double())
    Private m_ThresholdedHistogram As List(Of Double())
    ''' <summary>
    ''' Four sums each: 0 is the area of erosion, 1 the area of deposition, 2 the volume of erosion
    ''' and 3 the volume of deposition, which are CSV columns 1 to 4 moved down by one.
    ''' </summary>
    Private m_Raw As Double()
    Private m_Thresholded As Double()

    ''' <summary>
    ''' These are public fields and also back the error volume properties, so either route sets the
    ''' same value; both stay 0 until a caller sets them.
    ''' </summary>
    Public m_fErrorVolumeOfErosion As Double
    Public m_fErrorVolumeOfDeposition As Double

    ''' <summary>
    ''' Both files are read and totalled right away. A missing file or a value that does not parse
    ''' throws here, not when a property is read later.
    ''' </summary>
    Public Sub New(ByVal sRawHistogram As String, ByVal sThresholdedHistogram As String)
        m_RawHistogram = ReadHistogram(sRawHistogram)
        m_ThresholdedHistogram = ReadHistogram(sThresholdedHistogram)
        m_Raw = Totals(m_RawHistogram)
        m_Thresholded = Totals(m_ThresholdedHistogram)
    End Sub

    ''' <summary>
    ''' The bins of a histogram: elevation change, area of erosion, area of deposition, volume of
    ''' erosion, volume of deposition.
    ''' </summary>
    Private Shared Function ReadHistogram(ByVal sHistogram As String) As List(Of Double())
        ' Skip(1) drops the header row, and lines without a comma, such as a blank last line, are
        ' dropped too. The values are parsed in the invariant culture, the same culture
        ' WriteHistogram uses to write them. Each row must have at least five values, or Totals
        ' throws.
        Return IO.File.ReadAllLines(sHistogram).Skip(1).Where(Function(sLine) sLine.Contains(",")) _
            .Select(Function(sLine) sLine.Split(","c).Select(Function(sValue) Double.Parse(sValue, Globalization.CultureInfo.InvariantCulture)).ToArray()).ToList()
    End Function

    ''' <summary>The sums of the areas and volumes of erosion and deposition.</summary>
    Private Shared Function Totals(ByVal bins As List(Of Double())) As Double()
        ' Column 0, the elevation change, is left out. For example, the bins {-0.5,2,0,1,0} and
        ' {0.5,0,3,0,1.5} give {2,3,1,1.5}. A histogram with no bins gives four zeros.
        Return Enumerable.Range(1, 4).Select(Function(n) bins.Sum(Function(bin) bin(n))).ToArray()
    End Function

    Public ReadOnly Property RawHistogram() As List(Of Double())
        Get
            Return m_RawHistogram
        End Get
    End Property

    Public ReadOnly Property ThresholdedHistogram() As List(Of Double())
        Get
            Return m_ThresholdedHistogram
        End Get
    End Property

#Region "Areas and volumes"
    Public ReadOnly Property TotalAreaOfErosionRaw() As Double
        Get
            Return m_Raw(0)
        End Get
    End Property

    Public ReadOnly Property TotalAreaOfErosionThresholded() As Double
        Get
            Return m_Thresholded(0)
        End Get
    End Property

    Public ReadOnly Property TotalAreaOfDepositionRaw() As Double
        Get
            Return m_Raw(1)
        End Get
    End Property

    Public ReadOnly Property TotalAreaOfDepositionThresholded() As Double
        Get
            Return m_Thresholded(1)
        End Get
    End Property

    Public ReadOnly Property TotalVolumeOfErosionRaw() As Double
        Get
            Return m_Raw(2)
        End Get
    End Property

    Public ReadOnly Property TotalVolumeOfErosionThresholded() As Double
        Get
            Return m_Thresholded(2)
        End Get
    End Property

    Public ReadOnly Property TotalVolumeOfDepositionRaw() As Double
        Get
            Return m_Raw(3)
        End Get
    End Property

    Public ReadOnly Property TotalVolumeOfDepositionThresholded() As Double
        Get
            Return m_Thresholded(3)
        End Get
    End Property

    ''' <summary>Erosion plus deposition.</summary>
    Public ReadOnly Property TotalRawVolumeOfDifference() As Double
        Get
            ' The histogram volumes are written as magnitudes, so this sum is all the volume that
            ' changed. Erosion 1 and deposition 1.5 give 2.5.
            Return TotalVolumeOfErosionRaw + TotalVolumeOfDepositionRaw
        End Get
    End Property

    Public ReadOnly Property TotalThresholdedVolumeOfDifference() As Double
        Get
            Return TotalVolumeOfErosionThresholded + TotalVolumeOfDepositionThresholded
        End Get
    End Property

    ''' <summary>Deposition minus erosion.</summary>
    Public ReadOnly Property TotalRawNetVolumeDifference() As Double
        Get
            ' A positive value means net deposition. Erosion 1 and deposition 1.5 give 0.5.
            Return TotalVolumeOfDepositionRaw - TotalVolumeOfErosionRaw
        End Get
    End Property

    Public ReadOnly Property TotalThresholdedNetVolumeDifference() As Double
        Get
            Return TotalVolumeOfDepositionThresholded - TotalVolumeOfErosionThresholded
        End Get
    End Property
#End Region

#Region "Shares (fractions of the volume of difference)"
    ''' <summary>
    ''' The shares are fractions, not multiplied by 100. Erosion 1 out of a volume of difference of
    ''' 2.5 gives 0.4.
    ''' </summary>
    Public ReadOnly Property RawPercentErosion() As Double
        Get
            Return Share(TotalVolumeOfErosionRaw, TotalRawVolumeOfDifference)
        End Get
    End Property

    Public ReadOnly Property ThresholdedPercentErosion() As Double
        Get
            Return Share(TotalVolumeOfErosionThresholded, TotalThresholdedVolumeOfDifference)
        End Get
    End Property

    Public ReadOnly Property RawPercentDeposition() As Double
        Get
            Return Share(TotalVolumeOfDepositionRaw, TotalRawVolumeOfDifference)
        End Get
    End Property

    Public ReadOnly Property ThresholdedPercentDeposition() As Double
        Get
            Return Share(TotalVolumeOfDepositionThresholded, TotalThresholdedVolumeOfDifference)
        End Get
    End Property

    ''' <summary>The net change as a share of the volume of difference.</summary>
    Public ReadOnly Property RawPercentImbalance() As Double
        Get
            ' With volumes that are not negative, this falls between -1 and 1. A net change of 0.5
            ' out of 2.5 gives 0.2.
            Return Share(TotalRawNetVolumeDifference, TotalRawVolumeOfDifference)
        End Get
    End Property

    Public ReadOnly Property ThresholdedPercentImbalance() As Double
        Get
            Return Share(TotalThresholdedNetVolumeDifference, TotalThresholdedVolumeOfDifference)
        End Get
    End Property

    ''' <summary>
    ''' A volume of difference of 0, as in a DoD with no change left, gives 0 instead of NaN.
    ''' </summary>
    Private Shared Function Share(ByVal fPart As Double, ByVal fWhole As Double) As Double
        Return If(fWhole = 0, 0, fPart / fWhole)
    End Function
#End Region

#Region "Error volumes"
    ''' <summary>
    ''' The error volumes do not come from the histograms; the caller sets them after the change
    ''' detection.
    ''' </summary>
    Public Property ErrorVolumeOfErosion() As Double
        Get
            Return m_fErrorVolumeOfErosion
        End Get
        Set(ByVal value As Double)
            m_fErrorVolumeOfErosion = value
        End Set
    End Property

    Public Property ErrorVolumeOfDeposition() As Double
        Get
            Return m_fErrorVolumeOfDeposition
        End Get
        Set(ByVal value As Double)
            m_fErrorVolumeOfDeposition = value
        End Set
    End Property

    ''' <summary>The error of the volume of difference: the sum of the two error volumes.</summary>
    Public ReadOnly Property ErrorVolumeOfDifference() As Double
        Get
            ' A plain sum: error volumes of 3 and 4 give 7 here but 5 for the net change.
            Return m_fErrorVolumeOfErosion + m_fErrorVolumeOfDeposition
        End Get
    End Property

    ''' <summary>The error of the net change: the two error volumes added in quadrature.</summary>
    Public ReadOnly Property ErrorNetVolumeOfDifference() As Double
        Get
            ' Error volumes of 3 and 4 give sqrt(9 + 16) = 5.
            Return Math.Sqrt(m_fErrorVolumeOfErosion ^ 2 + m_fErrorVolumeOfDeposition ^ 2)
        End Get
    End Property
#End Region

    ''' <summary>Writes the totals as elements for the console caller's results.</summary>
    Public Sub OutputSelmeLioResults(ByVal xmlResults As Xml.XmlTextWriter)
        ' Only these fourteen values are written; the shares and the two derived error volumes are
        ' not. The elements are written inside whatever element the writer has open.
        For Each item As KeyValuePair(Of String, Double) In New Dictionary(Of String, Double) From { _
            {"area_erosion_raw", TotalAreaOfErosionRaw}, {"area_erosion_thresholded", TotalAreaOfErosionThresholded}, _
            {"area_deposition_raw", TotalAreaOfDepositionRaw}, {"area_deposition_thresholded", TotalAreaOfDepositionThresholded}, _
            {"volume_erosion_raw", TotalVolumeOfErosionRaw}, {"volume_erosion_thresholded", TotalVolumeOfErosionThresholded}, _
            {"volume_deposition_raw", TotalVolumeOfDepositionRaw}, {"volume_deposition_thresholded", TotalVolumeOfDepositionThresholded}, _
            {"volume_difference_raw", TotalRawVolumeOfDifference}, {"volume_difference_thresholded", TotalThresholdedVolumeOfDifference}, _
            {"net_volume_difference_raw", TotalRawNetVolumeDifference}, {"net_volume_difference_thresholded", TotalThresholdedNetVolumeDifference}, _
            {"error_volume_erosion", ErrorVolumeOfErosion}, {"error_volume_deposition", ErrorVolumeOfDeposition}}
            ' The invariant culture writes a '.' decimal point whatever the machine's locale.
            xmlResults.WriteElementString(item.Key, item.Value.ToString(Globalization.CultureInfo.InvariantCulture))
        Next
    End Sub

End Class
End Namespace
