Namespace GISCode.GCD
''' <summary>
''' The totals of a change detection, from its raw and thresholded histograms (the CSV files that
''' UncertaintyAnalysisClass writes): areas and volumes of erosion and deposition, the volume of
''' difference, the net change, their shares, and the error volumes when they are set.
''' </summary>
Public Class StatsDataClass

    Private m_Raw As Double()
    Private m_Thresholded As Double()

    Public m_fErrorVolumeOfErosion As Double
    Public m_fErrorVolumeOfDeposition As Double

    Public Sub New(ByVal sRawHistogram As String, ByVal sThresholdedHistogram As String)
        m_Raw = ReadTotals(sRawHistogram)
        m_Thresholded = ReadTotals(sThresholdedHistogram)
    End Sub

    ''' <summary>The sums of the columns Area Erosion, Area Deposition, Volume Erosion, Volume Deposition.</summary>
    Private Shared Function ReadTotals(ByVal sHistogram As String) As Double()
        Dim totals(3) As Double
        For Each sLine As String In IO.File.ReadAllLines(sHistogram).Skip(1)
            Dim sValues As String() = sLine.Split(","c)
            For n As Integer = 0 To 3
                totals(n) += Double.Parse(sValues(n + 1), Globalization.CultureInfo.InvariantCulture)
            Next
        Next
        Return totals
    End Function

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
            Return Share(TotalRawNetVolumeDifference, TotalRawVolumeOfDifference)
        End Get
    End Property

    Public ReadOnly Property ThresholdedPercentImbalance() As Double
        Get
            Return Share(TotalThresholdedNetVolumeDifference, TotalThresholdedVolumeOfDifference)
        End Get
    End Property

    Private Shared Function Share(ByVal fPart As Double, ByVal fWhole As Double) As Double
        Return If(fWhole = 0, 0, fPart / fWhole)
    End Function
#End Region

#Region "Error volumes"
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
            Return m_fErrorVolumeOfErosion + m_fErrorVolumeOfDeposition
        End Get
    End Property

    ''' <summary>The error of the net change: the two error volumes added in quadrature.</summary>
    Public ReadOnly Property ErrorNetVolumeOfDifference() As Double
        Get
            Return Math.Sqrt(m_fErrorVolumeOfErosion ^ 2 + m_fErrorVolumeOfDeposition ^ 2)
        End Get
    End Property
#End Region

End Class
End Namespace
