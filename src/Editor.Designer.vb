<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor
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
        Me.CategoryList = New System.Windows.Forms.ListBox
        Me.CategoryListGroup = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CategoryDescription = New System.Windows.Forms.TextBox
        Me.CategoryName = New System.Windows.Forms.TextBox
        Me.DeleteCategory = New System.Windows.Forms.Button
        Me.AddCategory = New System.Windows.Forms.Button
        Me.UnitGroup = New System.Windows.Forms.GroupBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.UnitLinkList = New System.Windows.Forms.ListBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.ConversionFactor = New System.Windows.Forms.TextBox
        Me.LinkedUnit = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.UnitSymbol = New System.Windows.Forms.TextBox
        Me.UnitName = New System.Windows.Forms.TextBox
        Me.AddUnit = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.UnitList = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Linked = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.CategoryListGroup.SuspendLayout()
        Me.UnitGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'CategoryList
        '
        Me.CategoryList.FormattingEnabled = True
        Me.CategoryList.Location = New System.Drawing.Point(17, 19)
        Me.CategoryList.Name = "CategoryList"
        Me.CategoryList.Size = New System.Drawing.Size(327, 82)
        Me.CategoryList.TabIndex = 0
        '
        'CategoryListGroup
        '
        Me.CategoryListGroup.Controls.Add(Me.Button3)
        Me.CategoryListGroup.Controls.Add(Me.Label2)
        Me.CategoryListGroup.Controls.Add(Me.Label1)
        Me.CategoryListGroup.Controls.Add(Me.CategoryDescription)
        Me.CategoryListGroup.Controls.Add(Me.CategoryName)
        Me.CategoryListGroup.Controls.Add(Me.DeleteCategory)
        Me.CategoryListGroup.Controls.Add(Me.AddCategory)
        Me.CategoryListGroup.Controls.Add(Me.CategoryList)
        Me.CategoryListGroup.Location = New System.Drawing.Point(13, 14)
        Me.CategoryListGroup.Name = "CategoryListGroup"
        Me.CategoryListGroup.Size = New System.Drawing.Size(568, 113)
        Me.CategoryListGroup.TabIndex = 1
        Me.CategoryListGroup.TabStop = False
        Me.CategoryListGroup.Text = "Category List"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(472, 67)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(86, 34)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "Update"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(350, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Desc:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(350, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Name:"
        '
        'CategoryDescription
        '
        Me.CategoryDescription.Location = New System.Drawing.Point(390, 41)
        Me.CategoryDescription.Name = "CategoryDescription"
        Me.CategoryDescription.Size = New System.Drawing.Size(168, 20)
        Me.CategoryDescription.TabIndex = 4
        '
        'CategoryName
        '
        Me.CategoryName.Location = New System.Drawing.Point(389, 16)
        Me.CategoryName.Name = "CategoryName"
        Me.CategoryName.Size = New System.Drawing.Size(169, 20)
        Me.CategoryName.TabIndex = 3
        '
        'DeleteCategory
        '
        Me.DeleteCategory.Location = New System.Drawing.Point(175, 55)
        Me.DeleteCategory.Name = "DeleteCategory"
        Me.DeleteCategory.Size = New System.Drawing.Size(158, 33)
        Me.DeleteCategory.TabIndex = 2
        Me.DeleteCategory.Text = "Delete Selected Category"
        Me.DeleteCategory.UseVisualStyleBackColor = True
        '
        'AddCategory
        '
        Me.AddCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddCategory.Location = New System.Drawing.Point(380, 67)
        Me.AddCategory.Name = "AddCategory"
        Me.AddCategory.Size = New System.Drawing.Size(86, 34)
        Me.AddCategory.TabIndex = 1
        Me.AddCategory.Text = "Add New"
        Me.AddCategory.UseVisualStyleBackColor = True
        '
        'UnitGroup
        '
        Me.UnitGroup.Controls.Add(Me.Button6)
        Me.UnitGroup.Controls.Add(Me.Button5)
        Me.UnitGroup.Controls.Add(Me.UnitLinkList)
        Me.UnitGroup.Controls.Add(Me.Button4)
        Me.UnitGroup.Controls.Add(Me.ConversionFactor)
        Me.UnitGroup.Controls.Add(Me.LinkedUnit)
        Me.UnitGroup.Controls.Add(Me.Button2)
        Me.UnitGroup.Controls.Add(Me.Label3)
        Me.UnitGroup.Controls.Add(Me.Label4)
        Me.UnitGroup.Controls.Add(Me.UnitSymbol)
        Me.UnitGroup.Controls.Add(Me.UnitName)
        Me.UnitGroup.Controls.Add(Me.AddUnit)
        Me.UnitGroup.Controls.Add(Me.Button1)
        Me.UnitGroup.Controls.Add(Me.UnitList)
        Me.UnitGroup.Controls.Add(Me.Label5)
        Me.UnitGroup.Controls.Add(Me.Linked)
        Me.UnitGroup.Location = New System.Drawing.Point(30, 133)
        Me.UnitGroup.Name = "UnitGroup"
        Me.UnitGroup.Size = New System.Drawing.Size(585, 180)
        Me.UnitGroup.TabIndex = 2
        Me.UnitGroup.TabStop = False
        Me.UnitGroup.Text = "Units in Selected Category"
        Me.UnitGroup.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(249, 23)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(30, 24)
        Me.Button5.TabIndex = 18
        Me.Button5.Text = "N*"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'UnitLinkList
        '
        Me.UnitLinkList.FormattingEnabled = True
        Me.UnitLinkList.Location = New System.Drawing.Point(438, 18)
        Me.UnitLinkList.Name = "UnitLinkList"
        Me.UnitLinkList.Size = New System.Drawing.Size(137, 108)
        Me.UnitLinkList.TabIndex = 3
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(342, 116)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(84, 35)
        Me.Button4.TabIndex = 17
        Me.Button4.Text = "Update"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ConversionFactor
        '
        Me.ConversionFactor.Location = New System.Drawing.Point(324, 90)
        Me.ConversionFactor.Name = "ConversionFactor"
        Me.ConversionFactor.Size = New System.Drawing.Size(102, 20)
        Me.ConversionFactor.TabIndex = 15
        Me.ConversionFactor.Text = "1.00"
        '
        'LinkedUnit
        '
        Me.LinkedUnit.Location = New System.Drawing.Point(324, 68)
        Me.LinkedUnit.Name = "LinkedUnit"
        Me.LinkedUnit.ReadOnly = True
        Me.LinkedUnit.Size = New System.Drawing.Size(102, 20)
        Me.LinkedUnit.TabIndex = 13
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(438, 132)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(137, 36)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "Link Conversion"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(286, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Sym:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(286, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Name:"
        '
        'UnitSymbol
        '
        Me.UnitSymbol.Location = New System.Drawing.Point(326, 44)
        Me.UnitSymbol.Name = "UnitSymbol"
        Me.UnitSymbol.Size = New System.Drawing.Size(101, 20)
        Me.UnitSymbol.TabIndex = 9
        '
        'UnitName
        '
        Me.UnitName.Location = New System.Drawing.Point(325, 19)
        Me.UnitName.Name = "UnitName"
        Me.UnitName.Size = New System.Drawing.Size(102, 20)
        Me.UnitName.TabIndex = 8
        '
        'AddUnit
        '
        Me.AddUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddUnit.Location = New System.Drawing.Point(249, 116)
        Me.AddUnit.Name = "AddUnit"
        Me.AddUnit.Size = New System.Drawing.Size(84, 34)
        Me.AddUnit.TabIndex = 7
        Me.AddUnit.Text = "Add New"
        Me.AddUnit.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(92, 82)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(138, 34)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Delete Selected Unit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'UnitList
        '
        Me.UnitList.FormattingEnabled = True
        Me.UnitList.Location = New System.Drawing.Point(16, 19)
        Me.UnitList.Name = "UnitList"
        Me.UnitList.Size = New System.Drawing.Size(224, 108)
        Me.UnitList.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(286, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Factor"
        '
        'Linked
        '
        Me.Linked.AutoSize = True
        Me.Linked.Location = New System.Drawing.Point(278, 71)
        Me.Linked.Name = "Linked"
        Me.Linked.Size = New System.Drawing.Size(42, 13)
        Me.Linked.TabIndex = 14
        Me.Linked.Text = "Linked:"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(16, 134)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(224, 34)
        Me.Button6.TabIndex = 19
        Me.Button6.Text = "Build Derivatives"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Editor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(623, 324)
        Me.Controls.Add(Me.UnitGroup)
        Me.Controls.Add(Me.CategoryListGroup)
        Me.Name = "Editor"
        Me.Text = "Editor"
        Me.CategoryListGroup.ResumeLayout(False)
        Me.CategoryListGroup.PerformLayout()
        Me.UnitGroup.ResumeLayout(False)
        Me.UnitGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CategoryList As System.Windows.Forms.ListBox
    Friend WithEvents CategoryListGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CategoryDescription As System.Windows.Forms.TextBox
    Friend WithEvents CategoryName As System.Windows.Forms.TextBox
    Friend WithEvents DeleteCategory As System.Windows.Forms.Button
    Friend WithEvents AddCategory As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UnitGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents UnitList As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents UnitSymbol As System.Windows.Forms.TextBox
    Friend WithEvents UnitName As System.Windows.Forms.TextBox
    Friend WithEvents AddUnit As System.Windows.Forms.Button
    Friend WithEvents Linked As System.Windows.Forms.Label
    Friend WithEvents LinkedUnit As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ConversionFactor As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents UnitLinkList As System.Windows.Forms.ListBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
End Class
