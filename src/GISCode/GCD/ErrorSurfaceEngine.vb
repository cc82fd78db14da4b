Imports GCDPluggin.GISCode.GISDataStructures
Imports GCDPluggin.GISCode.GCD.GCDProject

Namespace GISCode.GCD
''' <summary>
''' Writes the raster of an error surface from its definition in the project, on the grid of its
''' DEM survey: a uniform error, a FIS over associated surfaces, or, for a survey of several
''' methods, each method's uniform or FIS error inside that method's mask polygons.
''' </summary>
Public Class ErrorSurfaceEngine

    Private m_ErrorSurface As ProjectDS.ErrorSurfaceRow

    Public Sub New(ByVal errorSurface As ProjectDS.ErrorSurfaceRow)
        m_ErrorSurface = errorSurface
    End Sub

    ''' <summary>
    ''' Writes the raster, sets the error surface's Source to it, saves the project and returns it.
    ''' Cells where the DEM has no data, or no method applies, are NoData.
    ''' </summary>
    Public Function CreateErrorSurfaceRaster() As RasterGDAL
        Dim demRow As ProjectDS.DEMSurveyRow = m_ErrorSurface.DEMSurveyRow
        Dim gDEM As New RasterGDAL(demRow.Source, -1, "")
        Dim dem As Double() = gDEM.ReadValues()
        Dim errors As Double() = Enumerable.Repeat(Double.NaN, dem.Length).ToArray()
        Dim methods As ProjectDS.MultiErrorPropertiesRow() = m_ErrorSurface.GetMultiErrorPropertiesRows()

        Select Case m_ErrorSurface.Type
            Case "Uniform Error"
                ApplyUniform(errors, dem, methods(0)._Error, Function(i) True)
            Case "FIS"
                ApplyFIS(errors, dem, gDEM, m_ErrorSurface.GetFISInputsRows()(0).FIS, Function(i) True)
            Case "Multiple"
                Dim mask As Integer() = gDEM.RasterizePolygons(demRow.MethodMask, demRow.MethodMaskField, methods.Select(Function(m) m.Method).ToList())
                For n As Integer = 0 To methods.Length - 1
                    Dim nMethod As Integer = n + 1
                    If methods(n).ErrorType = "Uniform Error" Then
                        ApplyUniform(errors, dem, methods(n)._Error, Function(i) mask(i) = nMethod)
                    Else
                        ApplyFIS(errors, dem, gDEM, methods(n).ErrorType, Function(i) mask(i) = nMethod)
                    End If
                Next
            Case Else
                Throw New Exception("Unknown error surface type '" & m_ErrorSurface.Type & "'.")
        End Select

        Dim sPath As String = ProjectManager.OutputManager.ErrorSurfaceRasterPath(demRow.Name, m_ErrorSurface.Name, True)
        Dim gError As RasterGDAL = RasterGDAL.Create(sPath, gDEM, errors)
        m_ErrorSurface.Source = sPath
        ProjectManager.save()
        Return gError
    End Function

    Private Shared Sub ApplyUniform(ByVal errors As Double(), ByVal dem As Double(), ByVal sError As String, ByVal inMethod As Func(Of Integer, Boolean))
        Dim fError As Double = Double.Parse(sError)
        For i As Integer = 0 To dem.Length - 1
            If Not Double.IsNaN(dem(i)) AndAlso inMethod(i) Then errors(i) = fError
        Next
    End Sub

    ''' <summary>
    ''' Evaluates the named FIS of the library over the associated surfaces that this error
    ''' surface's FIS inputs map to its inputs.
    ''' </summary>
    Private Sub ApplyFIS(ByVal errors As Double(), ByVal dem As Double(), ByVal gDEM As RasterGDAL, ByVal sFISName As String, ByVal inMethod As Func(Of Integer, Boolean))
        Dim fisRow As FISLibrary.FISTableRow = ProjectManager.fisds.FISTable.FirstOrDefault(Function(r) r.Name = sFISName)
        If fisRow Is Nothing Then Throw New Exception("The FIS '" & sFISName & "' is not in the FIS library.")
        Dim fis As New ESSAFISClass(fisRow.Path)

        Dim inputs As New List(Of Double())
        For Each sInput As String In fis.inputs
            Dim inputRow As ProjectDS.FISInputsRow = m_ErrorSurface.GetFISInputsRows().FirstOrDefault(Function(r) r.FISInput = sInput)
            Dim surface As ProjectDS.AssociatedSurfaceRow = Nothing
            If inputRow IsNot Nothing Then surface = m_ErrorSurface.DEMSurveyRow.GetAssociatedSurfaceRows().FirstOrDefault(Function(r) r.Name = inputRow.AssociatedSurface)
            If surface Is Nothing Then Throw New Exception("The FIS input '" & sInput & "' has no associated surface.")
            Dim gSurface As New RasterGDAL(surface.Source, -1, "")
            If Not gDEM.IsConcurrent(gSurface) Then
                Dim ex As New Exception("The associated surface '" & surface.Name & "' is not on the grid of its DEM survey.")
                ex.Data("Associated surface") = surface.Source
                Throw ex
            End If
            inputs.Add(gSurface.ReadValues())
        Next

        Dim values(inputs.Count - 1) As Double
        For i As Integer = 0 To dem.Length - 1
            If Double.IsNaN(dem(i)) OrElse Not inMethod(i) Then Continue For
            For k As Integer = 0 To inputs.Count - 1
                values(k) = inputs(k)(i)
            Next
            errors(i) = If(values.Any(AddressOf Double.IsNaN), Double.NaN, fis.Calculate(values))
        Next
    End Sub

End Class
End Namespace
