Imports ESRI.ArcGIS.esriSystem

Namespace GISCode.GISDataStructures
''' <summary>
''' Methods shared by the GIS data sources.
''' </summary>
Public Class GISDataSourceSharedMethods

    ''' <summary>
    ''' Linear units as text: "m" or "meters", "ft" or "feet", and empty when unknown. With a power
    ''' above 1 the power follows, as in "m2" for areas and "m3" for volumes.
    ''' </summary>
    Public Shared Function GetLinearUnitsAsString(ByVal eUnits As esriUnits, ByVal bAbbreviated As Boolean, ByVal nPower As Integer) As String
        Dim sUnits As String = ""
        Select Case eUnits
            Case esriUnits.esriMeters
                sUnits = If(bAbbreviated, "m", "meters")
            Case esriUnits.esriFeet
                sUnits = If(bAbbreviated, "ft", "feet")
        End Select
        If nPower > 1 AndAlso sUnits <> "" Then sUnits &= nPower.ToString
        Return sUnits
    End Function

End Class
End Namespace
