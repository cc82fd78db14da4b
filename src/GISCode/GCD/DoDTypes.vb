Namespace GISCode.GCD
''' <summary>
''' How a DEM of difference is thresholded: by a minimum level of detection, by the error propagated
''' from the two surveys' error surfaces, or by the probability that the change is real.
''' </summary>
Public Enum DoDTypes
    MinimumLevelofDetection
    PropagatedError
    Probablistic
End Enum
End Namespace
