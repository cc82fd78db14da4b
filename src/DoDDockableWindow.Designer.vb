<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DoDDockableWindow
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblNew = New System.Windows.Forms.Label()
        Me.cboNewDEM = New System.Windows.Forms.ComboBox()
        Me.lblNewError = New System.Windows.Forms.Label()
        Me.cboNewError = New System.Windows.Forms.ComboBox()
        Me.lblOld = New System.Windows.Forms.Label()
        Me.cboOldDEM = New System.Windows.Forms.ComboBox()
        Me.lblOldError = New System.Windows.Forms.Label()
        Me.cboOldError = New System.Windows.Forms.ComboBox()
        Me.lblMethod = New System.Windows.Forms.Label()
        Me.cboMethod = New System.Windows.Forms.ComboBox()
        Me.lblThreshold = New System.Windows.Forms.Label()
        Me.numThreshold = New System.Windows.Forms.NumericUpDown()
        Me.chkFilter = New System.Windows.Forms.CheckBox()
        Me.numFilter = New System.Windows.Forms.NumericUpDown()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.txtResults = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lblNew
        '
        Me.lblNew.Location = New System.Drawing.Point(6, 9)
        Me.lblNew.AutoSize = True
        Me.lblNew.Name = "lblNew"
        Me.lblNew.TabIndex = 0
        Me.lblNew.Text = "New DEM:"
        '
        'cboNewDEM
        '
        Me.cboNewDEM.Location = New System.Drawing.Point(100, 6)
        Me.cboNewDEM.Size = New System.Drawing.Size(180, 21)
        Me.cboNewDEM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNewDEM.Name = "cboNewDEM"
        Me.cboNewDEM.TabIndex = 1
        '
        'lblNewError
        '
        Me.lblNewError.Location = New System.Drawing.Point(6, 36)
        Me.lblNewError.AutoSize = True
        Me.lblNewError.Name = "lblNewError"
        Me.lblNewError.TabIndex = 2
        Me.lblNewError.Text = "Error surface:"
        '
        'cboNewError
        '
        Me.cboNewError.Location = New System.Drawing.Point(100, 33)
        Me.cboNewError.Size = New System.Drawing.Size(180, 21)
        Me.cboNewError.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNewError.Name = "cboNewError"
        Me.cboNewError.TabIndex = 3
        '
        'lblOld
        '
        Me.lblOld.Location = New System.Drawing.Point(6, 69)
        Me.lblOld.AutoSize = True
        Me.lblOld.Name = "lblOld"
        Me.lblOld.TabIndex = 4
        Me.lblOld.Text = "Old DEM:"
        '
        'cboOldDEM
        '
        Me.cboOldDEM.Location = New System.Drawing.Point(100, 66)
        Me.cboOldDEM.Size = New System.Drawing.Size(180, 21)
        Me.cboOldDEM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOldDEM.Name = "cboOldDEM"
        Me.cboOldDEM.TabIndex = 5
        '
        'lblOldError
        '
        Me.lblOldError.Location = New System.Drawing.Point(6, 96)
        Me.lblOldError.AutoSize = True
        Me.lblOldError.Name = "lblOldError"
        Me.lblOldError.TabIndex = 6
        Me.lblOldError.Text = "Error surface:"
        '
        'cboOldError
        '
        Me.cboOldError.Location = New System.Drawing.Point(100, 93)
        Me.cboOldError.Size = New System.Drawing.Size(180, 21)
        Me.cboOldError.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOldError.Name = "cboOldError"
        Me.cboOldError.TabIndex = 7
        '
        'lblMethod
        '
        Me.lblMethod.Location = New System.Drawing.Point(6, 129)
        Me.lblMethod.AutoSize = True
        Me.lblMethod.Name = "lblMethod"
        Me.lblMethod.TabIndex = 8
        Me.lblMethod.Text = "Method:"
        '
        'cboMethod
        '
        Me.cboMethod.Location = New System.Drawing.Point(100, 126)
        Me.cboMethod.Size = New System.Drawing.Size(180, 21)
        Me.cboMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMethod.Items.AddRange(New Object() {"Minimum level of detection", "Propagated error", "Probabilistic"})
        Me.cboMethod.Name = "cboMethod"
        Me.cboMethod.TabIndex = 9
        '
        'lblThreshold
        '
        Me.lblThreshold.Location = New System.Drawing.Point(6, 156)
        Me.lblThreshold.AutoSize = True
        Me.lblThreshold.Name = "lblThreshold"
        Me.lblThreshold.TabIndex = 10
        Me.lblThreshold.Text = "Threshold:"
        '
        'numThreshold
        '
        Me.numThreshold.Location = New System.Drawing.Point(100, 153)
        Me.numThreshold.Size = New System.Drawing.Size(80, 20)
        Me.numThreshold.DecimalPlaces = 3
        Me.numThreshold.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numThreshold.Name = "numThreshold"
        Me.numThreshold.TabIndex = 11
        '
        'chkFilter
        '
        Me.chkFilter.Location = New System.Drawing.Point(6, 180)
        Me.chkFilter.AutoSize = True
        Me.chkFilter.Name = "chkFilter"
        Me.chkFilter.TabIndex = 12
        Me.chkFilter.Text = "Spatial coherence, window:"
        '
        'numFilter
        '
        Me.numFilter.Location = New System.Drawing.Point(200, 179)
        Me.numFilter.Size = New System.Drawing.Size(50, 20)
        Me.numFilter.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.numFilter.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numFilter.Value = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numFilter.Name = "numFilter"
        Me.numFilter.TabIndex = 13
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(6, 212)
        Me.lblName.AutoSize = True
        Me.lblName.Name = "lblName"
        Me.lblName.TabIndex = 14
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(100, 209)
        Me.txtName.Size = New System.Drawing.Size(180, 20)
        Me.txtName.Name = "txtName"
        Me.txtName.TabIndex = 15
        '
        'btnRun
        '
        Me.btnRun.Location = New System.Drawing.Point(205, 236)
        Me.btnRun.Size = New System.Drawing.Size(75, 23)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.TabIndex = 16
        Me.btnRun.Text = "Run"
        '
        'txtResults
        '
        Me.txtResults.Location = New System.Drawing.Point(6, 268)
        Me.txtResults.Size = New System.Drawing.Size(274, 120)
        Me.txtResults.Multiline = True
        Me.txtResults.ReadOnly = True
        Me.txtResults.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 8.0!)
        Me.txtResults.Name = "txtResults"
        Me.txtResults.TabIndex = 17
        '
        'DoDDockableWindow
        '
        Me.Controls.Add(Me.lblNew)
        Me.Controls.Add(Me.cboNewDEM)
        Me.Controls.Add(Me.lblNewError)
        Me.Controls.Add(Me.cboNewError)
        Me.Controls.Add(Me.lblOld)
        Me.Controls.Add(Me.cboOldDEM)
        Me.Controls.Add(Me.lblOldError)
        Me.Controls.Add(Me.cboOldError)
        Me.Controls.Add(Me.lblMethod)
        Me.Controls.Add(Me.cboMethod)
        Me.Controls.Add(Me.lblThreshold)
        Me.Controls.Add(Me.numThreshold)
        Me.Controls.Add(Me.chkFilter)
        Me.Controls.Add(Me.numFilter)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.txtResults)
        Me.Name = "DoDDockableWindow"
        Me.Size = New System.Drawing.Size(290, 400)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents cboNewDEM As System.Windows.Forms.ComboBox
    Friend WithEvents lblNewError As System.Windows.Forms.Label
    Friend WithEvents cboNewError As System.Windows.Forms.ComboBox
    Friend WithEvents lblOld As System.Windows.Forms.Label
    Friend WithEvents cboOldDEM As System.Windows.Forms.ComboBox
    Friend WithEvents lblOldError As System.Windows.Forms.Label
    Friend WithEvents cboOldError As System.Windows.Forms.ComboBox
    Friend WithEvents lblMethod As System.Windows.Forms.Label
    Friend WithEvents cboMethod As System.Windows.Forms.ComboBox
    Friend WithEvents lblThreshold As System.Windows.Forms.Label
    Friend WithEvents numThreshold As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkFilter As System.Windows.Forms.CheckBox
    Friend WithEvents numFilter As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents txtResults As System.Windows.Forms.TextBox
End Class
