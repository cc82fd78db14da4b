<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorCalculationForm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.ErrorTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.OldProjectDS = New GCDPluggin.ProjectDS()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grdErrorProperties = New System.Windows.Forms.DataGridView()
        Me.ErrorType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Method = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ErrorValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MultiErrorPropertiesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ttpToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FISInputsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.grdFISInputs = New System.Windows.Forms.DataGridView()
        Me.FISInput = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AssociatedSurface = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRasterPath = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.ErrorTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OldProjectDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdErrorProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MultiErrorPropertiesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FISInputsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdFISInputs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(90, 16)
        Me.txtName.MaxLength = 255
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(428, 20)
        Me.txtName.TabIndex = 1
        '
        'ErrorTableBindingSource
        '
        Me.ErrorTableBindingSource.DataMember = "ErrorSurface"
        Me.ErrorTableBindingSource.DataSource = Me.OldProjectDS
        '
        'OldProjectDS
        '
        Me.OldProjectDS.DataSetName = "ProjectDS"
        Me.OldProjectDS.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.Enabled = False
        Me.btnHelp.Location = New System.Drawing.Point(15, 542)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(75, 23)
        Me.btnHelp.TabIndex = 6
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(362, 542)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(443, 542)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grdErrorProperties
        '
        Me.grdErrorProperties.AllowUserToAddRows = False
        Me.grdErrorProperties.AllowUserToDeleteRows = False
        Me.grdErrorProperties.AllowUserToOrderColumns = True
        Me.grdErrorProperties.AllowUserToResizeRows = False
        Me.grdErrorProperties.BackgroundColor = System.Drawing.SystemColors.Control
        Me.grdErrorProperties.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdErrorProperties.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ErrorType, Me.Method, Me.ErrorValue})
        Me.grdErrorProperties.Location = New System.Drawing.Point(15, 89)
        Me.grdErrorProperties.Name = "grdErrorProperties"
        Me.grdErrorProperties.RowHeadersVisible = False
        Me.grdErrorProperties.Size = New System.Drawing.Size(503, 200)
        Me.grdErrorProperties.TabIndex = 3
        '
        'ErrorType
        '
        Me.ErrorType.DataPropertyName = "ErrorType"
        Me.ErrorType.HeaderText = "Error Type"
        Me.ErrorType.Name = "ErrorType"
        Me.ErrorType.Width = 200
        '
        'Method
        '
        Me.Method.HeaderText = "Method"
        Me.Method.Name = "Method"
        Me.Method.ReadOnly = True
        '
        'ErrorValue
        '
        Me.ErrorValue.HeaderText = "Error Value"
        Me.ErrorValue.Name = "ErrorValue"
        '
        'MultiErrorPropertiesBindingSource
        '
        Me.MultiErrorPropertiesBindingSource.DataMember = "MultiErrorProperties"
        Me.MultiErrorPropertiesBindingSource.DataSource = Me.OldProjectDS
        '
        'FISInputsBindingSource
        '
        Me.FISInputsBindingSource.DataMember = "FISInputs"
        Me.FISInputsBindingSource.DataSource = Me.OldProjectDS
        '
        'grdFISInputs
        '
        Me.grdFISInputs.AllowUserToAddRows = False
        Me.grdFISInputs.AllowUserToDeleteRows = False
        Me.grdFISInputs.BackgroundColor = System.Drawing.SystemColors.Control
        Me.grdFISInputs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFISInputs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FISInput, Me.AssociatedSurface})
        Me.grdFISInputs.Location = New System.Drawing.Point(15, 328)
        Me.grdFISInputs.Name = "grdFISInputs"
        Me.grdFISInputs.RowHeadersVisible = False
        Me.grdFISInputs.Size = New System.Drawing.Size(503, 200)
        Me.grdFISInputs.TabIndex = 5
        '
        'FISInput
        '
        Me.FISInput.HeaderText = "FIS Input"
        Me.FISInput.Name = "FISInput"
        Me.FISInput.ReadOnly = True
        Me.FISInput.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FISInput.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FISInput.Width = 200
        '
        'AssociatedSurface
        '
        Me.AssociatedSurface.HeaderText = "Associated Surface"
        Me.AssociatedSurface.Name = "AssociatedSurface"
        Me.AssociatedSurface.Width = 200
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 309)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "FIS Properties:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Error Calculation Methods:"
        '
        'txtRasterPath
        '
        Me.txtRasterPath.Location = New System.Drawing.Point(90, 42)
        Me.txtRasterPath.MaxLength = 255
        Me.txtRasterPath.Name = "txtRasterPath"
        Me.txtRasterPath.ReadOnly = True
        Me.txtRasterPath.Size = New System.Drawing.Size(428, 20)
        Me.txtRasterPath.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Project raster:"
        '
        'ErrorCalculationForm
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(537, 577)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtRasterPath)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grdFISInputs)
        Me.Controls.Add(Me.grdErrorProperties)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ErrorCalculationForm"
        Me.Text = "Error Properties"
        CType(Me.ErrorTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OldProjectDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdErrorProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MultiErrorPropertiesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FISInputsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdFISInputs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents MultiErrorPropertiesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents grdErrorProperties As System.Windows.Forms.DataGridView
    Friend WithEvents ErrorTableBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ttpToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents FISInputsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents grdFISInputs As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OldProjectDS As GCDPluggin.ProjectDS
    Friend WithEvents ErrorType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Method As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ErrorValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FISInput As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AssociatedSurface As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents txtRasterPath As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
