<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Converter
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Converter))
        Me.UnitLeft = New System.Windows.Forms.Button
        Me.UnitRight = New System.Windows.Forms.Button
        Me.SwitchUnits = New System.Windows.Forms.Button
        Me.ValueRight = New System.Windows.Forms.TextBox
        Me.RightValueMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RoundedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreciseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ScientificPreciseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ControlToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.RightHelp = New System.Windows.Forms.Label
        Me.ValueLeft = New System.Windows.Forms.TextBox
        Me.LeftHelp = New System.Windows.Forms.Label
        Me.Background1 = New System.Windows.Forms.PictureBox
        Me.PrimaryMenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SourceUnitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DestinationUnitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InputValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveUnitSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SourceUnitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DestinationUnitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveInputValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowTipsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EvteVioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ComputersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MoneyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarketingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HealthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EntertainmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SportsAndRecreationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SocietyAndCultureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BusinessToBusinessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Copyright2008EvteViocomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RightValueMenu.SuspendLayout()
        CType(Me.Background1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PrimaryMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'UnitLeft
        '
        Me.UnitLeft.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitLeft.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UnitLeft.Location = New System.Drawing.Point(13, 160)
        Me.UnitLeft.Name = "UnitLeft"
        Me.UnitLeft.Size = New System.Drawing.Size(208, 48)
        Me.UnitLeft.TabIndex = 1
        Me.UnitLeft.Text = "Select Unit"
        Me.UnitLeft.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ControlToolTip.SetToolTip(Me.UnitLeft, "Press this button to select the unit to convert from")
        Me.UnitLeft.UseVisualStyleBackColor = True
        '
        'UnitRight
        '
        Me.UnitRight.Enabled = False
        Me.UnitRight.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitRight.ForeColor = System.Drawing.Color.Black
        Me.UnitRight.Location = New System.Drawing.Point(322, 160)
        Me.UnitRight.Name = "UnitRight"
        Me.UnitRight.Size = New System.Drawing.Size(208, 48)
        Me.UnitRight.TabIndex = 2
        Me.UnitRight.Text = "Click to Select Unit"
        Me.ControlToolTip.SetToolTip(Me.UnitRight, "Press this button to select the unit to convert to")
        Me.UnitRight.UseVisualStyleBackColor = True
        '
        'SwitchUnits
        '
        Me.SwitchUnits.Enabled = False
        Me.SwitchUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SwitchUnits.Image = CType(resources.GetObject("SwitchUnits.Image"), System.Drawing.Image)
        Me.SwitchUnits.Location = New System.Drawing.Point(227, 160)
        Me.SwitchUnits.Name = "SwitchUnits"
        Me.SwitchUnits.Size = New System.Drawing.Size(89, 47)
        Me.SwitchUnits.TabIndex = 4
        Me.ControlToolTip.SetToolTip(Me.SwitchUnits, "Press this button to switch the two units")
        Me.SwitchUnits.UseVisualStyleBackColor = True
        '
        'ValueRight
        '
        Me.ValueRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.ValueRight.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ValueRight.ContextMenuStrip = Me.RightValueMenu
        Me.ValueRight.Font = New System.Drawing.Font("Arial", 26.25!)
        Me.ValueRight.ForeColor = System.Drawing.Color.Black
        Me.ValueRight.Location = New System.Drawing.Point(329, 109)
        Me.ValueRight.Name = "ValueRight"
        Me.ValueRight.ReadOnly = True
        Me.ValueRight.Size = New System.Drawing.Size(196, 41)
        Me.ValueRight.TabIndex = 3
        Me.ValueRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ControlToolTip.SetToolTip(Me.ValueRight, "This is the converted value. Change the unit type by pressing the button below.")
        Me.ValueRight.Visible = False
        '
        'RightValueMenu
        '
        Me.RightValueMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.ToolStripMenuItem1, Me.ResetToolStripMenuItem1})
        Me.RightValueMenu.Name = "RightValueMenu"
        Me.RightValueMenu.Size = New System.Drawing.Size(173, 70)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RoundedToolStripMenuItem, Me.PreciseToolStripMenuItem, Me.ScientificPreciseToolStripMenuItem})
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.CopyToolStripMenuItem.Text = "Copy Value"
        '
        'RoundedToolStripMenuItem
        '
        Me.RoundedToolStripMenuItem.Name = "RoundedToolStripMenuItem"
        Me.RoundedToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.RoundedToolStripMenuItem.Text = "Decimal, Rounded"
        '
        'PreciseToolStripMenuItem
        '
        Me.PreciseToolStripMenuItem.Name = "PreciseToolStripMenuItem"
        Me.PreciseToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PreciseToolStripMenuItem.Text = "Decimal, Precise"
        '
        'ScientificPreciseToolStripMenuItem
        '
        Me.ScientificPreciseToolStripMenuItem.Name = "ScientificPreciseToolStripMenuItem"
        Me.ScientificPreciseToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ScientificPreciseToolStripMenuItem.Text = "Scientific, Precise"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(172, 22)
        Me.ToolStripMenuItem1.Text = "Copy Value && Unit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripMenuItem2.Text = "Decimal, Rounded"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripMenuItem3.Text = "Decimal, Precise"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(171, 22)
        Me.ToolStripMenuItem4.Text = "Scientific, Precise"
        '
        'ResetToolStripMenuItem1
        '
        Me.ResetToolStripMenuItem1.Image = CType(resources.GetObject("ResetToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ResetToolStripMenuItem1.Name = "ResetToolStripMenuItem1"
        Me.ResetToolStripMenuItem1.Size = New System.Drawing.Size(172, 22)
        Me.ResetToolStripMenuItem1.Text = "Reset"
        '
        'ControlToolTip
        '
        Me.ControlToolTip.AutomaticDelay = 1000
        Me.ControlToolTip.IsBalloon = True
        Me.ControlToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ControlToolTip.ToolTipTitle = "Tips & Help"
        '
        'RightHelp
        '
        Me.RightHelp.AutoSize = True
        Me.RightHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.RightHelp.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightHelp.ForeColor = System.Drawing.Color.DimGray
        Me.RightHelp.Location = New System.Drawing.Point(372, 112)
        Me.RightHelp.Name = "RightHelp"
        Me.RightHelp.Size = New System.Drawing.Size(113, 36)
        Me.RightHelp.TabIndex = 12
        Me.RightHelp.Text = "No Destination" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Unit Selected"
        Me.ControlToolTip.SetToolTip(Me.RightHelp, "This is the converted value. Change the unit type by pressing the button below.")
        Me.RightHelp.Visible = False
        '
        'ValueLeft
        '
        Me.ValueLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.ValueLeft.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ValueLeft.Font = New System.Drawing.Font("Arial", 26.25!)
        Me.ValueLeft.ForeColor = System.Drawing.Color.Black
        Me.ValueLeft.Location = New System.Drawing.Point(18, 110)
        Me.ValueLeft.Name = "ValueLeft"
        Me.ValueLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValueLeft.Size = New System.Drawing.Size(196, 41)
        Me.ValueLeft.TabIndex = 15
        Me.ValueLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ControlToolTip.SetToolTip(Me.ValueLeft, "This is the converted value. Change the unit type by pressing the button below.")
        Me.ValueLeft.Visible = False
        '
        'LeftHelp
        '
        Me.LeftHelp.AutoSize = True
        Me.LeftHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LeftHelp.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LeftHelp.ForeColor = System.Drawing.Color.Red
        Me.LeftHelp.Location = New System.Drawing.Point(64, 112)
        Me.LeftHelp.Name = "LeftHelp"
        Me.LeftHelp.Size = New System.Drawing.Size(104, 36)
        Me.LeftHelp.TabIndex = 16
        Me.LeftHelp.Text = "No Source" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Unit Selected"
        Me.ControlToolTip.SetToolTip(Me.LeftHelp, "This is the number that is being converted. ")
        '
        'Background1
        '
        Me.Background1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Background1.Image = CType(resources.GetObject("Background1.Image"), System.Drawing.Image)
        Me.Background1.Location = New System.Drawing.Point(0, 24)
        Me.Background1.Name = "Background1"
        Me.Background1.Size = New System.Drawing.Size(543, 192)
        Me.Background1.TabIndex = 11
        Me.Background1.TabStop = False
        '
        'PrimaryMenuStrip
        '
        Me.PrimaryMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ConfigurationToolStripMenuItem, Me.EvteVioToolStripMenuItem, Me.Copyright2008EvteViocomToolStripMenuItem})
        Me.PrimaryMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.PrimaryMenuStrip.Name = "PrimaryMenuStrip"
        Me.PrimaryMenuStrip.Size = New System.Drawing.Size(543, 24)
        Me.PrimaryMenuStrip.TabIndex = 14
        Me.PrimaryMenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SourceUnitToolStripMenuItem1, Me.DestinationUnitToolStripMenuItem1, Me.InputValueToolStripMenuItem})
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.ResetToolStripMenuItem.Text = "Reset"
        '
        'SourceUnitToolStripMenuItem1
        '
        Me.SourceUnitToolStripMenuItem1.Image = CType(resources.GetObject("SourceUnitToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.SourceUnitToolStripMenuItem1.Name = "SourceUnitToolStripMenuItem1"
        Me.SourceUnitToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.SourceUnitToolStripMenuItem1.Text = "Source Unit"
        '
        'DestinationUnitToolStripMenuItem1
        '
        Me.DestinationUnitToolStripMenuItem1.Image = CType(resources.GetObject("DestinationUnitToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DestinationUnitToolStripMenuItem1.Name = "DestinationUnitToolStripMenuItem1"
        Me.DestinationUnitToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.DestinationUnitToolStripMenuItem1.Text = "Destination Unit"
        '
        'InputValueToolStripMenuItem
        '
        Me.InputValueToolStripMenuItem.Image = CType(resources.GetObject("InputValueToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InputValueToolStripMenuItem.Name = "InputValueToolStripMenuItem"
        Me.InputValueToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.InputValueToolStripMenuItem.Text = "Input Value"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveUnitSelectionToolStripMenuItem, Me.SaveInputValueToolStripMenuItem, Me.ShowTipsToolStripMenuItem})
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        Me.ConfigurationToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.ConfigurationToolStripMenuItem.Text = "&Configuration"
        '
        'SaveUnitSelectionToolStripMenuItem
        '
        Me.SaveUnitSelectionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SourceUnitToolStripMenuItem, Me.DestinationUnitToolStripMenuItem})
        Me.SaveUnitSelectionToolStripMenuItem.Name = "SaveUnitSelectionToolStripMenuItem"
        Me.SaveUnitSelectionToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.SaveUnitSelectionToolStripMenuItem.Text = "Save Unit Selection"
        '
        'SourceUnitToolStripMenuItem
        '
        Me.SourceUnitToolStripMenuItem.CheckOnClick = True
        Me.SourceUnitToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SourceUnitToolStripMenuItem.Image = CType(resources.GetObject("SourceUnitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SourceUnitToolStripMenuItem.Name = "SourceUnitToolStripMenuItem"
        Me.SourceUnitToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.SourceUnitToolStripMenuItem.Text = "Source Unit"
        '
        'DestinationUnitToolStripMenuItem
        '
        Me.DestinationUnitToolStripMenuItem.CheckOnClick = True
        Me.DestinationUnitToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DestinationUnitToolStripMenuItem.Image = CType(resources.GetObject("DestinationUnitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DestinationUnitToolStripMenuItem.Name = "DestinationUnitToolStripMenuItem"
        Me.DestinationUnitToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.DestinationUnitToolStripMenuItem.Text = "Destination Unit"
        '
        'SaveInputValueToolStripMenuItem
        '
        Me.SaveInputValueToolStripMenuItem.Checked = True
        Me.SaveInputValueToolStripMenuItem.CheckOnClick = True
        Me.SaveInputValueToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SaveInputValueToolStripMenuItem.Name = "SaveInputValueToolStripMenuItem"
        Me.SaveInputValueToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.SaveInputValueToolStripMenuItem.Text = "Save Input Value"
        '
        'ShowTipsToolStripMenuItem
        '
        Me.ShowTipsToolStripMenuItem.Checked = True
        Me.ShowTipsToolStripMenuItem.CheckOnClick = True
        Me.ShowTipsToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowTipsToolStripMenuItem.Name = "ShowTipsToolStripMenuItem"
        Me.ShowTipsToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ShowTipsToolStripMenuItem.Text = "Show Tips"
        '
        'EvteVioToolStripMenuItem
        '
        Me.EvteVioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComputersToolStripMenuItem, Me.MoneyToolStripMenuItem, Me.MarketingToolStripMenuItem, Me.HomeToolStripMenuItem, Me.HealthToolStripMenuItem, Me.EntertainmentToolStripMenuItem, Me.SportsAndRecreationToolStripMenuItem, Me.SocietyAndCultureToolStripMenuItem, Me.BusinessToBusinessToolStripMenuItem})
        Me.EvteVioToolStripMenuItem.Name = "EvteVioToolStripMenuItem"
        Me.EvteVioToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.EvteVioToolStripMenuItem.Text = "&EvteVio"
        '
        'ComputersToolStripMenuItem
        '
        Me.ComputersToolStripMenuItem.Image = CType(resources.GetObject("ComputersToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ComputersToolStripMenuItem.Name = "ComputersToolStripMenuItem"
        Me.ComputersToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ComputersToolStripMenuItem.Text = "&Computers"
        '
        'MoneyToolStripMenuItem
        '
        Me.MoneyToolStripMenuItem.Image = CType(resources.GetObject("MoneyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MoneyToolStripMenuItem.Name = "MoneyToolStripMenuItem"
        Me.MoneyToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.MoneyToolStripMenuItem.Text = "&Money"
        '
        'MarketingToolStripMenuItem
        '
        Me.MarketingToolStripMenuItem.Image = CType(resources.GetObject("MarketingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MarketingToolStripMenuItem.Name = "MarketingToolStripMenuItem"
        Me.MarketingToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.MarketingToolStripMenuItem.Text = "Mar&keting"
        '
        'HomeToolStripMenuItem
        '
        Me.HomeToolStripMenuItem.Image = CType(resources.GetObject("HomeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HomeToolStripMenuItem.Name = "HomeToolStripMenuItem"
        Me.HomeToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.HomeToolStripMenuItem.Text = "&Home"
        '
        'HealthToolStripMenuItem
        '
        Me.HealthToolStripMenuItem.Image = CType(resources.GetObject("HealthToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HealthToolStripMenuItem.Name = "HealthToolStripMenuItem"
        Me.HealthToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.HealthToolStripMenuItem.Text = "Hea&lth"
        '
        'EntertainmentToolStripMenuItem
        '
        Me.EntertainmentToolStripMenuItem.Image = CType(resources.GetObject("EntertainmentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EntertainmentToolStripMenuItem.Name = "EntertainmentToolStripMenuItem"
        Me.EntertainmentToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.EntertainmentToolStripMenuItem.Text = "&Entertainment"
        '
        'SportsAndRecreationToolStripMenuItem
        '
        Me.SportsAndRecreationToolStripMenuItem.Image = CType(resources.GetObject("SportsAndRecreationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SportsAndRecreationToolStripMenuItem.Name = "SportsAndRecreationToolStripMenuItem"
        Me.SportsAndRecreationToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SportsAndRecreationToolStripMenuItem.Text = "Sports and &Recreation"
        '
        'SocietyAndCultureToolStripMenuItem
        '
        Me.SocietyAndCultureToolStripMenuItem.Image = CType(resources.GetObject("SocietyAndCultureToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SocietyAndCultureToolStripMenuItem.Name = "SocietyAndCultureToolStripMenuItem"
        Me.SocietyAndCultureToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SocietyAndCultureToolStripMenuItem.Text = "&Society and Culture"
        '
        'BusinessToBusinessToolStripMenuItem
        '
        Me.BusinessToBusinessToolStripMenuItem.Image = CType(resources.GetObject("BusinessToBusinessToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BusinessToBusinessToolStripMenuItem.Name = "BusinessToBusinessToolStripMenuItem"
        Me.BusinessToBusinessToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.BusinessToBusinessToolStripMenuItem.Text = "&Business to Business"
        '
        'Copyright2008EvteViocomToolStripMenuItem
        '
        Me.Copyright2008EvteViocomToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Copyright2008EvteViocomToolStripMenuItem.ForeColor = System.Drawing.Color.SteelBlue
        Me.Copyright2008EvteViocomToolStripMenuItem.Name = "Copyright2008EvteViocomToolStripMenuItem"
        Me.Copyright2008EvteViocomToolStripMenuItem.Size = New System.Drawing.Size(191, 20)
        Me.Copyright2008EvteViocomToolStripMenuItem.Text = "Copyright 2008 EvteVio.example"
        '
        'Converter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(543, 216)
        Me.Controls.Add(Me.LeftHelp)
        Me.Controls.Add(Me.ValueLeft)
        Me.Controls.Add(Me.RightHelp)
        Me.Controls.Add(Me.ValueRight)
        Me.Controls.Add(Me.SwitchUnits)
        Me.Controls.Add(Me.UnitRight)
        Me.Controls.Add(Me.UnitLeft)
        Me.Controls.Add(Me.Background1)
        Me.Controls.Add(Me.PrimaryMenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.PrimaryMenuStrip
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(559, 252)
        Me.MinimumSize = New System.Drawing.Size(559, 252)
        Me.Name = "Converter"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Zen Unit Converter"
        Me.RightValueMenu.ResumeLayout(False)
        CType(Me.Background1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PrimaryMenuStrip.ResumeLayout(False)
        Me.PrimaryMenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UnitLeft As System.Windows.Forms.Button
    Friend WithEvents UnitRight As System.Windows.Forms.Button
    Friend WithEvents SwitchUnits As System.Windows.Forms.Button
    Friend WithEvents ValueRight As System.Windows.Forms.TextBox
    Friend WithEvents ControlToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Background1 As System.Windows.Forms.PictureBox
    Friend WithEvents RightHelp As System.Windows.Forms.Label
    Friend WithEvents PrimaryMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EvteVioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComputersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoneyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarketingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HealthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntertainmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SportsAndRecreationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SocietyAndCultureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BusinessToBusinessToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Copyright2008EvteViocomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SourceUnitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DestinationUnitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveUnitSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DestinationUnitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SourceUnitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveInputValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InputValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowTipsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValueLeft As System.Windows.Forms.TextBox
    Friend WithEvents LeftHelp As System.Windows.Forms.Label
    Friend WithEvents RightValueMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RoundedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreciseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScientificPreciseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem

End Class
