<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SurveyLibraryForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpSurveys = New System.Windows.Forms.GroupBox()
        Me.grdSurveys = New System.Windows.Forms.DataGridView()
        Me.btnDeleteSurvey = New System.Windows.Forms.Button()
        Me.btnErrorSurface = New System.Windows.Forms.Button()
        Me.grpAdd = New System.Windows.Forms.GroupBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblRaster = New System.Windows.Forms.Label()
        Me.txtRaster = New System.Windows.Forms.TextBox()
        Me.btnBrowseRaster = New System.Windows.Forms.Button()
        Me.rdoSingle = New System.Windows.Forms.RadioButton()
        Me.cboMethod = New System.Windows.Forms.ComboBox()
        Me.rdoMulti = New System.Windows.Forms.RadioButton()
        Me.txtMask = New System.Windows.Forms.TextBox()
        Me.btnBrowseMask = New System.Windows.Forms.Button()
        Me.lblMaskField = New System.Windows.Forms.Label()
        Me.txtMaskField = New System.Windows.Forms.TextBox()
        Me.btnAddSurvey = New System.Windows.Forms.Button()
        Me.grpSurfaces = New System.Windows.Forms.GroupBox()
        Me.grdSurfaces = New System.Windows.Forms.DataGridView()
        Me.lblSurfaceName = New System.Windows.Forms.Label()
        Me.txtSurfaceName = New System.Windows.Forms.TextBox()
        Me.lblSurfaceType = New System.Windows.Forms.Label()
        Me.cboSurfaceType = New System.Windows.Forms.ComboBox()
        Me.btnRemoveSurface = New System.Windows.Forms.Button()
        Me.lblSurfaceRaster = New System.Windows.Forms.Label()
        Me.txtSurfaceRaster = New System.Windows.Forms.TextBox()
        Me.btnBrowseSurface = New System.Windows.Forms.Button()
        Me.btnAddSurface = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.colSurveyID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMethod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCellSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSurfaceID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSurfaceName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSurfaceType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSurfaceSource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SuspendLayout()
        '
        'grpSurveys
        '
        Me.grpSurveys.Location = New System.Drawing.Point(12, 12)
        Me.grpSurveys.Size = New System.Drawing.Size(660, 200)
        Me.grpSurveys.Text = "DEM Surveys"
        Me.grpSurveys.Name = "grpSurveys"
        '
        'grdSurveys
        '
        Me.grdSurveys.Location = New System.Drawing.Point(6, 19)
        Me.grdSurveys.Size = New System.Drawing.Size(648, 145)
        Me.grdSurveys.Name = "grdSurveys"
        Me.grdSurveys.AllowUserToAddRows = False
        Me.grdSurveys.AllowUserToDeleteRows = False
        Me.grdSurveys.ReadOnly = True
        Me.grdSurveys.RowHeadersVisible = False
        Me.grdSurveys.MultiSelect = False
        Me.grdSurveys.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSurveys.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSurveyID, Me.colName, Me.colMethod, Me.colCellSize, Me.colSource})
        Me.grpSurveys.Controls.Add(Me.grdSurveys)
        '
        'btnDeleteSurvey
        '
        Me.btnDeleteSurvey.Location = New System.Drawing.Point(6, 170)
        Me.btnDeleteSurvey.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteSurvey.Text = "Delete"
        Me.btnDeleteSurvey.Name = "btnDeleteSurvey"
        Me.grpSurveys.Controls.Add(Me.btnDeleteSurvey)
        '
        'btnErrorSurface
        '
        Me.btnErrorSurface.Location = New System.Drawing.Point(87, 170)
        Me.btnErrorSurface.Size = New System.Drawing.Size(110, 23)
        Me.btnErrorSurface.Text = "Error Surface..."
        Me.btnErrorSurface.Name = "btnErrorSurface"
        Me.grpSurveys.Controls.Add(Me.btnErrorSurface)
        '
        'grpAdd
        '
        Me.grpAdd.Location = New System.Drawing.Point(12, 218)
        Me.grpAdd.Size = New System.Drawing.Size(660, 130)
        Me.grpAdd.Text = "Add a DEM Survey"
        Me.grpAdd.Name = "grpAdd"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(6, 22)
        Me.lblName.AutoSize = True
        Me.lblName.Text = "Name:"
        Me.lblName.Name = "lblName"
        Me.grpAdd.Controls.Add(Me.lblName)
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(130, 19)
        Me.txtName.Size = New System.Drawing.Size(200, 20)
        Me.txtName.Name = "txtName"
        Me.grpAdd.Controls.Add(Me.txtName)
        '
        'lblRaster
        '
        Me.lblRaster.Location = New System.Drawing.Point(6, 48)
        Me.lblRaster.AutoSize = True
        Me.lblRaster.Text = "Raster:"
        Me.lblRaster.Name = "lblRaster"
        Me.grpAdd.Controls.Add(Me.lblRaster)
        '
        'txtRaster
        '
        Me.txtRaster.Location = New System.Drawing.Point(130, 45)
        Me.txtRaster.Size = New System.Drawing.Size(490, 20)
        Me.txtRaster.Name = "txtRaster"
        Me.grpAdd.Controls.Add(Me.txtRaster)
        '
        'btnBrowseRaster
        '
        Me.btnBrowseRaster.Location = New System.Drawing.Point(626, 43)
        Me.btnBrowseRaster.Size = New System.Drawing.Size(28, 23)
        Me.btnBrowseRaster.Text = "..."
        Me.btnBrowseRaster.Name = "btnBrowseRaster"
        Me.grpAdd.Controls.Add(Me.btnBrowseRaster)
        '
        'rdoSingle
        '
        Me.rdoSingle.Location = New System.Drawing.Point(6, 72)
        Me.rdoSingle.AutoSize = True
        Me.rdoSingle.Checked = True
        Me.rdoSingle.Text = "Single method:"
        Me.rdoSingle.Name = "rdoSingle"
        Me.grpAdd.Controls.Add(Me.rdoSingle)
        '
        'cboMethod
        '
        Me.cboMethod.Location = New System.Drawing.Point(130, 71)
        Me.cboMethod.Size = New System.Drawing.Size(200, 21)
        Me.cboMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMethod.Name = "cboMethod"
        Me.grpAdd.Controls.Add(Me.cboMethod)
        '
        'rdoMulti
        '
        Me.rdoMulti.Location = New System.Drawing.Point(6, 98)
        Me.rdoMulti.AutoSize = True
        Me.rdoMulti.Text = "Method mask:"
        Me.rdoMulti.Name = "rdoMulti"
        Me.grpAdd.Controls.Add(Me.rdoMulti)
        '
        'txtMask
        '
        Me.txtMask.Location = New System.Drawing.Point(130, 97)
        Me.txtMask.Size = New System.Drawing.Size(290, 20)
        Me.txtMask.Enabled = False
        Me.txtMask.Name = "txtMask"
        Me.grpAdd.Controls.Add(Me.txtMask)
        '
        'btnBrowseMask
        '
        Me.btnBrowseMask.Location = New System.Drawing.Point(426, 95)
        Me.btnBrowseMask.Size = New System.Drawing.Size(28, 23)
        Me.btnBrowseMask.Text = "..."
        Me.btnBrowseMask.Enabled = False
        Me.btnBrowseMask.Name = "btnBrowseMask"
        Me.grpAdd.Controls.Add(Me.btnBrowseMask)
        '
        'lblMaskField
        '
        Me.lblMaskField.Location = New System.Drawing.Point(462, 100)
        Me.lblMaskField.AutoSize = True
        Me.lblMaskField.Text = "Field:"
        Me.lblMaskField.Name = "lblMaskField"
        Me.grpAdd.Controls.Add(Me.lblMaskField)
        '
        'txtMaskField
        '
        Me.txtMaskField.Location = New System.Drawing.Point(500, 97)
        Me.txtMaskField.Size = New System.Drawing.Size(73, 20)
        Me.txtMaskField.Enabled = False
        Me.txtMaskField.Name = "txtMaskField"
        Me.grpAdd.Controls.Add(Me.txtMaskField)
        '
        'btnAddSurvey
        '
        Me.btnAddSurvey.Location = New System.Drawing.Point(579, 95)
        Me.btnAddSurvey.Size = New System.Drawing.Size(75, 23)
        Me.btnAddSurvey.Text = "Add"
        Me.btnAddSurvey.Name = "btnAddSurvey"
        Me.grpAdd.Controls.Add(Me.btnAddSurvey)
        '
        'grpSurfaces
        '
        Me.grpSurfaces.Location = New System.Drawing.Point(12, 354)
        Me.grpSurfaces.Size = New System.Drawing.Size(660, 196)
        Me.grpSurfaces.Text = "Associated Surfaces of the Selected Survey"
        Me.grpSurfaces.Name = "grpSurfaces"
        '
        'grdSurfaces
        '
        Me.grdSurfaces.Location = New System.Drawing.Point(6, 19)
        Me.grdSurfaces.Size = New System.Drawing.Size(648, 100)
        Me.grdSurfaces.Name = "grdSurfaces"
        Me.grdSurfaces.AllowUserToAddRows = False
        Me.grdSurfaces.AllowUserToDeleteRows = False
        Me.grdSurfaces.ReadOnly = True
        Me.grdSurfaces.RowHeadersVisible = False
        Me.grdSurfaces.MultiSelect = False
        Me.grdSurfaces.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSurfaces.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSurfaceID, Me.colSurfaceName, Me.colSurfaceType, Me.colSurfaceSource})
        Me.grpSurfaces.Controls.Add(Me.grdSurfaces)
        '
        'lblSurfaceName
        '
        Me.lblSurfaceName.Location = New System.Drawing.Point(6, 131)
        Me.lblSurfaceName.AutoSize = True
        Me.lblSurfaceName.Text = "Name:"
        Me.lblSurfaceName.Name = "lblSurfaceName"
        Me.grpSurfaces.Controls.Add(Me.lblSurfaceName)
        '
        'txtSurfaceName
        '
        Me.txtSurfaceName.Location = New System.Drawing.Point(60, 128)
        Me.txtSurfaceName.Size = New System.Drawing.Size(150, 20)
        Me.txtSurfaceName.Name = "txtSurfaceName"
        Me.grpSurfaces.Controls.Add(Me.txtSurfaceName)
        '
        'lblSurfaceType
        '
        Me.lblSurfaceType.Location = New System.Drawing.Point(220, 131)
        Me.lblSurfaceType.AutoSize = True
        Me.lblSurfaceType.Text = "Type:"
        Me.lblSurfaceType.Name = "lblSurfaceType"
        Me.grpSurfaces.Controls.Add(Me.lblSurfaceType)
        '
        'cboSurfaceType
        '
        Me.cboSurfaceType.Location = New System.Drawing.Point(260, 128)
        Me.cboSurfaceType.Size = New System.Drawing.Size(150, 21)
        Me.cboSurfaceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSurfaceType.Name = "cboSurfaceType"
        Me.cboSurfaceType.Items.AddRange(New Object() {"Slope Analysis", "Point Density", "Roughness", "Other"})
        Me.grpSurfaces.Controls.Add(Me.cboSurfaceType)
        '
        'btnRemoveSurface
        '
        Me.btnRemoveSurface.Location = New System.Drawing.Point(579, 126)
        Me.btnRemoveSurface.Size = New System.Drawing.Size(75, 23)
        Me.btnRemoveSurface.Text = "Remove"
        Me.btnRemoveSurface.Name = "btnRemoveSurface"
        Me.grpSurfaces.Controls.Add(Me.btnRemoveSurface)
        '
        'lblSurfaceRaster
        '
        Me.lblSurfaceRaster.Location = New System.Drawing.Point(6, 160)
        Me.lblSurfaceRaster.AutoSize = True
        Me.lblSurfaceRaster.Text = "Raster:"
        Me.lblSurfaceRaster.Name = "lblSurfaceRaster"
        Me.grpSurfaces.Controls.Add(Me.lblSurfaceRaster)
        '
        'txtSurfaceRaster
        '
        Me.txtSurfaceRaster.Location = New System.Drawing.Point(60, 157)
        Me.txtSurfaceRaster.Size = New System.Drawing.Size(480, 20)
        Me.txtSurfaceRaster.Name = "txtSurfaceRaster"
        Me.grpSurfaces.Controls.Add(Me.txtSurfaceRaster)
        '
        'btnBrowseSurface
        '
        Me.btnBrowseSurface.Location = New System.Drawing.Point(546, 155)
        Me.btnBrowseSurface.Size = New System.Drawing.Size(28, 23)
        Me.btnBrowseSurface.Text = "..."
        Me.btnBrowseSurface.Name = "btnBrowseSurface"
        Me.grpSurfaces.Controls.Add(Me.btnBrowseSurface)
        '
        'btnAddSurface
        '
        Me.btnAddSurface.Location = New System.Drawing.Point(579, 155)
        Me.btnAddSurface.Size = New System.Drawing.Size(75, 23)
        Me.btnAddSurface.Text = "Add"
        Me.btnAddSurface.Name = "btnAddSurface"
        Me.grpSurfaces.Controls.Add(Me.btnAddSurface)
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(597, 562)
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.Text = "Close"
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        '
        'colSurveyID
        '
        Me.colSurveyID.HeaderText = "ID"
        Me.colSurveyID.Name = "colSurveyID"
        Me.colSurveyID.Visible = False
        '
        'colName
        '
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        Me.colName.Width = 150
        '
        'colMethod
        '
        Me.colMethod.HeaderText = "Method"
        Me.colMethod.Name = "colMethod"
        Me.colMethod.Width = 150
        '
        'colCellSize
        '
        Me.colCellSize.HeaderText = "Cell Size"
        Me.colCellSize.Name = "colCellSize"
        Me.colCellSize.Width = 70
        '
        'colSource
        '
        Me.colSource.HeaderText = "Raster"
        Me.colSource.Name = "colSource"
        Me.colSource.Width = 250
        '
        'colSurfaceID
        '
        Me.colSurfaceID.HeaderText = "ID"
        Me.colSurfaceID.Name = "colSurfaceID"
        Me.colSurfaceID.Visible = False
        '
        'colSurfaceName
        '
        Me.colSurfaceName.HeaderText = "Name"
        Me.colSurfaceName.Name = "colSurfaceName"
        Me.colSurfaceName.Width = 150
        '
        'colSurfaceType
        '
        Me.colSurfaceType.HeaderText = "Type"
        Me.colSurfaceType.Name = "colSurfaceType"
        Me.colSurfaceType.Width = 150
        '
        'colSurfaceSource
        '
        Me.colSurfaceSource.HeaderText = "Raster"
        Me.colSurfaceSource.Name = "colSurfaceSource"
        Me.colSurfaceSource.Width = 320
        '
        'SurveyLibraryForm
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(684, 597)
        Me.Controls.Add(Me.grpSurveys)
        Me.Controls.Add(Me.grpAdd)
        Me.Controls.Add(Me.grpSurfaces)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SurveyLibraryForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Survey Library"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpSurveys As System.Windows.Forms.GroupBox
    Friend WithEvents grdSurveys As System.Windows.Forms.DataGridView
    Friend WithEvents btnDeleteSurvey As System.Windows.Forms.Button
    Friend WithEvents btnErrorSurface As System.Windows.Forms.Button
    Friend WithEvents grpAdd As System.Windows.Forms.GroupBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblRaster As System.Windows.Forms.Label
    Friend WithEvents txtRaster As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseRaster As System.Windows.Forms.Button
    Friend WithEvents rdoSingle As System.Windows.Forms.RadioButton
    Friend WithEvents cboMethod As System.Windows.Forms.ComboBox
    Friend WithEvents rdoMulti As System.Windows.Forms.RadioButton
    Friend WithEvents txtMask As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseMask As System.Windows.Forms.Button
    Friend WithEvents lblMaskField As System.Windows.Forms.Label
    Friend WithEvents txtMaskField As System.Windows.Forms.TextBox
    Friend WithEvents btnAddSurvey As System.Windows.Forms.Button
    Friend WithEvents grpSurfaces As System.Windows.Forms.GroupBox
    Friend WithEvents grdSurfaces As System.Windows.Forms.DataGridView
    Friend WithEvents lblSurfaceName As System.Windows.Forms.Label
    Friend WithEvents txtSurfaceName As System.Windows.Forms.TextBox
    Friend WithEvents lblSurfaceType As System.Windows.Forms.Label
    Friend WithEvents cboSurfaceType As System.Windows.Forms.ComboBox
    Friend WithEvents btnRemoveSurface As System.Windows.Forms.Button
    Friend WithEvents lblSurfaceRaster As System.Windows.Forms.Label
    Friend WithEvents txtSurfaceRaster As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseSurface As System.Windows.Forms.Button
    Friend WithEvents btnAddSurface As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents colSurveyID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMethod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCellSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSurfaceID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSurfaceName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSurfaceType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSurfaceSource As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
