Imports GCDPluggin.GISCode.GCD.GCDProject

''' <summary>
''' The fixture runs on an STA thread, which the Windows Forms dialogs opened by these tests need.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ProjectTests

    ''' <summary>
    ''' One application serves the whole fixture. It is created once in StartArcMap and handed to
    ''' every form and command.
    ''' </summary>
    Private m_app As MxApplication

    <OneTimeSetUp>
    Public Sub StartArcMap()
        TestHost.Install()
        m_app = New MxApplication()
        ' Closes any project left open at startup, so the first test begins with none.
        ProjectManager.Close()
    End Sub

    <TearDown>
    Public Sub CloseProject()
        ' ProjectManager holds the current project as shared state, so each test closes its own to
        ' keep the next one independent.
        ProjectManager.Close()
    End Sub

    <Test>
    Public Sub ProjectWithARowInEveryTableReadsBackTheSame()
        Dim sFolder As String = TestHost.NewFolder()
        ProjectManager.CreateProject(Path.Combine(sFolder, "p.gcd"), "p", "d", sFolder)
        Dim ds As ProjectDS = ProjectManager.ds
        ' One row per table. Each child row is linked to parent rows made before it, so every
        ' relation has a parent to find after reloading.
        Dim dem = ds.DEMSurvey.AddDEMSurveyRow("dem", "dem.tif", "GPS", "", "", ds.Project(0), True, False, "", 1, 0, 0, 3, 3, 0, 0, 3, 3, "dem.tif", "pc", 1)
        ds.AssociatedSurface.AddAssociatedSurfaceRow(dem, "slope", "slope.tif", "Slope", "")
        Dim err = ds.ErrorSurface.AddErrorSurfaceRow("err", "Uniform Error", "err.tif", dem)
        ds.MultiErrorProperties.AddMultiErrorPropertiesRow("GPS", "0.1", err, "Uniform Error")
        ds.FISInputs.AddFISInputsRow(err, "Slope", "slope", "fis")
        Dim dod = ds.DoDTable.AddDoDTableRow("dod", "dem", "dem", "", ds.Project(0))
        ' This row is made with NewRow and filled before it is added. It links to the DoD through
        ' DoDID rather than a parent-row argument.
        Dim unc = ds.UncertaintyProperties.NewUncertaintyPropertiesRow()
        unc.Name = "u" : unc.DoDID = dod.DoDID
        ds.UncertaintyProperties.AddUncertaintyPropertiesRow(unc)
        Dim water = ds.WaterSurfaces.AddWaterSurfacesRow(10, "", "w")
        Dim analysis = ds.ReservoirAnalysis.AddReservoirAnalysisRow(dem, err, water, True, 1, 0.1, 0.5, 9, 8, 7, 6, 10, 8)
        ds.Reservoir.AddReservoirRow(analysis, "b.tif", "d.tif", "v.tif", "Raw", "s.csv", "m.tif")
        ' Saving writes the file that Load reads back into a fresh dataset.
        ProjectManager.save()

        ProjectManager.Load(Path.Combine(sFolder, "p.gcd"))
        Dim back As ProjectDS = ProjectManager.ds
        Assert.AreNotSame(ds, back)
        ' Every table must come back with exactly its one row, holding the same values in the same
        ' column order.
        For Each table As DataTable In ds.Tables
            Assert.AreEqual(1, back.Tables(table.TableName).Rows.Count, table.TableName)
            Assert.AreEqual(table.Rows(0).ItemArray, back.Tables(table.TableName).Rows(0).ItemArray, table.TableName)
        Next
        ' All 11 relations must still resolve their child row's parent, so no key was lost in the
        ' round trip.
        Assert.AreEqual(11, back.Relations.Count)
        For Each rel As DataRelation In back.Relations
            Assert.IsNotNull(rel.ChildTable.Rows(0).GetParentRow(rel), rel.RelationName)
        Next
        ' The reservoir analysis reaches its error surface through the relation's parent-row
        ' accessor.
        Assert.AreEqual("err", back.ReservoirAnalysis(0).ErrorSurfaceRow.Name)
    End Sub

    <Test>
    Public Sub NewProjectFormCreatesTheFileAndEnablesTheProjectCommands()
        ' The command is created before any project exists and is read again later, so its Enabled
        ' value follows the current project rather than being fixed at OnCreate.
        Dim closeCmd As New CloseProjectCmd()
        closeCmd.OnCreate(m_app)
        Assert.IsFalse(closeCmd.Enabled)

        Dim sFolder As String = TestHost.NewFolder()
        Using frm As New CreateNewProjectForm(m_app)
            frm.Show()
            frm.txtName.Text = "River"
            frm.txtDescription.Text = "two surveys"
            frm.txtDirectory.Text = sFolder
            frm.btnOK.PerformClick()
            Assert.AreEqual(DialogResult.OK, frm.DialogResult)
        End Using

        Assert.IsTrue(File.Exists(Path.Combine(sFolder, "River.gcd")))
        Assert.IsTrue(GCDExtension.GetGCDExtension(m_app).IsCurrentProject)
        Assert.IsTrue(closeCmd.Enabled)
        Dim project As ProjectDS.ProjectRow = ProjectManager.ds.Project(0)
        ' The form's three fields end up unchanged in the project row.
        Assert.AreEqual({"River", "two surveys", sFolder}, {project.Name, project.Description, project.OutputDirectory})
    End Sub

    <Test>
    Public Sub NewProjectFormRefusesAnEmptyNameAMissingFolderOrAnExistingProject()
        Using frm As New CreateNewProjectForm(m_app)
            frm.Show()
            frm.txtDirectory.Text = TestHost.NewFolder()
            ' Each click is checked on its own: first an empty name, then a missing folder, then
            ' an existing River.gcd. Each gives exactly one message naming its problem.
            Dim lMessages = TestHost.CloseMessages(Sub() frm.btnOK.PerformClick())
            Assert.That(lMessages, Has.Exactly(1).Contains("name"))
            frm.txtName.Text = "River"
            frm.txtDirectory.Text = Path.Combine(frm.txtDirectory.Text, "missing")
            lMessages = TestHost.CloseMessages(Sub() frm.btnOK.PerformClick())
            Assert.That(lMessages, Has.Exactly(1).Contains("folder"))
            frm.txtDirectory.Text = TestHost.NewFolder()
            File.WriteAllText(Path.Combine(frm.txtDirectory.Text, "River.gcd"), "kept")
            lMessages = TestHost.CloseMessages(Sub() frm.btnOK.PerformClick())
            Assert.That(lMessages, Has.Exactly(1).Contains("already exists"))
            ' The existing file is not overwritten. DialogResult stays None, so the dialog does
            ' not close.
            Assert.AreEqual("kept", File.ReadAllText(Path.Combine(frm.txtDirectory.Text, "River.gcd")))
            Assert.AreEqual(DialogResult.None, frm.DialogResult)
        End Using
        ' None of the refused attempts leaves a project open.
        Assert.IsFalse(GCDExtension.GetGCDExtension(m_app).IsCurrentProject)
    End Sub

    <Test>
    Public Sub CloseProjectClosesItAndDisablesTheProjectCommands()
        Dim sFolder As String = TestHost.NewFolder()
        ProjectManager.CreateProject(Path.Combine(sFolder, "p.gcd"), "p", "", sFolder)
        Dim closeCmd As New CloseProjectCmd()
        closeCmd.OnCreate(m_app)
        Assert.IsTrue(closeCmd.Enabled)

        ' Clicking closes the project. The same command instance then reads as disabled, while the
        ' create command is enabled.
        closeCmd.OnClick()
        Assert.IsFalse(GCDExtension.GetGCDExtension(m_app).IsCurrentProject)
        Assert.IsFalse(closeCmd.Enabled)
        Assert.IsTrue(New CreateNewProjectCmd().Enabled)
    End Sub

End Class
