Imports GCDPluggin.GISCode.GISDataStructures

Namespace GISCode.SelmeLio
''' <summary>
''' Error surfaces for the console caller.
''' </summary>
Public Module SelmeLioErrorCalculation

    ''' <summary>
    ''' Writes the FIS's value, cell by cell, from the rasters given for its inputs (by input name;
    ''' they must be concurrent), on the grid of the first; NoData where an input has none or the
    ''' FIS gives none.
    ''' </summary>
    Public Sub CreateFISError(ByVal fis As FISRuleSet, ByVal inputRasters As Dictionary(Of String, String), ByVal sOutputRaster As String)
        Dim lInputs As New List(Of Double())
        Dim gFirst As RasterGDAL = Nothing
        For Each sInput As String In fis.inputs
            If Not inputRasters.ContainsKey(sInput) Then Throw New Exception("No raster is given for the FIS input '" & sInput & "'.")
            Dim gInput As New RasterGDAL(inputRasters(sInput), -1, "")
            If gFirst Is Nothing Then gFirst = gInput
            If Not gFirst.IsConcurrent(gInput) Then Throw New Exception("The FIS input rasters are not concurrent.")
            lInputs.Add(gInput.ReadValues())
        Next

        Dim errors(lInputs(0).Length - 1) As Double
        Dim values(lInputs.Count - 1) As Double
        For i As Integer = 0 To errors.Length - 1
            For k As Integer = 0 To lInputs.Count - 1
                values(k) = lInputs(k)(i)
            Next
            errors(i) = If(values.Any(AddressOf Double.IsNaN), Double.NaN, fis.Calculate(values))
        Next
        RasterGDAL.Create(sOutputRaster, gFirst, errors)
    End Sub

End Module
End Namespace
