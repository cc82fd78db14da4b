Imports GCDPluggin.GISCode.GISDataStructures

Namespace GISCode.GCD
''' <summary>
''' The error of the volumes of a thresholded DoD: the propagated error of each cell with change,
''' times the cell area, summed over erosion and over deposition.
''' </summary>
Public Class VolumetricError

    Private m_fErosion As Double
    Private m_fDeposition As Double

    Public Sub New(ByVal sThresholdedDoD As String, ByVal sPropagatedError As String, ByVal fCellSize As Double)
        Dim dod As Double() = New Raster(sThresholdedDoD).ReadValues()
        Dim errors As Double() = New Raster(sPropagatedError).ReadValues()
        For i As Integer = 0 To dod.Length - 1
            If Double.IsNaN(dod(i)) OrElse Double.IsNaN(errors(i)) Then Continue For
            If dod(i) < 0 Then m_fErosion += errors(i) * fCellSize * fCellSize
            If dod(i) > 0 Then m_fDeposition += errors(i) * fCellSize * fCellSize
        Next
    End Sub

    Public ReadOnly Property PMTotalVolumeOfErosion() As Double
        Get
            Return m_fErosion
        End Get
    End Property

    Public ReadOnly Property PMTotalVolumeOfDeposition() As Double
        Get
            Return m_fDeposition
        End Get
    End Property

End Class
End Namespace
