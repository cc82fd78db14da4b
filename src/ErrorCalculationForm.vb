Imports GCDPluggin.GISCode.GCD

Public Class ErrorCalculationForm

    Private m_pArcMap As ESRI.ArcGIS.Framework.IApplication
    Public m_nErrorSurfaceID As Integer 'Enter a positive ID if the dialog is working with an existing raster. If set to zero, then a new error surface is being created, so a new ID will be returned.
    Public mask As String
    'added for multiple survey methods
    Public demSource As String
    Public m_pDEM As ESRI.ArcGIS.Geodatabase.IRasterDataset
    Public _IdentifierField As String
    Private m_gMethodMask As GISCode.GISDataStructures.PolygonDataSource
    Private m_DEMRow As ProjectDS.DEMSurveyRow
    Private ReadOnly Property IsNew() As Boolean
        Get
            Return (m_nErrorSurfaceID = 0)
        End Get
    End Property
    Private m_bUserEnteredName As Boolean

    Public ReadOnly Property ErrorSurfaceID() As Integer
        Get
            Return m_nErrorSurfaceID
        End Get
    End Property

    Public Sub New(ByVal pArcMap As ESRI.ArcGIS.Framework.IApplication, ByVal demRow As ProjectDS.DEMSurveyRow, Optional ByVal nErrorTableID As Integer = 0)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_nErrorSurfaceID = nErrorTableID 'if zero then it is new
        m_DEMRow = demRow
        m_pArcMap = pArcMap
        ' A method mask is opened only for multi-method surveys. Otherwise it stays Nothing.
        If m_DEMRow.MultiMethod Then
            m_gMethodMask = New GISCode.GISDataStructures.PolygonDataSource(m_DEMRow.MethodMask)
        Else
            m_gMethodMask = Nothing
        End If

    End Sub

    Private Sub LoadErrorComboBoxTypes()

        ' Item 0 is always "Uniform Error", followed by each FIS library name. LoadSurveyMethods
        ' relies on that index for new rows.
        Dim oColumn As DataGridViewComboBoxColumn = grdErrorProperties.Columns(0)
        oColumn.Items.Add("Uniform Error")
        Dim oFISRow As FISLibrary.FISTableRow
        For Each oFISRow In GCDProject.ProjectManager.fisds.FISTable.Rows
            oColumn.Items.Add(oFISRow.Name)
        Next

    End Sub

    Private Sub LoadSurveyMethods()
        ' For an existing surface, no method rows are added here.
        If IsNew Then

            'Only load survey methods if is a new Error surface. 
            'Otherwise, we are dealing with existing methods
            If m_DEMRow.SingleMethod Then

                'Single method
                Dim idx As Integer = grdErrorProperties.Rows.Add()
                Dim eRow As DataGridViewRow = grdErrorProperties.Rows(idx)
                Dim oCell As DataGridViewComboBoxCell = eRow.Cells(0)
                oCell.Value = oCell.Items(0)
                eRow.Cells(1).Value = m_DEMRow.SingleMethodType
                eRow.Cells(2).Value = GetDefaultErrorValue(m_DEMRow.SingleMethodType)

            ElseIf TypeOf m_gMethodMask Is GISCode.GISDataStructures.PolygonDataSource Then

                'multiple methods
                Dim nMaskFieldIndex As Integer = m_gMethodMask.FindField(m_DEMRow.MethodMaskField)
                If nMaskFieldIndex > 0 Then
                    Dim pFeatureCursor As ESRI.ArcGIS.Geodatabase.IFeatureCursor = m_gMethodMask.FeatureClass.Search(Nothing, True)
                    Dim pFeature As ESRI.ArcGIS.Geodatabase.IFeature = pFeatureCursor.NextFeature
                    Dim listedValues As ArrayList = New ArrayList
                    Dim idx As Integer
                    Do Until pFeature Is Nothing
                        ' Features with a null method value are skipped and get no error row.
                        If Not IsDBNull(pFeature.Value(nMaskFieldIndex)) Then
                            Dim val As String = pFeature.Value(nMaskFieldIndex)
                            ' Produces one grid row per distinct, non-null mask value, in cursor
                            ' order. Features sharing a method value add nothing further.
                            If listedValues.IndexOf(val) < 0 Then 'prevent add of duplicate attribute
                                idx = grdErrorProperties.Rows.Add()
                                Dim eRow As DataGridViewRow = grdErrorProperties.Rows(idx)
                                Dim oCell As DataGridViewComboBoxCell = eRow.Cells(0)
                                oCell.Value = oCell.Items(0)
                                eRow.Cells(1).Value = val
                                eRow.Cells(2).Value = GetDefaultErrorValue(val)
                                listedValues.Add(val)
                            End If
                        End If
                        pFeature = pFeatureCursor.NextFeature
                    Loop
                    If Runtime.InteropServices.Marshal.IsComObject(pFeatureCursor) Then Runtime.InteropServices.Marshal.ReleaseComObject(pFeatureCursor)
                Else
                    Dim e As New System.Exception("ErrorCalculationsForm.LoadSurveyMethods(): Survey method identifier field does not exist in shapefile.")
                    e.Data.Add("Mask Feature class", m_gMethodMask.FullPath)
                    e.Data.Add("Mask Field", m_DEMRow.MethodMaskField)
                    Throw e
                End If

            End If

        End If

    End Sub

    Private Function GetDefaultErrorValue(ByVal sMethod As String) As Double

        Dim default_value As Double = 0.0

        Dim rows() As SurveyTypes.SurveyTypesRow
        ' Quotes are doubled so the method name is treated as a literal inside the DataTable
        ' filter. For example, O'Brien becomes 'O''Brien'.
        rows = GCDProject.ProjectManager.surveyds._SurveyTypes.Select("Name = '" & Replace(sMethod, "'", "''") & "'")

        If rows.Count > 0 Then
            Dim row As SurveyTypes.SurveyTypesRow = rows(0)
            ' If the stored error is not a number, TryParse leaves 0. A method with no survey type
            ' row also gets 0.
            Double.TryParse(row._Error, default_value)
        End If

        Return default_value

    End Function

    Private Sub LoadFISInputs()

        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        'Load List of FIS Inputs for each FIS
        Dim FISNames As New List(Of String)
        Dim row As DataGridViewRow
        For Each row In grdErrorProperties.Rows
            Dim fis As DataGridViewComboBoxCell = row.Cells(0)
            If String.Compare(fis.Value.ToString, "Uniform Error", True) <> 0 Then
                If Not FISNames.Contains(fis.Value) Then
                    FISNames.Add(fis.Value)
                End If
            End If
        Next

        Dim ListedInputs As New List(Of String)

        ' The grid is rebuilt from scratch, so any associated surfaces already chosen are
        ' discarded whenever an error type changes.
        grdFISInputs.Rows.Clear()

        Dim index As Integer
        For Each fisname As String In FISNames
            Dim fisRow As FISLibrary.FISTableRow() = GCDProject.ProjectManager.fisds.FISTable.Select("Name = '" & Replace(fisname, "'", "''") & "'")

            'open fis file
            If System.IO.File.Exists(fisRow(0).Path) Then
                Dim fis As ESSAFISClass = New ESSAFISClass(fisRow(0).Path)

                'get list of input surfaces - get associated surface
                For Each Input As String In fis.inputs
                    ' An input shared by several FISs is listed only once, so one surface mapping
                    ' serves all of them.
                    If Not ListedInputs.Contains(Input) Then
                        index = grdFISInputs.Rows.Add()
                        grdFISInputs.Rows(index).Cells(0).Value = Input
                        ListedInputs.Add(Input)
                    End If
                Next Input
            End If
        Next fisname

        grdFISInputs.Refresh()
        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    Private Sub LoadAssociatedSurfaceComboBoxes()

        Dim oColumn As DataGridViewComboBoxColumn = grdFISInputs.Columns(1)
        Dim oRow As ProjectDS.AssociatedSurfaceRow
        For Each oRow In m_DEMRow.GetAssociatedSurfaceRows
            oColumn.Items.Add(oRow.Name)
        Next

    End Sub

    Private Sub ErrorCalculationForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The Method column takes the width left over after the fixed Error Type and Error Value
        ' columns, less 3 pixels for the grid border.
        grdErrorProperties.Columns(1).Width = grdErrorProperties.Width - grdErrorProperties.Columns(0).Width - grdErrorProperties.Columns(2).Width - 3
        ' Halves the grid width. For example, with a width of 503, Round(251.5) is 252, less 2
        ' gives 250 for each of the two columns.
        grdFISInputs.Columns(0).Width = (Math.Round(grdFISInputs.Width / 2, 0)) - 2.0
        grdFISInputs.Columns(1).Width = grdFISInputs.Columns(0).Width

        'Populate input data structures
        'Load Control Parameters
        grdErrorProperties.Columns(2).HeaderText &= " " & GISCode.ArcMap.ArcMap.GetArcMapDisplayUnitsAsString(m_pArcMap, True)

        ' Order matters here. The Error Type items must exist before LoadSurveyMethods assigns
        ' Items(0) to each new row's combo cell.
        Call LoadErrorComboBoxTypes()
        Call LoadAssociatedSurfaceComboBoxes()
        Call LoadSurveyMethods()

        m_bUserEnteredName = False
        UpdateDefaultName()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If Not ValidateForm() Then
            ' The dialog stays open so the user can correct the form.
            Me.DialogResult = Windows.Forms.DialogResult.None
            Return
        End If

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            btnOK.Enabled = False
            btnCancel.Enabled = False
            GISCode.ArcMap.ArcMap.SetStatus(m_pArcMap, "Calculating error surface...")

            'Save
            Dim pErrorSurface As ProjectDS.ErrorSurfaceRow = SaveErrorCalculationToDataset()

            ' SaveErrorCalculationToDataset returns Nothing on failure, and this check then skips
            ' raster creation.
            If TypeOf pErrorSurface Is ProjectDS.ErrorSurfaceRow Then
                ' Only a saved surface closes the dialog; on a failed save it stays open with its input.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                m_nErrorSurfaceID = pErrorSurface.ErrorSurfaceID
                Dim errorEngine As New GISCode.GCD.ErrorSurfaceEngine(pErrorSurface)
                Dim pErrSurface As GISCode.GISDataStructures.RasterGDAL = errorEngine.CreateErrorSurfaceRaster()

                If My.Settings.AddOutputLayersToMap AndAlso TypeOf pErrSurface Is GISCode.GISDataStructures.RasterGDAL Then
                    GCDProject.ProjectManager.ArcMapManager.AddErrSurface(pErrorSurface)
                End If

                System.Windows.Forms.Cursor.Current = Cursors.Default

                MsgBox("Error raster calculation completed successfully.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)

            End If

        Catch ex As Exception
            GISCode.ErrorHandling.Exceptions.HandleExceptionUI(ex, "There was an error during the calculation.")

        Finally

            ' Runs on both success and failure so the cursor, status bar and buttons are always restored.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            GISCode.ArcMap.ArcMap.SetStatus(m_pArcMap, "")
            btnOK.Enabled = True
            btnCancel.Enabled = True

        End Try

    End Sub

    Private Function SaveErrorCalculationToDataset() As ProjectDS.ErrorSurfaceRow
        Dim pErrorSurface As ProjectDS.ErrorSurfaceRow = Nothing 'get error surface related to this calculation

        ' FISType is only filled in the single-row case, so FIS inputs saved for a multi-method
        ' surface get an empty FIS type.
        Dim FISType As String = String.Empty
        Try
            Dim sErrorType As String
            ' A single row is stored with the type "Uniform Error" in MultiErrorProperties even
            ' when it names a FIS. The FIS name is carried by FISType instead.
            If grdErrorProperties.Rows.Count = 1 Then
                'uniform error type or single FIS error type
                'Identify if uniform error type

                If (String.Compare(grdErrorProperties.Rows(0).Cells("ErrorType").Value, "Uniform Error", True) = 0) Then
                    'Write Uniform Error entry to error surfaces table
                    sErrorType = "Uniform Error"
                Else
                    sErrorType = "FIS"
                    FISType = grdErrorProperties.Rows(0).Cells("ErrorType").Value
                End If

                pErrorSurface = GCDProject.ProjectManager.ds.ErrorSurface.AddErrorSurfaceRow(txtName.Text, sErrorType, Nothing, m_DEMRow)
                GCDProject.ProjectManager.ds.MultiErrorProperties.AddMultiErrorPropertiesRow(grdErrorProperties.Rows(0).Cells("Method").Value, grdErrorProperties.Rows(0).Cells("ErrorValue").Value, pErrorSurface, "Uniform Error")

            Else

                pErrorSurface = GCDProject.ProjectManager.ds.ErrorSurface.AddErrorSurfaceRow(txtName.Text, "Multiple", Nothing, m_DEMRow)

                'Save Multi method error properties
                Dim ePropRow As DataGridViewRow
                For Each ePropRow In grdErrorProperties.Rows
                    GCDProject.ProjectManager.ds.MultiErrorProperties.AddMultiErrorPropertiesRow(ePropRow.Cells("Method").Value, ePropRow.Cells("ErrorValue").Value, pErrorSurface, ePropRow.Cells("ErrorType").Value)
                Next
            End If

            'Save FIS inputs
            Dim FISRow As DataGridViewRow
            For Each FISRow In grdFISInputs.Rows
                GCDProject.ProjectManager.ds.FISInputs.AddFISInputsRow(pErrorSurface, FISRow.Cells("FISInput").Value, FISRow.Cells("AssociatedSurface").Value, FISType)
            Next

            GCDProject.ProjectManager.save()

        Catch ex As Exception
            ' Returning Nothing tells btnOK_Click to skip building the raster. The rows added so far
            ' go, with their property and FIS input rows (cascade), so a retry starts clean.
            If pErrorSurface IsNot Nothing Then pErrorSurface.Delete()
            pErrorSurface = Nothing
            ' A constraint on the name is reported as a duplicate name. Everything else goes to the
            ' general handler.
            If TypeOf ex Is ConstraintException AndAlso ex.Message.Contains("Name") Then
                MsgBox("An error surface with this name already exists. Please enter a new name.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
            Else
                GISCode.ErrorHandling.Exceptions.HandleExceptionUI(ex, "Error saving the error surface to the GCD project.")
            End If
        End Try

        Return pErrorSurface
    End Function

    Private Function ValidateForm() As Boolean

        Dim bUnmappedInput As Boolean = False

        If String.IsNullOrEmpty(txtName.Text) Then
            MsgBox("Please provide a name for this error calculation.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
            Return False

        ElseIf Not (IsNameUniqueForSurvey(m_nErrorSurfaceID, txtName.Text, m_DEMRow.DEMSurveyID)) Then
            MsgBox("The name '" & txtName.Text & "' is already in use by another error surface for this survey. Please choose a unique name.", MsgBoxStyle.Exclamation, My.Resources.ApplicationNameLong)
            Me.DialogResult = Windows.Forms.DialogResult.None
            Return False

        Else
            'Check Error Values are > = 0
            For Each errorRow As DataGridViewRow In grdErrorProperties.Rows
                ' Only uniform rows need a value. FIS rows may leave Error Value blank.
                If String.Compare(errorRow.Cells("ErrorType").Value, "Uniform Error", True) = 0 Then
                    Dim sValue As String
                    sValue = errorRow.Cells("ErrorValue").Value
                    If String.IsNullOrEmpty(sValue) Then
                        MsgBox("Uniform error survey methods must have an error value.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
                        Return False
                    Else
                        Dim value As Double
                        ' Parsing uses the current culture's number format. Zero is accepted.
                        If Double.TryParse(sValue, value) Then
                            If value < 0 Then
                                MsgBox("Invalid uniform error value. All values must be greater than or equal to zero.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
                                Return False
                            End If
                        Else
                            MsgBox("Invalid uniform error value. All values must be greater than or equal to zero.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
                            Return False
                        End If
                    End If
                End If
            Next

            'Check all inputs mapped
            bUnmappedInput = False
            For Each dr As DataGridViewRow In grdFISInputs.Rows
                ' Every listed FIS input must be mapped. An empty grid passes this check.
                If String.IsNullOrEmpty(dr.Cells(1).Value) Then
                    bUnmappedInput = True
                End If
            Next
            If bUnmappedInput Then
                MsgBox("All FIS inputs must have an associated surface selected.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
                Return False
            End If
        End If

        Return True
    End Function

    Private Sub grdErrorProperties_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdErrorProperties.CellValueChanged
        ' Only a change of error type (column 0) changes the FIS inputs.
        If e.ColumnIndex = 0 Then LoadFISInputs()
    End Sub

    Private Sub grdErrorProperties_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grdErrorProperties.EditingControlShowing
        Dim cb As ComboBox = TryCast(e.Control, ComboBox)
        If cb Is Nothing Then
            Return
        End If
        ' First remove event handler to keep from attaching multiple:

        RemoveHandler cb.SelectionChangeCommitted, AddressOf editingComboBox_SelectionChangeCommitted
        ' Now attach the event handler
        AddHandler cb.SelectionChangeCommitted, AddressOf editingComboBox_SelectionChangeCommitted
    End Sub

    Private Sub editingComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        'generate a list of FIS Inputs
        LoadFISInputs()
        ' The sender is the grid's combo editing control.
        Dim editingControl As DataGridViewComboBoxEditingControl = DirectCast(sender, DataGridViewComboBoxEditingControl)
        grdErrorProperties.CurrentCell.Value = editingControl.Items(editingControl.SelectedIndex)
        grdErrorProperties.EndEdit()

        UpdateDefaultName()
    End Sub

    Private Sub UpdateDefaultName()
        ' Once the user has typed in the name box, automatic names stop replacing it.
        If m_bUserEnteredName Then Return

        'Name of the surface
        Dim nDefaultNameNumber As Integer

        Dim nUniformCount As Integer = 0
        Dim nFISCount As Integer = 0
        Dim r As DataGridViewRow
        For Each r In grdErrorProperties.Rows
            ' Every row that is not "Uniform Error" counts as FIS. For example, 1 uniform row
            ' gives "Uniform", 3 give "Multi-Method", and any mix gives "Mixed FIS and Uniform".
            ' With no rows, the suggested name is empty.
            If String.Compare(r.Cells("ErrorType").Value, "Uniform Error") = 0 Then
                nUniformCount += 1
            Else
                nFISCount += 1
            End If
        Next

        'Set the default name
        Dim sSuggestedName As String = ""
        Dim sBaseName As String = ""
        If nUniformCount > 0 Then
            'Uniform
            If nFISCount > 0 Then
                'Mixed
                sBaseName = "Mixed FIS and Uniform"
            Else
                If nUniformCount > 1 Then
                    sBaseName = "Multi-Method"
                Else
                    sBaseName = "Uniform"
                End If
            End If
        ElseIf nFISCount > 0 Then
            'FIS
            sBaseName = "FIS"
        End If

        'Validate the name is unique for the survey
        sSuggestedName = sBaseName
        nDefaultNameNumber = 0
        ' Tries the bare name first, then appends 1, 2, ... For example, if "FIS" and "FIS1"
        ' exist, this yields "FIS2". The check runs against every error surface in the project,
        ' not just this survey's. After 999 tries the last candidate is kept even if taken, and
        ' ValidateForm still rejects a clash on OK.
        Do
            If nDefaultNameNumber > 0 Then
                sSuggestedName = sBaseName & nDefaultNameNumber.ToString
            End If
            nDefaultNameNumber += 1
        Loop While GCDProject.ProjectManager.ds.ErrorSurface.Select("Name Like '" & sSuggestedName & "'").Count > 0 AndAlso nDefaultNameNumber < 999

        txtName.Text = sSuggestedName
    End Sub

    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        ' Any key press counts, including navigation keys. Setting txtName.Text from code does not
        ' raise KeyDown, so automatic names never set this flag.
        m_bUserEnteredName = True
    End Sub

    ''' <summary>
    ''' Tests if an error surface name is available for use in a given survey.
    ''' </summary>
    ''' <param name="nErrorSurfaceID">The unique ID of the error surface if it already exists. If the error surface is
    ''' new, provide a value of zero.</param>
    ''' <param name="sErrorSurfaceName">The error surface name to check.</param>
    ''' <param name="nDEMSurveyID">The ID of the GCD survey.</param>
    ''' <returns>True if the name is available to use. False if an error surface with that name is currently in the
    ''' GCD project for the given survey.</returns>
    ''' <remarks>An exception is thrown if the name is null or empty.</remarks>
    Public Shared Function IsNameUniqueForSurvey(ByVal nErrorSurfaceID As Integer, ByVal sErrorSurfaceName As String, ByVal nDEMSurveyID As Integer) As Boolean

        If String.IsNullOrEmpty(sErrorSurfaceName) Then
            Throw New System.Exception("The error surface name cannot be null or empty.")
        End If

        Dim pErrorSurfaceRow As ProjectDS.ErrorSurfaceRow
        ' Only surfaces of the given survey are compared, so the same name may exist under another
        ' survey.
        For Each pErrorSurfaceRow In GCDProject.ProjectManager.ds.ErrorSurface.Select("DEMSurveyID = " & nDEMSurveyID)
            ' Skips the surface being edited so its current name does not count as a clash.
            If (nErrorSurfaceID <> pErrorSurfaceRow.ErrorSurfaceID) Then
                ' They are different error surfaces. This matters if you have a name edit
                ' that results in error N being renamed to the original name of error M.
                If pErrorSurfaceRow.Name = sErrorSurfaceName Then
                    Return False
                End If
            End If
        Next pErrorSurfaceRow

        Return True
    End Function

    ''' <summary>
    ''' Returns a unique name for an error surface for a given GCD survey. The name is guaranteed to be unique for
    ''' the survey both for name in the GCD project and for the error surface raster dataset in the output folder.
    ''' </summary>
    ''' <param name="nErrorSurfaceID">The unique ID of the error surface if it already exists. If the error surface is
    ''' new, provide a value of zero.</param>
    ''' <param name="sErrorSurfaceName">The ideal error surface name, which will be altered if it is not unique.</param>
    ''' <param name="nDEMSurveyID">The ID of the GCD survey.</param>
    ''' <returns>The unique name.</returns>
    Public Shared Function GetUniqueNameForSurvey(ByVal nErrorSurfaceID As Integer, ByVal sErrorSurfaceName As String, ByVal nDEMSurveyID As Integer) As String
        Dim pDEMSurveyRow As ProjectDS.DEMSurveyRow = GCDProject.ProjectManager.ds.DEMSurvey.FindByDEMSurveyID(nDEMSurveyID)
        Dim nDefaultNameNumber As Integer

        Dim sDefaultName As String = String.Empty
        nDefaultNameNumber = 0
        Dim success As Boolean = True
        ' Appends "_1", "_2", ..., so a taken "Uniform" becomes "Uniform_1". A candidate is
        ' accepted only when the project name is free and no raster already exists at its output
        ' path. There is no upper limit on attempts.
        Do
            sDefaultName = sErrorSurfaceName
            If nDefaultNameNumber > 0 Then
                sDefaultName &= "_" & nDefaultNameNumber.ToString
            End If

            Dim sExistingRasterPath As String = GCDProject.ProjectManager.OutputManager.ErrorSurfaceRasterPath(pDEMSurveyRow.Name, sDefaultName, True)
            success = IsNameUniqueForSurvey(nErrorSurfaceID, sDefaultName, nDEMSurveyID) _
                AndAlso Not GISCode.GISDataStructures.Raster.Exists(sExistingRasterPath)
            nDefaultNameNumber += 1
        Loop Until success = True

        Return sDefaultName
    End Function

    Private Sub txtName_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtName.TextChanged
        Dim sPath As String = String.Empty
        ' An empty name shows an empty raster path rather than computing one.
        If Not String.IsNullOrEmpty(txtName.Text) Then
            sPath = GCDProject.ProjectManager.OutputManager.ErrorSurfaceRasterPath(m_DEMRow.Name, txtName.Text, False)
        End If
        txtRasterPath.Text = sPath

    End Sub
End Class
