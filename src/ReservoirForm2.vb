Imports GCDPluggin.GISCode.GCD.GCDProject
Imports GCDPluggin.GISCode.GISDataStructures

''' <summary>
''' Reservoir analysis: the depth, area and volume of water over a DEM survey (the bathymetry) up to a
''' water surface elevation, with their range from the survey's error surface. The analyses of the
''' chosen survey are listed and their areas and volumes plotted against the water surface elevation.
''' </summary>
Public Class ReservoirForm2

    Private m_pArcMap As ESRI.ArcGIS.Framework.IApplication

    ''' <summary>The metrics, each with the value it takes from an analysis.</summary>
    Private m_Metrics As New List(Of KeyValuePair(Of ReservoirColHelper, Func(Of ProjectDS.ReservoirAnalysisRow, Double)))

    Public Sub New(ByVal pArcMap As ESRI.ArcGIS.Framework.IApplication)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The length units come from the ArcMap display units, and the area and volume units are
        ' derived by adding a power before the closing parenthesis. For example, "(m)" becomes
        ' "(m2)" and "(m3)". A string with no ")" leaves all three units the same.
        m_pArcMap = pArcMap
        Dim sLength As String = GISCode.ArcMap.ArcMap.GetArcMapDisplayUnitsAsString(m_pArcMap, True)
        Dim sArea As String = sLength.Replace(")", "2)")
        Dim sVolume As String = sLength.Replace(")", "3)")
        ' The order of metrics matters. ShowResults takes metric 0 for the X axis and its values,
        ' metric 1 for the Y axis title and metric 4 for the Y2 axis title.
        AddMetric(New ReservoirColHelper("Water Surface Elevation", False, "True", True, sLength), Function(r) r.WaterSurfacesRow.Elevation)
        AddMetric(New ReservoirColHelper("Area", True, "True", True, sArea), Function(r) r.RawArea)
        AddMetric(New ReservoirColHelper("Min Area", True, "True", True, sArea), Function(r) r.MinArea)
        AddMetric(New ReservoirColHelper("Max Area", True, "True", True, sArea), Function(r) r.MaxArea)
        AddMetric(New ReservoirColHelper("Volume", True, "True", True, sVolume), Function(r) r.RawVolume)
        AddMetric(New ReservoirColHelper("Min Volume", True, "True", True, sVolume), Function(r) r.MinVolume)
        AddMetric(New ReservoirColHelper("Max Volume", True, "True", True, sVolume), Function(r) r.MaxVolume)
        AddMetric(New ReservoirColHelper("Max Depth", False, "True", True, sLength), Function(r) r.MaxDepth)
        AddMetric(New ReservoirColHelper("Max Depth Error", False, "True", True, sLength), Function(r) r.MaxDepthPM)
        AddMetric(New ReservoirColHelper("Mean Depth", False, "True", True, sLength), Function(r) r.MeanDepth)

        ' Only the text columns added here are shown. The numeric columns that ShowResults also
        ' puts in the table stay hidden and feed the chart.
        grdResults.AutoGenerateColumns = False
        For Each metric As ReservoirColHelper In m_Metrics.Select(Function(m) m.Key).Where(Function(m) m.IsGrid)
            Dim column As New DataGridViewTextBoxColumn With {.DataPropertyName = metric.StringDataColumnName, .HeaderText = metric.NameWithUnits}
            If metric.IsRightAligned Then column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grdResults.Columns.Add(column)
        Next

        ' The metrics and grid columns must exist before this point. Selecting index 0 raises
        ' cboSurvey_SelectedIndexChanged, which calls ShowResults. With no surveys, nothing is
        ' selected and nothing is shown.
        cboSurvey.Items.AddRange(ProjectManager.ds.DEMSurvey.Select(Function(r) r.Name).ToArray())
        LoadWaterSurfaces()
        If cboSurvey.Items.Count > 0 Then cboSurvey.SelectedIndex = 0
    End Sub

    Private Sub AddMetric(ByVal metric As ReservoirColHelper, ByVal value As Func(Of ProjectDS.ReservoirAnalysisRow, Double))
        m_Metrics.Add(New KeyValuePair(Of ReservoirColHelper, Func(Of ProjectDS.ReservoirAnalysisRow, Double))(metric, value))
    End Sub

    ''' <summary>
    ''' Finds the survey by matching the combo text against survey names. It returns Nothing when no
    ''' name matches.
    ''' </summary>
    Private ReadOnly Property SelectedSurvey() As ProjectDS.DEMSurveyRow
        Get
            Return ProjectManager.ds.DEMSurvey.FirstOrDefault(Function(r) r.Name = cboSurvey.Text)
        End Get
    End Property

    Private Sub LoadWaterSurfaces()
        cboWaterSurface.Items.Clear()
        cboWaterSurface.Items.AddRange(ProjectManager.ds.WaterSurfaces.Select(Function(r) r.Name).ToArray())
        ' Selects the last listed water surface. After btnAddWaterSurface_Click, this is the one
        ' just added.
        If cboWaterSurface.Items.Count > 0 Then cboWaterSurface.SelectedIndex = cboWaterSurface.Items.Count - 1
    End Sub

    ''' <summary>
    ''' Refills the error surface list with the surfaces of the newly chosen survey, selects the
    ''' first, and redraws the results for that survey.
    ''' </summary>
    Private Sub cboSurvey_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSurvey.SelectedIndexChanged
        cboError.Items.Clear()
        cboError.Items.AddRange(SelectedSurvey.GetErrorSurfaceRows().Select(Function(r) r.Name).ToArray())
        If cboError.Items.Count > 0 Then cboError.SelectedIndex = 0
        ShowResults()
    End Sub

    Private Sub btnAddWaterSurface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddWaterSurface.Click
        ' btnRun_Click finds water surfaces by name with FirstOrDefault, so an empty or duplicate
        ' name is rejected here.
        If String.IsNullOrEmpty(txtWaterSurface.Text) OrElse ProjectManager.ds.WaterSurfaces.Any(Function(r) r.Name = txtWaterSurface.Text) Then
            MsgBox("Please give the water surface a name that no other water surface has.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
            Return
        End If
        ProjectManager.ds.WaterSurfaces.AddWaterSurfacesRow(numElevation.Value, "", txtWaterSurface.Text)
        ProjectManager.save()
        txtWaterSurface.Text = ""
        LoadWaterSurfaces()
    End Sub

    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        Dim demRow As ProjectDS.DEMSurveyRow = SelectedSurvey
        ' The error surface is looked up only among the chosen survey's own error surfaces. A name
        ' belonging to another survey therefore gives Nothing.
        Dim errRow As ProjectDS.ErrorSurfaceRow = If(demRow Is Nothing, Nothing, demRow.GetErrorSurfaceRows().FirstOrDefault(Function(r) r.Name = cboError.Text))
        Dim waterRow As ProjectDS.WaterSurfacesRow = ProjectManager.ds.WaterSurfaces.FirstOrDefault(Function(r) r.Name = cboWaterSurface.Text)
        If errRow Is Nothing OrElse waterRow Is Nothing Then
            MsgBox("Please choose a DEM survey, one of its error surfaces and a water surface.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
            Return
        End If
        ' Rows are added to the project only at the end of RunAnalysis. A failure part way through
        ' can leave rasters and CSV files on disk but no new rows, and skips the save. The cursor
        ' is restored either way.
        Try
            Cursor = Cursors.WaitCursor
            RunAnalysis(demRow, errRow, waterRow)
            ProjectManager.save()
            ShowResults()
        Catch ex As Exception
            GISCode.ErrorHandling.Exceptions.HandleExceptionUI(ex, "The reservoir analysis could not be completed.")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The water over the bed z up to the water surface W: depth W - z where it is positive; its
    ''' area and volume from z ("Raw"), from z + e ("Min") and from z - e ("Max") with the error e;
    ''' the deepest depth and the error there, and the mean depth. Writes the bed, depth, volume and
    ''' wet mask rasters and a table of the totals of each, and adds the analysis to the project.
    ''' </summary>
    Private Sub RunAnalysis(ByVal demRow As ProjectDS.DEMSurveyRow, ByVal errRow As ProjectDS.ErrorSurfaceRow, ByVal waterRow As ProjectDS.WaterSurfacesRow)
        Dim gBath As New RasterGDAL(demRow.Source, -1, "")
        Dim gError As New RasterGDAL(errRow.Source, -1, "")
        ' Bed and error values are paired by array index, so both rasters must share one grid.
        If Not gBath.IsConcurrent(gError) Then Throw New Exception("The error surface is not on the grid of its DEM survey.")
        Dim z As Double() = gBath.ReadValues()
        Dim e As Double() = gError.ReadValues()
        ' A cell size of 0.5 gives a cell area of 0.25.
        Dim fCellArea As Double = gBath.CellSize * gBath.CellSize
        Dim sFolder As String = ProjectManager.OutputManager.ReservoirFolder(demRow.Name, waterRow.Name)

        Dim types As String() = {"Raw", "Min", "Max"}
        Dim areas(2), volumes(2) As Double
        Dim rasters As New List(Of String())
        Dim rawDepth As Double() = Nothing
        For t As Integer = 0 To 2
            ' The sign gives Raw bed z, Min bed z + e (a higher bed, less water) and Max bed z -
            ' e. For example, with W = 10, z = 9.2 and e = 0.3, the depths are 0.8, 0.5 and 1.1.
            Dim fSign As Integer = {0, 1, -1}(t)
            Dim bed As Double() = z.Select(Function(f, i) f + fSign * e(i)).ToArray()
            ' A cell is wet only when W is strictly above the bed. A NaN bed (NaN in z or e) fails
            ' the comparison, so its depth is NaN too.
            Dim depth As Double() = bed.Select(Function(f) If(waterRow.Elevation > f, waterRow.Elevation - f, Double.NaN)).ToArray()
            If t = 0 Then rawDepth = depth
            ' Area is the wet cell count times the cell area, and volume is the sum of depths
            ' times the cell area. For example, depths 0.5, 1 and 1.5 with cell area 0.25 give
            ' area 0.75 and volume 0.75.
            areas(t) = depth.Count(Function(d) Not Double.IsNaN(d)) * fCellArea
            volumes(t) = depth.Where(Function(d) Not Double.IsNaN(d)).Sum() * fCellArea

            ' The Raw bed is the DEM itself, so its source path is stored instead of writing a
            ' copy. Min and Max write their shifted beds.
            Dim sBath As String = If(t = 0, demRow.Source, RasterGDAL.Create(Raster.GetNewSafeName(sFolder, types(t) & "Bath"), gBath, bed).FullPath)
            Dim sDepth As String = RasterGDAL.Create(Raster.GetNewSafeName(sFolder, types(t) & "Depth"), gBath, depth).FullPath
            Dim sVolume As String = RasterGDAL.Create(Raster.GetNewSafeName(sFolder, types(t) & "Volume"), gBath, depth.Select(Function(d) d * fCellArea).ToArray()).FullPath
            ' The wet mask is 1 on wet cells and NaN elsewhere.
            Dim sMask As String = RasterGDAL.Create(Raster.GetNewSafeName(sFolder, types(t) & "Wet"), gBath, depth.Select(Function(d) If(Double.IsNaN(d), Double.NaN, 1)).ToArray()).FullPath
            Dim sStats As String = GISCode.FileSystem.FileSystem.GetNewSafeFileName(sFolder, types(t) & "Stats", "csv")
            ' Invariant culture keeps a period as the decimal separator whatever the locale.
            IO.File.WriteAllLines(sStats, {"Metric,Value", "Area," & areas(t).ToString(Globalization.CultureInfo.InvariantCulture), "Volume," & volumes(t).ToString(Globalization.CultureInfo.InvariantCulture)})
            ' The order bath, depth, volume, stats, mask is the index order read when the
            ' Reservoir rows are added below.
            rasters.Add({sBath, sDepth, sVolume, sStats, sMask})
        Next

        ' Finds the deepest Raw cell. The strict comparison keeps the first of equal depths.
        Dim nDeepest As Integer = -1
        For i As Integer = 0 To rawDepth.Length - 1
            If Not Double.IsNaN(rawDepth(i)) AndAlso (nDeepest < 0 OrElse rawDepth(i) > rawDepth(nDeepest)) Then nDeepest = i
        Next
        ' With no wet cell, the max depth and its error are both 0.
        Dim fMaxDepth As Double = If(nDeepest < 0, 0, rawDepth(nDeepest))
        Dim fMaxDepthPM As Double = If(nDeepest < 0, 0, e(nDeepest))
        ' Volume over area equals the mean of the wet depths, because the cell area cancels. In
        ' the example above, 0.75 / 0.75 = 1.
        Dim fMeanDepth As Double = If(areas(0) = 0, 0, volumes(0) / areas(0))

        Dim analysis As ProjectDS.ReservoirAnalysisRow = ProjectManager.ds.ReservoirAnalysis.AddReservoirAnalysisRow(demRow, errRow, waterRow, True, fMaxDepth, fMaxDepthPM, fMeanDepth, areas(0), areas(1), volumes(0), volumes(1), areas(2), volumes(2))
        ' Adds one Reservoir row per type, each linked to this analysis. Its file paths are taken
        ' from the rasters entry at the same index as types.
        For t As Integer = 0 To 2
            ProjectManager.ds.Reservoir.AddReservoirRow(analysis, rasters(t)(0), rasters(t)(1), rasters(t)(2), types(t), rasters(t)(3), rasters(t)(4))
        Next
    End Sub

    ''' <summary>
    ''' Lists the analyses of the selected survey, one row each with the grid metrics as text (their
    ''' values beside them for the chart), and plots
    ''' the chart metrics against the water surface elevation (volumes on the right axis).
    ''' </summary>
    Private Sub ShowResults()
        ' Each grid metric gets a numeric column and a text column. The chart reads the numeric
        ' one, so metric 0 and every chart metric must also be grid metrics to have a column.
        Dim table As New DataTable
        For Each metric As ReservoirColHelper In m_Metrics.Select(Function(m) m.Key).Where(Function(m) m.IsGrid)
            table.Columns.Add(metric.DataColumn)
            table.Columns.Add(metric.DataColumnAsString)
        Next
        ' Sorting by water surface elevation makes each curve run left to right in elevation
        ' order.
        Dim analyses = SelectedSurvey.GetReservoirAnalysisRows().OrderBy(Function(r) r.WaterSurfacesRow.Elevation)
        For Each analysis As ProjectDS.ReservoirAnalysisRow In analyses
            Dim row As DataRow = table.NewRow()
            For Each m In m_Metrics.Where(Function(k) k.Key.IsGrid)
                row(m.Key.DataColumnName) = m.Value(analysis)
                ' For example, 12345.6789 is shown as "12,345.679".
                row(m.Key.StringDataColumnName) = m.Value(analysis).ToString("#,##0.###")
            Next
            table.Rows.Add(row)
        Next
        grdResults.DataSource = table

        Dim pane As ZedGraph.GraphPane = zgcChart.GraphPane
        ' Old curves are cleared so that repeated calls do not stack lines.
        pane.CurveList.Clear()
        pane.Title.Text = cboSurvey.Text
        pane.XAxis.Title.Text = m_Metrics(0).Key.NameWithUnits
        pane.YAxis.Title.Text = m_Metrics(1).Key.NameWithUnits
        pane.Y2Axis.Title.Text = m_Metrics(4).Key.NameWithUnits
        pane.Y2Axis.IsVisible = True
        Dim colors As Color() = {Color.Blue, Color.LightBlue, Color.DarkBlue, Color.Red, Color.Salmon, Color.DarkRed}
        Dim n As Integer = 0
        For Each m In m_Metrics.Where(Function(k) k.Key.IsChart)
            Dim points As New ZedGraph.PointPairList(table.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(m_Metrics(0).Key.DataColumnName))).ToArray(), table.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(m.Key.DataColumnName))).ToArray())
            ' Colours cycle through the six in the array, so a seventh chart curve would reuse
            ' blue.
            Dim curve As ZedGraph.LineItem = pane.AddCurve(m.Key.Name, points, colors(n Mod colors.Length), ZedGraph.SymbolType.Circle)
            ' Curves whose metric name contains "Volume" are plotted against the right-hand axis.
            curve.IsY2Axis = m.Key.Name.Contains("Volume")
            n += 1
        Next
        ' AxisChange rescales the axes to the new points, and Invalidate repaints the control.
        zgcChart.AxisChange()
        zgcChart.Invalidate()
    End Sub

End Class
