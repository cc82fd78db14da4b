Imports GCDPluggin.GISCode.GCD.GCDProject
Imports GCDPluggin.GISCode.GISDataStructures

''' <summary>
''' The DEM surveys of the current project and the associated surfaces of each: add and delete
''' them, and open the error calculation of a survey. Every change is saved in the project file.
''' </summary>
Public Class SurveyLibraryForm

    ''' <summary>
    ''' Kept only to be passed on to ErrorCalculationForm when the error calculation of a survey is
    ''' opened.
    ''' </summary>
    Private m_pArcMap As ESRI.ArcGIS.Framework.IApplication

    Public Sub New(ByVal pArcMap As ESRI.ArcGIS.Framework.IApplication)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        m_pArcMap = pArcMap
        ' The method list comes from the survey types loaded in ProjectManager.surveyds; with none
        ' loaded, nothing is selected, and btnAddSurvey_Click then refuses single-method surveys.
        For Each typeRow As SurveyTypes.SurveyTypesRow In ProjectManager.surveyds._SurveyTypes
            cboMethod.Items.Add(typeRow.Name)
        Next
        If cboMethod.Items.Count > 0 Then cboMethod.SelectedIndex = 0
        ' cboSurfaceType must already hold at least one item, since index 0 is set without a
        ' check.
        cboSurfaceType.SelectedIndex = 0
        LoadSurveys()
    End Sub

    ''' <summary>The survey selected in the list, or Nothing.</summary>
    Private ReadOnly Property SelectedSurvey() As ProjectDS.DEMSurveyRow
        Get
            If grdSurveys.CurrentRow Is Nothing Then Return Nothing
            ' Column 0 of grdSurveys holds the DEMSurveyID written by LoadSurveys; the row is
            ' looked up by that key, so Nothing comes back if the survey is no longer in the
            ' dataset.
            Return ProjectManager.ds.DEMSurvey.FindByDEMSurveyID(grdSurveys.CurrentRow.Cells(0).Value)
        End Get
    End Property

    Private Sub LoadSurveys()
        grdSurveys.Rows.Clear()
        For Each demRow As ProjectDS.DEMSurveyRow In ProjectManager.ds.DEMSurvey
            ' The method column shows the single method or, for a masked survey, the mask field: a
            ' field named Method shows "Multiple (Method)".
            grdSurveys.Rows.Add(demRow.DEMSurveyID, demRow.Name, If(demRow.SingleMethod, demRow.SingleMethodType, "Multiple (" & demRow.MethodMaskField & ")"), demRow.CellResolution, demRow.Source)
        Next
        ' Refilling the grid moves the current row, so the surface grid and survey buttons are
        ' refreshed for whatever row is now current.
        LoadSurfaces()
    End Sub

    Private Sub LoadSurfaces()
        grdSurfaces.Rows.Clear()
        Dim demRow As ProjectDS.DEMSurveyRow = SelectedSurvey
        ' Delete survey and error surface read SelectedSurvey without checking for Nothing, so
        ' they are enabled only while a survey is current.
        btnDeleteSurvey.Enabled = demRow IsNot Nothing
        btnErrorSurface.Enabled = demRow IsNot Nothing
        grpSurfaces.Enabled = demRow IsNot Nothing
        If demRow Is Nothing Then Return
        ' Only child rows of the current survey are listed; column 0 keeps their
        ' AssociatedSurfaceID for btnRemoveSurface_Click.
        For Each surface As ProjectDS.AssociatedSurfaceRow In demRow.GetAssociatedSurfaceRows()
            grdSurfaces.Rows.Add(surface.AssociatedSurfaceID, surface.Name, surface.Type, surface.Source)
        Next
    End Sub

    Private Sub grdSurveys_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSurveys.SelectionChanged
        LoadSurfaces()
    End Sub

    Private Sub btnBrowseRaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseRaster.Click, btnBrowseSurface.Click, btnBrowseMask.Click
        ' One handler serves three buttons: the raster button fills txtRaster, the surface button
        ' fills txtSurfaceRaster, and any other sender (the mask button) fills txtMask.
        Dim txtPath As TextBox = If(sender Is btnBrowseRaster, txtRaster, If(sender Is btnBrowseSurface, txtSurfaceRaster, txtMask))
        Using dlg As New OpenFileDialog
            dlg.Filter = If(sender Is btnBrowseMask, "Shapefiles (*.shp)|*.shp", "Rasters (*.tif;*.img;*.asc)|*.tif;*.img;*.asc|All files (*.*)|*.*")
            If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then txtPath.Text = dlg.FileName
        End Using
    End Sub

    Private Sub rdoSingle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoSingle.CheckedChanged
        ' Handling only rdoSingle is enough when both radio buttons share a container, since
        ' checking rdoMulti unchecks rdoSingle and raises this event.
        cboMethod.Enabled = rdoSingle.Checked
        txtMask.Enabled = Not rdoSingle.Checked
        btnBrowseMask.Enabled = Not rdoSingle.Checked
        txtMaskField.Enabled = Not rdoSingle.Checked
    End Sub

    Private Sub btnAddSurvey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSurvey.Click
        Dim sName As String = txtName.Text.Trim
        ' A blank name falls back to the raster's file name without extension, e.g.
        ' C:\dems\dem2010.tif gives "dem2010"; this happens only when the file exists.
        If String.IsNullOrEmpty(sName) AndAlso IO.File.Exists(txtRaster.Text) Then sName = IO.Path.GetFileNameWithoutExtension(txtRaster.Text)

        If Not IO.File.Exists(txtRaster.Text) Then
            MsgBox("Please choose the raster of the DEM survey.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
        ElseIf ProjectManager.ds.DEMSurvey.Any(Function(r) String.Compare(r.Name, sName, True) = 0) Then
            MsgBox("The project already has a DEM survey called '" & sName & "'. Please choose another name.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
        ElseIf rdoSingle.Checked AndAlso cboMethod.SelectedIndex < 0 Then
            MsgBox("Please choose the survey method.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
        ElseIf rdoMulti.Checked AndAlso Not (IO.File.Exists(txtMask.Text) AndAlso New PolygonDataSource(txtMask.Text).FindField(txtMaskField.Text) > 0) Then
            MsgBox("Please choose a method mask polygon shapefile and the field in it that names the survey method.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
        Else
            Try
                ' Opening the raster supplies the path, cell size and extent of the new row; a
                ' raster that fails to open lands in the Catch before any row is added.
                Dim gDEM As New RasterGDAL(txtRaster.Text, -1, "")
                ' The method is filled only for a single-method survey, and the mask path and
                ' field only for a masked one; otherwise empty strings are used. The extent, path
                ' and cell size are each passed twice, and Project(0) requires a project row in
                ' the dataset.
                Dim demRow As ProjectDS.DEMSurveyRow = ProjectManager.ds.DEMSurvey.AddDEMSurveyRow(sName, gDEM.FullPath, If(rdoSingle.Checked, cboMethod.Text, ""), If(rdoMulti.Checked, txtMask.Text, ""), "", ProjectManager.ds.Project(0), _
                    rdoSingle.Checked, rdoMulti.Checked, If(rdoMulti.Checked, txtMaskField.Text, ""), gDEM.CellSize, gDEM.Left, gDEM.Bottom, gDEM.Right, gDEM.Top, _
                    gDEM.Left, gDEM.Bottom, gDEM.Right, gDEM.Top, gDEM.FullPath, Environment.MachineName, gDEM.CellSize)
                ' Saving happens before the layer is added to the map, so a failure while adding
                ' the layer is reported by the Catch, but the new survey stays saved.
                ProjectManager.save()
                If My.Settings.AddInputLayersToMap Then ProjectManager.ArcMapManager.AddDEMSurvey(demRow)
                txtName.Text = ""
                txtRaster.Text = ""
                LoadSurveys()
                ' The new row was added last to DEMSurvey, so the last grid row is the new survey;
                ' making it current shows its surfaces.
                grdSurveys.CurrentCell = grdSurveys.Rows(grdSurveys.Rows.Count - 1).Cells(1)
            Catch ex As Exception
                GISCode.ErrorHandling.Exceptions.HandleExceptionUI(ex, "The DEM survey could not be added.")
            End Try
        End If
    End Sub

    Private Sub btnDeleteSurvey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSurvey.Click
        ' No Nothing check here: the button is enabled only while a survey is current.
        Dim demRow As ProjectDS.DEMSurveyRow = SelectedSurvey
        If MsgBox("Delete the DEM survey '" & demRow.Name & "' with its associated and error surfaces from the project?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, My.Resources.ApplicationNameLong) = MsgBoxResult.Yes Then
            ' Delete marks the row in ProjectManager.ds, save writes the project file, and
            ' LoadSurveys refills both grids and the button states.
            demRow.Delete()
            ProjectManager.save()
            LoadSurveys()
        End If
    End Sub

    Private Sub btnErrorSurface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErrorSurface.Click
        ' Shown modally for the survey current at the click, and disposed when it closes.
        Using frm As New ErrorCalculationForm(m_pArcMap, SelectedSurvey)
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub btnAddSurface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSurface.Click
        Dim demRow As ProjectDS.DEMSurveyRow = SelectedSurvey
        ' Unlike the survey name, the surface name is neither trimmed nor defaulted, so a name
        ' made only of spaces passes.
        If String.IsNullOrEmpty(txtSurfaceName.Text) OrElse Not IO.File.Exists(txtSurfaceRaster.Text) Then
            MsgBox("Please give the associated surface a name and choose its raster.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
        ElseIf demRow.GetAssociatedSurfaceRows().Any(Function(r) String.Compare(r.Name, txtSurfaceName.Text, True) = 0) Then
            MsgBox("The survey already has an associated surface called '" & txtSurfaceName.Text & "'.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
        Else
            ProjectManager.ds.AssociatedSurface.AddAssociatedSurfaceRow(demRow, txtSurfaceName.Text, txtSurfaceRaster.Text, cboSurfaceType.Text, txtSurfaceRaster.Text)
            ProjectManager.save()
            txtSurfaceName.Text = ""
            txtSurfaceRaster.Text = ""
            LoadSurfaces()
        End If
    End Sub

    Private Sub btnRemoveSurface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveSurface.Click
        If grdSurfaces.CurrentRow Is Nothing Then Return
        Dim nID As Integer = grdSurfaces.CurrentRow.Cells(0).Value
        ' First throws InvalidOperationException if no row has this ID, so the grid must only hold
        ' IDs still present in ProjectManager.ds.
        ProjectManager.ds.AssociatedSurface.First(Function(r) r.AssociatedSurfaceID = nID).Delete()
        ProjectManager.save()
        LoadSurfaces()
    End Sub

End Class
