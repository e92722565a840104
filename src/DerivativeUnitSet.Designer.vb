<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DerivativeUnitSet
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.UnitGrid = New System.Windows.Forms.DataGridView()
        Me.Image = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Symbol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Conversion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TopLabel = New System.Windows.Forms.Label()
        Me.Accept = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.UnitGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UnitGrid
        '
        Me.UnitGrid.AllowUserToAddRows = False
        Me.UnitGrid.AllowUserToDeleteRows = False
        Me.UnitGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.UnitGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Image, Me.Symbol, Me.UnitDesc, Me.Conversion})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.UnitGrid.DefaultCellStyle = DataGridViewCellStyle1
        Me.UnitGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.UnitGrid.Location = New System.Drawing.Point(19, 41)
        Me.UnitGrid.MultiSelect = False
        Me.UnitGrid.Name = "UnitGrid"
        Me.UnitGrid.RowHeadersVisible = False
        Me.UnitGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.UnitGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.UnitGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.UnitGrid.ShowEditingIcon = False
        Me.UnitGrid.Size = New System.Drawing.Size(474, 308)
        Me.UnitGrid.TabIndex = 2
        '
        'Image
        '
        Me.Image.HeaderText = ""
        Me.Image.Name = "Image"
        Me.Image.ReadOnly = True
        Me.Image.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Image.Text = "Delete"
        '
        'Symbol
        '
        Me.Symbol.HeaderText = "Symbol"
        Me.Symbol.Name = "Symbol"
        Me.Symbol.ReadOnly = True
        Me.Symbol.Width = 70
        '
        'UnitDesc
        '
        Me.UnitDesc.HeaderText = "Name"
        Me.UnitDesc.Name = "UnitDesc"
        Me.UnitDesc.ReadOnly = True
        Me.UnitDesc.Width = 130
        '
        'Conversion
        '
        Me.Conversion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Conversion.HeaderText = "Conversion"
        Me.Conversion.Name = "Conversion"
        Me.Conversion.ReadOnly = True
        '
        'TopLabel
        '
        Me.TopLabel.AutoSize = True
        Me.TopLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopLabel.Location = New System.Drawing.Point(19, 13)
        Me.TopLabel.Name = "TopLabel"
        Me.TopLabel.Size = New System.Drawing.Size(204, 25)
        Me.TopLabel.TabIndex = 3
        Me.TopLabel.Text = "Derive from X Unit"
        '
        'Accept
        '
        Me.Accept.Location = New System.Drawing.Point(315, 355)
        Me.Accept.Name = "Accept"
        Me.Accept.Size = New System.Drawing.Size(178, 46)
        Me.Accept.TabIndex = 4
        Me.Accept.Text = "Accept"
        Me.Accept.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(131, 355)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(178, 46)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DerivativeUnitSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(505, 413)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Accept)
        Me.Controls.Add(Me.TopLabel)
        Me.Controls.Add(Me.UnitGrid)
        Me.Name = "DerivativeUnitSet"
        Me.Text = "DerivativeUnitSet"
        CType(Me.UnitGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UnitGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Image As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Symbol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Conversion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TopLabel As System.Windows.Forms.Label
    Friend WithEvents Accept As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
