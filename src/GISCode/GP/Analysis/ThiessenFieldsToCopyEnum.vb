Namespace GISCode.GP.Analysis
''' <summary>
''' Which attributes Create Thiessen Polygons copies to its output; the names are the tool's keywords.
''' </summary>
Public Enum ThiessenFieldsToCopyEnum
    ONLY_FID
    ALL
End Enum
End Namespace
