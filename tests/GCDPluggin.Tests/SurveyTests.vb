Imports GCDPluggin.GISCode.GCD.GCDProject
Imports GCDPluggin.GISCode.GISDataStructures

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SurveyTests

    Private m_app As MxApplication
    ''' <summary>
    ''' The folder of the current test's project; AddSurvey writes its rasters here.
    ''' </summary>
    Private m_sFolder As String

    <OneTimeSetUp>
    Public Sub StartArcMap()
        TestHost.Install()
        ' The FIS library names the shipped slope.fis as "SlopeFIS".
        Dim sLibrary As String = Path.Combine(TestHost.NewFolder(), "fis.xml")
        ' The error form looks up FIS rule files by library name, so SlopeFIS must resolve to the
        ' shipped slope.fis.
        File.WriteAllText(sLibrary, "<FISLibrary><FISTable><Name>SlopeFIS</Name><Path>" & TestHost.DataFile("slope.fis") & "</Path></FISTable></FISLibrary>")
        ' This is a user setting, so it holds for every test in the fixture. The malformed-FIS
        ' test changes it and puts it back.
        GCDPluggin.My.MySettings.Default.FISLibraryXML = sLibrary
        m_app = New MxApplication()
    End Sub

    <SetUp>
    Public Sub NewProject()
        m_sFolder = TestHost.NewFolder()
        ' Each test gets a fresh project, which TearDown closes.
        ProjectManager.CreateProject(Path.Combine(m_sFolder, "p.gcd"), "p", "", m_sFolder)
    End Sub

    <TearDown>
    Public Sub CloseProject()
        ProjectManager.Close()
    End Sub

    ''' <summary>Adds a DEM survey through the survey library; with a mask, its methods come from the mask's Method field.</summary>
    Private Function AddSurvey(ByVal sName As String, ByVal rows As Double()(), Optional ByVal sMask As String = "", Optional ByVal sSurface As String = "") As ProjectDS.DEMSurveyRow
        Using frm As New SurveyLibraryForm(m_app)
            frm.Show()
            frm.txtName.Text = sName
            ' One raster per survey name, written at the origin with cell size 1.
            frm.txtRaster.Text = TestHost.WriteGrid(Path.Combine(m_sFolder, sName & ".asc"), 0, 0, 1, rows)
            If sMask <> "" Then
                ' In multi-method mode, each cell's method comes from the Method field of the mask
                ' polygon it falls in.
                frm.rdoMulti.Checked = True
                frm.txtMask.Text = sMask
                frm.txtMaskField.Text = "Method"
            End If
            frm.btnAddSurvey.PerformClick()
            ' The optional associated surface is added after the survey, as a 1 x 3 raster holding
            ' 5, 15 and 50.
            If sSurface <> "" Then
                frm.txtSurfaceName.Text = sSurface
                frm.txtSurfaceRaster.Text = TestHost.WriteGrid(Path.Combine(m_sFolder, sSurface & ".asc"), 0, 0, 1, New Double()() {New Double() {5, 15, 50}})
                frm.btnAddSurface.PerformClick()
            End If
        End Using
        ' The survey is looked up by name with Single, so names must be unique within the project.
        Return ProjectManager.ds.DEMSurvey.Single(Function(r) r.Name = sName)
    End Function

    ''' <summary>Runs the error calculation of a survey; setup edits the form before OK.</summary>
    Private Function CalculateError(ByVal demRow As ProjectDS.DEMSurveyRow, ByVal setup As Action(Of ErrorCalculationForm)) As Double()
        Using frm As New ErrorCalculationForm(m_app, demRow)
            frm.Show()
            setup(frm)
            ' OK must report success among the captured messages.
            Assert.That(TestHost.CloseMessages(Sub() frm.btnOK.PerformClick()), Has.Some.Contains("completed successfully"))
        End Using
        ' The survey's newest error surface is the one just calculated.
        Dim errRow As ProjectDS.ErrorSurfaceRow = demRow.GetErrorSurfaceRows().Last()
        ' The saved project file must parse and mention the new raster's path, which shows the
        ' save ran after the row was added.
        Assert.IsTrue(New ProjectDS().ReadXml(ProjectManager.FilePath) > 0 AndAlso File.ReadAllText(ProjectManager.FilePath).Contains(errRow.Source), "saved with its raster")
        ' Values are rounded to three decimals; NaN cells stay NaN.
        Return New Raster(errRow.Source).ReadValues().Select(Function(f) Math.Round(f, 3)).ToArray()
    End Function

    <Test>
    Public Sub SurveyAddedFromARasterHasItsGridAndIsSaved()
        Dim demRow As ProjectDS.DEMSurveyRow = AddSurvey("Survey2012", {New Double() {1, 2, 3}, New Double() {4, 5, 6}})
        ' Two rows of three cells at the origin give extent 0 to 3 by 0 to 2 at cell size 1.
        Assert.AreEqual({1.0, 0.0, 0.0, 3.0, 2.0}, {demRow.CellResolution, demRow.ExtentLeft, demRow.ExtentBottom, demRow.ExtentRight, demRow.ExtentTop})
        ' A single-method survey defaults to Total Station.
        Assert.AreEqual("Total Station", demRow.SingleMethodType)
        Assert.Contains("Survey2012", m_app.Layers)

        ProjectManager.Load(ProjectManager.FilePath)
        ' OriginalExtentRight survives a reload from the file.
        Assert.AreEqual(3.0, ProjectManager.ds.DEMSurvey.Single().OriginalExtentRight)
    End Sub

    <Test>
    Public Sub SurveyLibraryRefusesWithoutSpatialAnalyst()
        Dim cmd As New SurveyLibraryCmd()
        cmd.OnCreate(m_app)
        ' The command is enabled, yet clicking it shows only the Spatial Analyst message.
        Assert.IsTrue(cmd.Enabled)
        Assert.AreEqual({GCDPluggin.My.Resources.SpatialAnalystUnavailable}, TestHost.CloseMessages(AddressOf cmd.OnClick))
    End Sub

    <Test>
    Public Sub UniformErrorOnTheDataCellsAndTheLayerInTheMap()
        Dim demRow = AddSurvey("dem", {New Double() {1, -9999, 3}})
        Dim values = CalculateError(demRow, Sub(frm) frm.grdErrorProperties.Rows(0).Cells("ErrorValue").Value = "0.1")
        ' Only data cells receive the uniform 0.1; the -9999 cell reads back as NaN.
        Assert.AreEqual({0.1, Double.NaN, 0.1}, values)
        Assert.Contains("dem - Uniform", m_app.Layers)
        ' Adding the same surface a second time must not add another layer.
        ProjectManager.ArcMapManager.AddErrSurface(demRow.GetErrorSurfaceRows().Single())
        Assert.AreEqual(1, m_app.Layers.Where(Function(s) s = "dem - Uniform").Count(), "a raster already in the map is not added again")
    End Sub

    <Test>
    Public Sub EachMethodOfTheMaskGetsItsDefaultError()
        Dim demRow = AddSurvey("multi", {New Double() {1, 1, 1, 1}, New Double() {1, 1, 1, 1}}, TestHost.DataFile("masks.shp"))
        ' The mask polygons split the 2 x 4 grid into columns 0-1 and 2-3, so each row reads 0.05
        ' 0.05 0.08 0.08. The empty setup accepts the form's defaults.
        Assert.AreEqual({0.05, 0.05, 0.08, 0.08, 0.05, 0.05, 0.08, 0.08}, CalculateError(demRow, Sub(frm) Return))
    End Sub

    <Test>
    Public Sub FISOverASlopeSurfaceGivesTheRuleFilesValue()
        Dim demRow = AddSurvey("fisdem", {New Double() {1, 1, 1}}, sSurface:="slope")
        Dim values = CalculateError(demRow, Sub(frm)
                                               ' Column 0 picks the FIS by its library name, and
                                               ' column 1 of the first FIS input row picks the
                                               ' associated surface named slope.
                                               frm.grdErrorProperties.Rows(0).Cells(0).Value = "SlopeFIS"
                                               frm.grdFISInputs.Rows(0).Cells(1).Value = "slope"
                                               ' Editing an error value keeps the surfaces chosen for the FIS inputs.
                                               frm.grdErrorProperties.Rows(0).Cells("ErrorValue").Value = "0.2"
                                               frm.txtName.Text = "FIS"
                                           End Sub)
        ' Slope 5 is only Low (output Small, centroid 0.1), 50 only High (Large, 0.5); 15 is half of
        ' each: Small clipped at 0.5 has area 0.075, Large 0.15, so (0.075 * 0.1 + 0.15 * 0.5) / 0.225.
        Assert.That(values, [Is].EqualTo({0.1, 0.367, 0.5}).Within(0.002))
    End Sub

    <Test>
    Public Sub AFailedSaveLeavesNoRowsAndTheDialogOpenForARetry()
        Dim demRow = AddSurvey("retry", {New Double() {1, 2}})
        ' A folder in the project file's place makes the save fail.
        File.Delete(ProjectManager.FilePath)
        Directory.CreateDirectory(ProjectManager.FilePath)
        Using frm As New ErrorCalculationForm(m_app, demRow)
            frm.Show()
            ' The failed save reports an error, keeps the dialog open and leaves the survey with
            ' no error surface row.
            Assert.That(TestHost.CloseMessages(Sub() frm.btnOK.PerformClick()), Has.Some.Contains("Error saving"))
            Assert.AreEqual(DialogResult.None, frm.DialogResult)
            Assert.AreEqual(0, demRow.GetErrorSurfaceRows().Count)
            Directory.Delete(ProjectManager.FilePath)
            ' Once the folder is removed, a second OK on the same dialog succeeds.
            Assert.That(TestHost.CloseMessages(Sub() frm.btnOK.PerformClick()), Has.Some.Contains("completed successfully"))
            Assert.AreEqual(DialogResult.OK, frm.DialogResult)
        End Using
        ' The retry keeps the plain name Uniform, so the failed attempt left no row holding it.
        Assert.AreEqual("Uniform", demRow.GetErrorSurfaceRows().Single().Name)
    End Sub

    <Test>
    Public Sub ErrorSurfaceNamesAreUniquePerSurveyAndOnDisk()
        Dim demA = AddSurvey("A", {New Double() {1}})
        Dim demB = AddSurvey("B", {New Double() {1}})
        Dim uniform = ProjectManager.ds.ErrorSurface.AddErrorSurfaceRow("Uniform", "Uniform Error", "", demA)
        ' ID 0 is a new surface, so the name clashes with A's existing row. Passing the row's own
        ' ID does not clash, and names clash only within one survey.
        Assert.IsFalse(ErrorCalculationForm.IsNameUniqueForSurvey(0, "Uniform", demA.DEMSurveyID))
        Assert.IsTrue(ErrorCalculationForm.IsNameUniqueForSurvey(uniform.ErrorSurfaceID, "Uniform", demA.DEMSurveyID))
        Assert.IsTrue(ErrorCalculationForm.IsNameUniqueForSurvey(0, "Uniform", demB.DEMSurveyID))

        ' A raster file on disk named Uniform_1 makes that name taken as well, so A gets
        ' Uniform_2. B has neither a row nor a file and keeps Uniform.
        File.WriteAllText(ProjectManager.OutputManager.ErrorSurfaceRasterPath("A", "Uniform_1", True), "")
        Assert.AreEqual("Uniform_2", ErrorCalculationForm.GetUniqueNameForSurvey(0, "Uniform", demA.DEMSurveyID))
        Assert.AreEqual("Uniform", ErrorCalculationForm.GetUniqueNameForSurvey(0, "Uniform", demB.DEMSurveyID))
    End Sub

    <Test>
    Public Sub MalformedFISFileIsRefusedAndAMissingLibraryIsEmpty()
        Dim sFIS As String = Path.Combine(TestHost.NewFolder(), "bad.fis")
        ' Replacing the trapmf membership function with bellmf makes parsing fail, and the
        ' exception carries the file path in Data.
        File.WriteAllText(sFIS, File.ReadAllText(TestHost.DataFile("slope.fis")).Replace("'trapmf',[0 0 10 20]", "'bellmf',[0 0 10 20]"))
        Dim ex As Exception = Assert.Catch(Sub() Call New GCDPluggin.GISCode.GCD.ESSAFISClass().parseFile(sFIS))
        Assert.AreEqual(sFIS, ex.Data("FIS File"))

        Dim sLibrary As String = GCDPluggin.My.MySettings.Default.FISLibraryXML
        ' Points the library setting at a file that does not exist; fisds then reads as empty
        ' instead of throwing.
        GCDPluggin.My.MySettings.Default.FISLibraryXML = sFIS & ".xml"
        Assert.AreEqual(0, ProjectManager.fisds.FISTable.Count, "a library file that does not exist is empty")
        ' The setting is restored because the FIS test in this fixture uses the same library.
        GCDPluggin.My.MySettings.Default.FISLibraryXML = sLibrary
    End Sub

End Class
