<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UnitSelectorDialog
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
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UnitSelectorDialog))
    Me.UnitGrid = New System.Windows.Forms.DataGridView()
    Me.Image = New System.Windows.Forms.DataGridViewImageColumn()
    Me.Symbol = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.UnitDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Category = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.SelectUnit = New System.Windows.Forms.Button()
    Me.SearchBox = New System.Windows.Forms.TextBox()
    Me.Cancel = New System.Windows.Forms.Button()
    Me.SelectorToolTip = New System.Windows.Forms.ToolTip(Me.components)
    Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
    CType(Me.UnitGrid, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'UnitGrid
    '
    Me.UnitGrid.AllowUserToAddRows = False
    Me.UnitGrid.AllowUserToDeleteRows = False
    Me.UnitGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.UnitGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Image, Me.Symbol, Me.UnitDesc, Me.Category})
    DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
    DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.UnitGrid.DefaultCellStyle = DataGridViewCellStyle4
    Me.UnitGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
    Me.UnitGrid.Location = New System.Drawing.Point(11, 81)
    Me.UnitGrid.MultiSelect = False
    Me.UnitGrid.Name = "UnitGrid"
    Me.UnitGrid.RowHeadersVisible = False
    Me.UnitGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    Me.UnitGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.UnitGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.UnitGrid.ShowEditingIcon = False
    Me.UnitGrid.Size = New System.Drawing.Size(474, 264)
    Me.UnitGrid.TabIndex = 1
    Me.SelectorToolTip.SetToolTip(Me.UnitGrid, "Select a unit by double clicking on it or single clicking and then pressing the s" & _
    "elect button below")
    '
    'Image
    '
    Me.Image.HeaderText = ""
    Me.Image.Name = "Image"
    Me.Image.ReadOnly = True
    Me.Image.Width = 40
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
    'Category
    '
    Me.Category.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    Me.Category.HeaderText = "Category"
    Me.Category.Name = "Category"
    Me.Category.ReadOnly = True
    '
    'SelectUnit
    '
    Me.SelectUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SelectUnit.Image = CType(resources.GetObject("SelectUnit.Image"), System.Drawing.Image)
    Me.SelectUnit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.SelectUnit.Location = New System.Drawing.Point(329, 358)
    Me.SelectUnit.Name = "SelectUnit"
    Me.SelectUnit.Size = New System.Drawing.Size(157, 43)
    Me.SelectUnit.TabIndex = 2
    Me.SelectUnit.Text = "&Select"
    Me.SelectUnit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.SelectorToolTip.SetToolTip(Me.SelectUnit, "Press this button to accept your selection and go back to the main window")
    Me.SelectUnit.UseVisualStyleBackColor = True
    '
    'SearchBox
    '
    Me.SearchBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(227, Byte), Integer))
    Me.SearchBox.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.SearchBox.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SearchBox.Location = New System.Drawing.Point(16, 18)
    Me.SearchBox.Name = "SearchBox"
    Me.SearchBox.Size = New System.Drawing.Size(420, 37)
    Me.SearchBox.TabIndex = 0
    Me.SelectorToolTip.SetToolTip(Me.SearchBox, "Tip: Type the first few letters of a unit to filter the list below")
    '
    'Cancel
    '
    Me.Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Cancel.Image = CType(resources.GetObject("Cancel.Image"), System.Drawing.Image)
    Me.Cancel.Location = New System.Drawing.Point(166, 358)
    Me.Cancel.Name = "Cancel"
    Me.Cancel.Size = New System.Drawing.Size(157, 43)
    Me.Cancel.TabIndex = 3
    Me.Cancel.Text = "&Cancel"
    Me.Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.Cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
    Me.SelectorToolTip.SetToolTip(Me.Cancel, "Press this button to cancel any changes and go back to the main window")
    Me.Cancel.UseVisualStyleBackColor = True
    '
    'SelectorToolTip
    '
    Me.SelectorToolTip.AutoPopDelay = 5000
    Me.SelectorToolTip.InitialDelay = 1000
    Me.SelectorToolTip.IsBalloon = True
    Me.SelectorToolTip.ReshowDelay = 100
    Me.SelectorToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
    Me.SelectorToolTip.ToolTipTitle = "Unit Selector"
    '
    'ImageList1
    '
    Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList1.Images.SetKeyName(0, "undo_16.png")
    Me.ImageList1.Images.SetKeyName(1, "redo_16.png")
    Me.ImageList1.Images.SetKeyName(2, "copy_16.png")
    '
    'UnitSelectorDialog
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
    Me.ClientSize = New System.Drawing.Size(497, 413)
    Me.Controls.Add(Me.Cancel)
    Me.Controls.Add(Me.SearchBox)
    Me.Controls.Add(Me.SelectUnit)
    Me.Controls.Add(Me.UnitGrid)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MaximumSize = New System.Drawing.Size(513, 449)
    Me.MinimizeBox = False
    Me.MinimumSize = New System.Drawing.Size(513, 449)
    Me.Name = "UnitSelectorDialog"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Unit Selector"
    CType(Me.UnitGrid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
Friend WithEvents UnitGrid As System.Windows.Forms.DataGridView
Friend WithEvents SelectUnit As System.Windows.Forms.Button
Friend WithEvents SearchBox As System.Windows.Forms.TextBox
Friend WithEvents UnitName As System.Windows.Forms.DataGridViewTextBoxColumn
Friend WithEvents Image As System.Windows.Forms.DataGridViewImageColumn
Friend WithEvents Symbol As System.Windows.Forms.DataGridViewTextBoxColumn
Friend WithEvents UnitDesc As System.Windows.Forms.DataGridViewTextBoxColumn
Friend WithEvents Category As System.Windows.Forms.DataGridViewTextBoxColumn
Friend WithEvents Cancel As System.Windows.Forms.Button
Friend WithEvents SelectorToolTip As System.Windows.Forms.ToolTip
Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
