Imports GCDPluggin.GISCode.GCD.GCDProject

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ReservoirTests

    Private m_app As MxApplication

    <OneTimeSetUp>
    Public Sub StartArcMap()
        TestHost.Install()
        m_app = New MxApplication()
    End Sub

    <TearDown>
    Public Sub CloseProject()
        ' Run creates a new project each time, so closing it keeps ProjectManager from carrying it
        ' into the next test.
        ProjectManager.Close()
    End Sub

    ''' <summary>Runs the reservoir form on a 3 x 3 bathymetry with a uniform error of 0.1, for each water surface.</summary>
    Private Function Run(ByVal ParamArray elevations As Decimal()) As ProjectDS.ReservoirAnalysisRow()
        Dim sFolder As String = TestHost.NewFolder()
        ProjectManager.CreateProject(Path.Combine(sFolder, "p.gcd"), "p", "", sFolder)
        Dim ds As ProjectDS = ProjectManager.ds
        ' Bathymetry, top row first: 9 9.5 10 / 8 8.5 10.5 / 7 9.8 11. Cells are 1 x 1, so a count
        ' of wet cells equals the area.
        Dim sBath As String = TestHost.WriteGrid(Path.Combine(sFolder, "bath.asc"), 0, 0, 1, {New Double() {9, 9.5, 10}, New Double() {8, 8.5, 10.5}, New Double() {7, 9.8, 11}})
        Dim demRow = ds.DEMSurvey.AddDEMSurveyRow("bath", sBath, "Multibeam Sonar", "", "", ds.Project(0), True, False, "", 1, 0, 0, 3, 3, 0, 0, 3, 3, "", "", 1)
        ds.ErrorSurface.AddErrorSurfaceRow("e", "Uniform Error", TestHost.WriteGrid(Path.Combine(sFolder, "e.asc"), 0, 0, 1, Enumerable.Repeat(New Double() {0.1, 0.1, 0.1}, 3).ToArray()), demRow)
        Using frm As New ReservoirForm2(m_app)
            frm.Show()
            ' Each elevation is added as a named water surface and run straight away, so one
            ' analysis row is added per elevation, in this order.
            For Each fElevation As Decimal In elevations
                frm.txtWaterSurface.Text = "W" & fElevation
                frm.numElevation.Value = fElevation
                frm.btnAddWaterSurface.PerformClick()
                frm.btnRun.PerformClick()
            Next
            Assert.AreEqual(elevations.Length, frm.grdResults.Rows.Count)
            ' There are six curves regardless of how many surfaces are run; the first curve has
            ' one point per water surface.
            Assert.AreEqual(6, frm.zgcChart.GraphPane.CurveList.Count)
            Assert.AreEqual(elevations.Length, frm.zgcChart.GraphPane.CurveList(0).Points.Count)
        End Using
        Assert.IsTrue(File.ReadAllText(ProjectManager.FilePath).Contains("<ReservoirAnalysis>"), "saved")
        ' The rows come back in run order, which the tests rely on when indexing.
        Return ds.ReservoirAnalysis.ToArray()
    End Function

    <Test>
    Public Sub DepthAreaAndVolumeUnderAWaterSurfaceWithTheirErrorRange()
        Dim analysis As ProjectDS.ReservoirAnalysisRow = Run(10)(0)
        ' Depths 1, 0.5, 2, 1.5, 3, 0.2 on six cells; with the bed 0.1 higher 0.6 less; 0.1 lower, one more cell wet.
        Assert.AreEqual({6, 8.2, 6, 7.6, 7, 8.9}, {analysis.RawArea, analysis.RawVolume, analysis.MinArea, analysis.MinVolume, analysis.MaxArea, analysis.MaxVolume}.Select(Function(f) Math.Round(f, 6)))
        ' The maximum depth of 3 comes from the cell at 7, with the 0.1 error as its range. The
        ' mean depth is 8.2 / 6 = 1.366667 over the six wet cells.
        Assert.AreEqual({3, 0.1, 1.366667}, {analysis.MaxDepth, analysis.MaxDepthPM, analysis.MeanDepth}.Select(Function(f) Math.Round(f, 6)))
        Dim raw As ProjectDS.ReservoirRow = analysis.GetReservoirRows().Single(Function(r) r.Type = "Raw")
        ' The cell at exactly 10 has zero depth and reads NaN, not 0. It counts as dry, which is
        ' why the raw area is 6 and not 7.
        Assert.AreEqual({1, 0.5, Double.NaN}, New GISCode.GISDataStructures.Raster(raw.DepthRaster).ReadValues().Take(3).Select(Function(f) Math.Round(f, 6)))
    End Sub

    <Test>
    Public Sub WaterSurfaceBelowEveryCellHoldsNoWater()
        ' At 6 the water lies below the lowest cell (7). Even with the bed lowered 0.1 to 6.9 it
        ' stays below, so every figure is 0.
        Dim analyses = Run(10, 6)
        Assert.AreEqual({0, 0, 0, 0}, {analyses(1).RawArea, analyses(1).RawVolume, analyses(1).MaxVolume, analyses(1).MeanDepth})
    End Sub

End Class
