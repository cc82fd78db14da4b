Namespace GISCode.SelmeLio

''' <summary>The surfaces that a FIS error calculation can take as inputs.</summary>
Public Enum FISInputTypes
    Slope
    PointDensity
    DistanceFromBreakline
End Enum

''' <summary>The masks by which a change detection budget can be segregated.</summary>
Public Enum BudgetSegregationTypes
    Tier1ChannelUnits
    Tier2ChannelUnits
    Channel
End Enum

''' <summary>Which earlier visit a change detection compares with: the first (t0) or the one before (t-1).</summary>
Public Enum SelmeLioChangeDetectionType
    TZero
    TMinus1
End Enum

End Namespace
