Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.Framework
Imports GCDPluggin.GISCode.GCD
Imports GCDPluggin.GISCode.GCD.GCDProject
Imports GCDPluggin.GISCode.GISDataStructures

''' <summary>
''' The change detection (DoD) panel, a dockable window of ArcMap: a new and an old DEM survey of
''' the current project with an error surface of each, how to threshold their difference, and Run.
''' The results are saved in the project and their totals shown.
''' </summary>
<ComClass(DoDDockableWindow.ClassId, DoDDockableWindow.InterfaceId, DoDDockableWindow.EventsId), _
 ProgId("GCD.DoDDockableWindow")> _
Public Class DoDDockableWindow
    Implements IDockableWindowDef

#Region "COM GUIDs"
    ' DoDPanelCmd finds the window by this ClassId.
    Public Const ClassId As String = "63577f5f-2916-4acb-8375-11b52c5fcbd8"
    Public Const InterfaceId As String = "5a3b2a1a-a7fe-470f-9ba9-be73cae7cb7e"
    Public Const EventsId As String = "3c5c8867-b749-4d50-b299-a66f82684897"
#End Region

#Region "COM Registration Function(s)"
    ''' <summary>
    ''' This runs when the assembly is registered for COM. It registers the class in ArcMap's
    ''' dockable window category so ArcMap can list the panel. ComVisible(False) keeps the method
    ''' itself off the COM interface.
    ''' </summary>
    <ComRegisterFunction(), ComVisible(False)> _
    Public Shared Sub RegisterFunction(ByVal registerType As Type)
        MxDockableWindows.Register(String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID))
    End Sub

    <ComUnregisterFunction(), ComVisible(False)> _
    Public Shared Sub UnregisterFunction(ByVal registerType As Type)
        ' This removes the category entry that RegisterFunction added when the assembly is
        ' unregistered.
        MxDockableWindows.Unregister(String.Format("HKEY_CLASSES_ROOT\CLSID\{{{0}}}", registerType.GUID))
    End Sub
#End Region

    Private m_pArcMap As IApplication

    Public Sub OnCreate(ByVal hook As Object) Implements IDockableWindowDef.OnCreate
        ' The hook is kept as the ArcMap application so btnRun_Click can write to its status bar.
        m_pArcMap = hook
    End Sub

    Public ReadOnly Property Caption() As String Implements IDockableWindowDef.Caption
        Get
            Return "Change Detection"
        End Get
    End Property

    Public ReadOnly Property WindowName() As String Implements IDockableWindowDef.Name
        Get
            Return "GCD_DoDPanel"
        End Get
    End Property

    Private Sub DoDDockableWindow_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The survey lists are refilled each time the panel is shown, so surveys added meanwhile
        ' appear. Nothing happens while the panel is hidden or no project is open, because Survey
        ' dereferences ProjectManager.ds.
        If Not Visible OrElse ProjectManager.ds Is Nothing Then Return
        For Each cbo As ComboBox In {cboNewDEM, cboOldDEM}
            cbo.Items.Clear()
            cbo.Items.AddRange(ProjectManager.ds.DEMSurvey.Select(Function(r) r.Name).ToArray())
        Next
        ' The method defaults to probabilistic only while none is chosen, so a later choice
        ' survives hiding and showing. Setting the index runs cboMethod_SelectedIndexChanged, and
        ' the list's item order must match the DoDTypes values because indexes are used as the
        ' enum.
        If cboMethod.SelectedIndex < 0 Then cboMethod.SelectedIndex = DoDTypes.Probablistic
    End Sub

    Private Sub cboDEM_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNewDEM.SelectedIndexChanged, cboOldDEM.SelectedIndexChanged
        ' One handler serves both survey lists; the sender decides which error list to refill.
        Dim cboError As ComboBox = If(sender Is cboNewDEM, cboNewError, cboOldError)
        cboError.Items.Clear()
        Dim demRow As ProjectDS.DEMSurveyRow = Survey(sender)
        If demRow IsNot Nothing Then cboError.Items.AddRange(demRow.GetErrorSurfaceRows().Select(Function(r) r.Name).ToArray())
        ' The first error surface is preselected. A survey with none leaves the list empty, which
        ' btnRun_Click rejects unless the method is minimum level of detection.
        If cboError.Items.Count > 0 Then cboError.SelectedIndex = 0
        ' A name is suggested as new_old, for example "2012_2010", once both surveys are valid. It
        ' overwrites any typed name whenever either survey changes.
        If Survey(cboNewDEM) IsNot Nothing AndAlso Survey(cboOldDEM) IsNot Nothing Then txtName.Text = cboNewDEM.Text & "_" & cboOldDEM.Text
    End Sub

    Private Sub cboMethod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMethod.SelectedIndexChanged
        ' Probabilistic takes a confidence from 0 to 1, default 0.95. Minimum level of detection
        ' takes a threshold up to 1000, default 0.1. Propagated error takes no threshold. Only the
        ' probabilistic method uses the filter. Maximum is set before Value, so switching from a
        ' threshold of 5 to probabilistic clamps to 1 and then sets 0.95.
        Dim bProbabilistic As Boolean = (cboMethod.SelectedIndex = DoDTypes.Probablistic)
        lblThreshold.Text = If(bProbabilistic, "Confidence:", "Threshold:")
        numThreshold.Enabled = (cboMethod.SelectedIndex <> DoDTypes.PropagatedError)
        numThreshold.Maximum = If(bProbabilistic, 1, 1000)
        numThreshold.Value = If(bProbabilistic, 0.95D, 0.1D)
        chkFilter.Enabled = bProbabilistic
        numFilter.Enabled = bProbabilistic
    End Sub

    Private Function Survey(ByVal cbo As ComboBox) As ProjectDS.DEMSurveyRow
        ' Surveys are matched by the combo's text, so the first survey of that name wins. The
        ' result is Nothing when no survey matches.
        Return ProjectManager.ds.DEMSurvey.FirstOrDefault(Function(r) r.Name = cbo.Text)
    End Function

    Private Shared Function ErrorSurface(ByVal demRow As ProjectDS.DEMSurveyRow, ByVal cbo As ComboBox) As ProjectDS.ErrorSurfaceRow
        Return demRow.GetErrorSurfaceRows().FirstOrDefault(Function(r) r.Name = cbo.Text)
    End Function

    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        Dim newRow As ProjectDS.DEMSurveyRow = Survey(cboNewDEM)
        Dim oldRow As ProjectDS.DEMSurveyRow = Survey(cboOldDEM)
        ' The selected index is cast straight to DoDTypes.
        Dim eType As DoDTypes = cboMethod.SelectedIndex
        ' "Is" compares row references, so picking the same survey twice is caught.
        If newRow Is Nothing OrElse oldRow Is Nothing OrElse newRow Is oldRow Then
            MsgBox("Please choose two different DEM surveys.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
            Return
        End If
        Dim newError As ProjectDS.ErrorSurfaceRow = ErrorSurface(newRow, cboNewError)
        Dim oldError As ProjectDS.ErrorSurfaceRow = ErrorSurface(oldRow, cboOldError)
        ' A flat minimum level of detection needs no error surfaces; the other two methods need
        ' both.
        If eType <> DoDTypes.MinimumLevelofDetection AndAlso (newError Is Nothing OrElse oldError Is Nothing) Then
            MsgBox("Please choose an error surface of each DEM survey.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
            Return
        End If
        ' The name keys both rows added later, so it must be non-empty and not already used by an
        ' UncertaintyProperties row.
        If String.IsNullOrEmpty(txtName.Text) OrElse ProjectManager.ds.UncertaintyProperties.Any(Function(r) r.Name = txtName.Text) Then
            MsgBox("Please give the change detection a name that no other in the project has.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
            Return
        End If

        Try
            Cursor = Cursors.WaitCursor
            GISCode.ArcMap.ArcMap.SetStatus(m_pArcMap, "Calculating change detection...")
            ' A missing error surface becomes "", which only the minimum level of detection method
            ' can reach.
            Dim input As New ChangeDetectionInput(newRow.Source, oldRow.Source, If(newError Is Nothing, "", newError.Source), If(oldError Is Nothing, "", oldError.Source))
            ' From here on, the four paths are read back from input rather than taken from the
            ' rows' sources.
            Concurrency.ConcurrencyManager.CreateConcurrentRastersForChangeDetection(input)

            Dim sFolder As String = ProjectManager.OutputManager.ChangeDetectionFolder(newRow.Name, oldRow.Name)
            Dim dod As New UncertaintyAnalysisClass
            dod.newSurvey = input.NewSurveyPath
            dod.oldSurvey = input.OldSurveyPath
            dod.newError = input.NewErrorPath
            dod.oldError = input.OldErrorPath
            ' Each output name is made unique within the change detection folder, so earlier
            ' results there are not overwritten.
            dod.m_sDoDRasterRaw = Raster.GetNewSafeName(sFolder, "dodRaw")
            dod.m_sDoDRasterThresholded = Raster.GetNewSafeName(sFolder, "dodThresh")
            dod.RawHist = GISCode.FileSystem.FileSystem.GetNewSafeFileName(sFolder, "RawHist", "csv")
            dod.ProbabilityHist = GISCode.FileSystem.FileSystem.GetNewSafeFileName(sFolder, "ThreshHist", "csv")
            ' sRaw is the raw raster recorded in the project. Only propagated error writes it
            ' separately, as PropError.
            Dim sRaw As String = dod.m_sDoDRasterRaw
            Select Case eType
                Case DoDTypes.MinimumLevelofDetection
                    dod.CalculateMinLoDDoD(numThreshold.Value)
                Case DoDTypes.PropagatedError
                    sRaw = Raster.GetNewSafeName(sFolder, "PropError")
                    dod.CalculatePropogatedDoD(dod.newSurvey, dod.oldSurvey, dod.newError, dod.oldError, dod.m_sDoDRasterThresholded, sRaw, dod.RawHist, dod.ProbabilityHist)
                Case DoDTypes.Probablistic
                    dod.m_fProbability = numThreshold.Value
                    dod.m_bBaysian = chkFilter.Checked
                    ' A filter size of 0 is stored when the filter is off.
                    dod.filterSize = If(chkFilter.Checked, numFilter.Value, 0)
                    dod.CalculateProbabilityDoD()
            End Select
            ' Whatever the method, the totals come from the two histogram CSVs the calculation
            ' wrote.
            Dim stats As New StatsDataClass(dod.RawHist, dod.ProbabilityHist)

            ' The project rows are added only after the calculation returns, so a failed
            ' calculation leaves the project tables untouched.
            Dim dodRow As ProjectDS.DoDTableRow = ProjectManager.ds.DoDTable.AddDoDTableRow(txtName.Text, newRow.Name, oldRow.Name, "", ProjectManager.ds.Project(0))
            ' Thresholds the method does not use are stored as 0. For example, minimum level of
            ' detection at 0.1 stores 0.1 in the first slot and 0 as the probability. Propagated
            ' error stores "" as its threshold text.
            ProjectManager.ds.UncertaintyProperties.AddUncertaintyPropertiesRow(txtName.Text, "", dodRow, If(newError Is Nothing, "", newError.Name), If(oldError Is Nothing, "", oldError.Name), _
                If(eType = DoDTypes.MinimumLevelofDetection, numThreshold.Value, 0), 0, If(eType = DoDTypes.Probablistic, numThreshold.Value, 0), dod.m_bBaysian, dod.filterSize, 0, 0, _
                dod.m_sDoDRasterThresholded, dod.ProbabilityHist, "", False, eType = DoDTypes.MinimumLevelofDetection, eType = DoDTypes.PropagatedError, eType = DoDTypes.Probablistic, _
                newRow.Name, oldRow.Name, sRaw, dod.RawHist, eType.ToString, If(eType = DoDTypes.PropagatedError, "", numThreshold.Value.ToString), stats.TotalThresholdedVolumeOfDifference.ToString, stats.TotalThresholdedNetVolumeDifference.ToString)
            ' The project is saved before the layer is added, so the results are kept even if the
            ' map step throws.
            ProjectManager.save()
            If My.Settings.AddOutputLayersToMap Then ProjectManager.ArcMapManager.AddDoD(dod.m_sDoDRasterThresholded, txtName.Text)

            ' {0,-9:0.###} left-aligns the raw value in nine characters with at most three
            ' decimals. For example, 12.3456 becomes "12.346   ", followed by the thresholded
            ' value.
            txtResults.Text = String.Join(vbCrLf, { _
                "                 Raw      Thresholded", _
                String.Format("Area erosion     {0,-9:0.###}{1:0.###}", stats.TotalAreaOfErosionRaw, stats.TotalAreaOfErosionThresholded), _
                String.Format("Area deposition  {0,-9:0.###}{1:0.###}", stats.TotalAreaOfDepositionRaw, stats.TotalAreaOfDepositionThresholded), _
                String.Format("Volume erosion   {0,-9:0.###}{1:0.###}", stats.TotalVolumeOfErosionRaw, stats.TotalVolumeOfErosionThresholded), _
                String.Format("Vol. deposition  {0,-9:0.###}{1:0.###}", stats.TotalVolumeOfDepositionRaw, stats.TotalVolumeOfDepositionThresholded), _
                String.Format("Vol. difference  {0,-9:0.###}{1:0.###}", stats.TotalRawVolumeOfDifference, stats.TotalThresholdedVolumeOfDifference), _
                String.Format("Net change       {0,-9:0.###}{1:0.###}", stats.TotalRawNetVolumeDifference, stats.TotalThresholdedNetVolumeDifference)})
        Catch ex As Exception
            GISCode.ErrorHandling.Exceptions.HandleExceptionUI(ex, "The change detection could not be completed.")
        Finally
            ' The cursor and status bar are restored on both success and error.
            Cursor = Cursors.Default
            GISCode.ArcMap.ArcMap.SetStatus(m_pArcMap, "")
        End Try
    End Sub

End Class
