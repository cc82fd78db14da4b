<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReservoirForm2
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
        Me.lblSurvey = New System.Windows.Forms.Label()
        Me.cboSurvey = New System.Windows.Forms.ComboBox()
        Me.lblError = New System.Windows.Forms.Label()
        Me.cboError = New System.Windows.Forms.ComboBox()
        Me.lblWaterSurface = New System.Windows.Forms.Label()
        Me.cboWaterSurface = New System.Windows.Forms.ComboBox()
        Me.lblNewWater = New System.Windows.Forms.Label()
        Me.txtWaterSurface = New System.Windows.Forms.TextBox()
        Me.numElevation = New System.Windows.Forms.NumericUpDown()
        Me.btnAddWaterSurface = New System.Windows.Forms.Button()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.grdResults = New System.Windows.Forms.DataGridView()
        Me.zgcChart = New ZedGraph.ZedGraphControl()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblSurvey
        '
        Me.lblSurvey.Location = New System.Drawing.Point(12, 15)
        Me.lblSurvey.AutoSize = True
        Me.lblSurvey.Name = "lblSurvey"
        Me.lblSurvey.TabIndex = 0
        Me.lblSurvey.Text = "Bathymetry (DEM survey):"
        '
        'cboSurvey
        '
        Me.cboSurvey.Location = New System.Drawing.Point(160, 12)
        Me.cboSurvey.Size = New System.Drawing.Size(200, 21)
        Me.cboSurvey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSurvey.Name = "cboSurvey"
        Me.cboSurvey.TabIndex = 1
        '
        'lblError
        '
        Me.lblError.Location = New System.Drawing.Point(12, 42)
        Me.lblError.AutoSize = True
        Me.lblError.Name = "lblError"
        Me.lblError.TabIndex = 2
        Me.lblError.Text = "Error surface:"
        '
        'cboError
        '
        Me.cboError.Location = New System.Drawing.Point(160, 39)
        Me.cboError.Size = New System.Drawing.Size(200, 21)
        Me.cboError.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboError.Name = "cboError"
        Me.cboError.TabIndex = 3
        '
        'lblWaterSurface
        '
        Me.lblWaterSurface.Location = New System.Drawing.Point(12, 69)
        Me.lblWaterSurface.AutoSize = True
        Me.lblWaterSurface.Name = "lblWaterSurface"
        Me.lblWaterSurface.TabIndex = 4
        Me.lblWaterSurface.Text = "Water surface:"
        '
        'cboWaterSurface
        '
        Me.cboWaterSurface.Location = New System.Drawing.Point(160, 66)
        Me.cboWaterSurface.Size = New System.Drawing.Size(200, 21)
        Me.cboWaterSurface.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWaterSurface.Name = "cboWaterSurface"
        Me.cboWaterSurface.TabIndex = 5
        '
        'lblNewWater
        '
        Me.lblNewWater.Location = New System.Drawing.Point(12, 96)
        Me.lblNewWater.AutoSize = True
        Me.lblNewWater.Name = "lblNewWater"
        Me.lblNewWater.TabIndex = 6
        Me.lblNewWater.Text = "New water surface:"
        '
        'txtWaterSurface
        '
        Me.txtWaterSurface.Location = New System.Drawing.Point(160, 93)
        Me.txtWaterSurface.Size = New System.Drawing.Size(120, 20)
        Me.txtWaterSurface.Name = "txtWaterSurface"
        Me.txtWaterSurface.TabIndex = 7
        '
        'numElevation
        '
        Me.numElevation.Location = New System.Drawing.Point(286, 93)
        Me.numElevation.Size = New System.Drawing.Size(74, 20)
        Me.numElevation.DecimalPlaces = 2
        Me.numElevation.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.numElevation.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numElevation.Name = "numElevation"
        Me.numElevation.TabIndex = 8
        '
        'btnAddWaterSurface
        '
        Me.btnAddWaterSurface.Location = New System.Drawing.Point(366, 91)
        Me.btnAddWaterSurface.Size = New System.Drawing.Size(75, 23)
        Me.btnAddWaterSurface.Name = "btnAddWaterSurface"
        Me.btnAddWaterSurface.TabIndex = 9
        Me.btnAddWaterSurface.Text = "Add"
        '
        'btnRun
        '
        Me.btnRun.Location = New System.Drawing.Point(366, 64)
        Me.btnRun.Size = New System.Drawing.Size(75, 23)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.TabIndex = 10
        Me.btnRun.Text = "Run"
        '
        'grdResults
        '
        Me.grdResults.Location = New System.Drawing.Point(12, 124)
        Me.grdResults.Size = New System.Drawing.Size(740, 150)
        Me.grdResults.AllowUserToAddRows = False
        Me.grdResults.AllowUserToDeleteRows = False
        Me.grdResults.ReadOnly = True
        Me.grdResults.RowHeadersVisible = False
        Me.grdResults.Name = "grdResults"
        Me.grdResults.TabIndex = 11
        '
        'zgcChart
        '
        Me.zgcChart.Location = New System.Drawing.Point(12, 280)
        Me.zgcChart.Size = New System.Drawing.Size(740, 300)
        Me.zgcChart.Name = "zgcChart"
        Me.zgcChart.TabIndex = 12
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(677, 588)
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Close"
        '
        'ReservoirForm2
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(764, 623)
        Me.Controls.Add(Me.lblSurvey)
        Me.Controls.Add(Me.cboSurvey)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.cboError)
        Me.Controls.Add(Me.lblWaterSurface)
        Me.Controls.Add(Me.cboWaterSurface)
        Me.Controls.Add(Me.lblNewWater)
        Me.Controls.Add(Me.txtWaterSurface)
        Me.Controls.Add(Me.numElevation)
        Me.Controls.Add(Me.btnAddWaterSurface)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.grdResults)
        Me.Controls.Add(Me.zgcChart)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReservoirForm2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reservoir Analysis"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSurvey As System.Windows.Forms.Label
    Friend WithEvents cboSurvey As System.Windows.Forms.ComboBox
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents cboError As System.Windows.Forms.ComboBox
    Friend WithEvents lblWaterSurface As System.Windows.Forms.Label
    Friend WithEvents cboWaterSurface As System.Windows.Forms.ComboBox
    Friend WithEvents lblNewWater As System.Windows.Forms.Label
    Friend WithEvents txtWaterSurface As System.Windows.Forms.TextBox
    Friend WithEvents numElevation As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnAddWaterSurface As System.Windows.Forms.Button
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents grdResults As System.Windows.Forms.DataGridView
    Friend WithEvents zgcChart As ZedGraph.ZedGraphControl
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
