Imports GCDPluggin.GISCode.GISDataStructures

Namespace GISCode.RBTConsole
''' <summary>
''' A visit to a site: its name, field season and topographic data.
''' </summary>
Public Class Visit

    Public Property Name() As String
    Public Property FieldSeason() As Integer
    Public Property TopoData() As New TopoData

    ''' <summary>The name made safe for GCD survey names and folders.</summary>
    Public ReadOnly Property NameForGCD() As String
        Get
            Return FileSystem.FileSystem.RemoveDangerousCharacters(Name)
        End Get
    End Property

End Class

''' <summary>
''' The topographic data of a visit: the DEM, the survey points, the channel units (clipped to the
''' survey) with their tiers, and the wetted and surveyed extents.
''' </summary>
Public Class TopoData
    Public Property DEM() As Raster
    Public Property TopoPoints() As TopoPoints
    Public Property ChannelUnitsClipped() As PolygonDataSource
    Public Property WettedExtent() As PolygonDataSource
    Public Property SurveyExtent() As PolygonDataSource
    ''' <summary>The channel units by unit number.</summary>
    Public Property ChannelUnitList() As New Dictionary(Of Integer, ChannelUnit)
End Class

''' <summary>A channel unit's type at tier 1 and tier 2.</summary>
Public Class ChannelUnit
    Public Property Tier1() As String
    Public Property Tier2() As String
End Class

End Namespace
