<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.tabAnalysis = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lbWindows = New System.Windows.Forms.ListView()
        Me.tabOS = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel10 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lbHDD = New System.Windows.Forms.ListView()
        Me.boxHDD = New System.Windows.Forms.ComboBox()
        Me.tabHDD = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel9 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lbLogical = New System.Windows.Forms.ListView()
        Me.boxLogical = New System.Windows.Forms.ComboBox()
        Me.tabLogical = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel8 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lbMother = New System.Windows.Forms.ListView()
        Me.tabMotherboard = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel14 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.tabMemory = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel13 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lbCD = New System.Windows.Forms.ListView()
        Me.boxCD = New System.Windows.Forms.ComboBox()
        Me.tabCDDrive = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel12 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lbBIOS = New System.Windows.Forms.ListView()
        Me.tabBIOS = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lbProcessor = New System.Windows.Forms.ListView()
        Me.tabProcessor = New DevComponents.DotNetBar.SuperTabItem()
        Me.mnuWindowsInfo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveListToTextFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThreadMotherboard = New System.ComponentModel.BackgroundWorker()
        Me.ThreadBios = New System.ComponentModel.BackgroundWorker()
        Me.ThreadLogicalDisks = New System.ComponentModel.BackgroundWorker()
        Me.ThreadHardDrive = New System.ComponentModel.BackgroundWorker()
        Me.ThreadCDDrive = New System.ComponentModel.BackgroundWorker()
        Me.ThreadProcessor = New System.ComponentModel.BackgroundWorker()
        CType(Me.tabAnalysis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAnalysis.SuspendLayout()
        Me.SuperTabControlPanel6.SuspendLayout()
        Me.SuperTabControlPanel10.SuspendLayout()
        Me.SuperTabControlPanel9.SuspendLayout()
        Me.SuperTabControlPanel8.SuspendLayout()
        Me.SuperTabControlPanel13.SuspendLayout()
        Me.SuperTabControlPanel12.SuspendLayout()
        Me.SuperTabControlPanel7.SuspendLayout()
        Me.mnuWindowsInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerColorTint = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.StyleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2010Black
        '
        'tabAnalysis
        '
        Me.tabAnalysis.BackColor = System.Drawing.Color.DimGray
        '
        '
        '
        Me.tabAnalysis.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tabAnalysis.ControlBox.MenuBox.Name = ""
        Me.tabAnalysis.ControlBox.Name = ""
        Me.tabAnalysis.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabAnalysis.ControlBox.MenuBox, Me.tabAnalysis.ControlBox.CloseBox})
        Me.tabAnalysis.Controls.Add(Me.SuperTabControlPanel13)
        Me.tabAnalysis.Controls.Add(Me.SuperTabControlPanel12)
        Me.tabAnalysis.Controls.Add(Me.SuperTabControlPanel8)
        Me.tabAnalysis.Controls.Add(Me.SuperTabControlPanel9)
        Me.tabAnalysis.Controls.Add(Me.SuperTabControlPanel10)
        Me.tabAnalysis.Controls.Add(Me.SuperTabControlPanel7)
        Me.tabAnalysis.Controls.Add(Me.SuperTabControlPanel6)
        Me.tabAnalysis.Controls.Add(Me.SuperTabControlPanel14)
        Me.tabAnalysis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAnalysis.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAnalysis.Location = New System.Drawing.Point(0, 0)
        Me.tabAnalysis.Name = "tabAnalysis"
        Me.tabAnalysis.ReorderTabsEnabled = False
        Me.tabAnalysis.SelectedTabFont = New System.Drawing.Font("Segoe UI Light", 10.0!)
        Me.tabAnalysis.SelectedTabIndex = 0
        Me.tabAnalysis.Size = New System.Drawing.Size(581, 285)
        Me.tabAnalysis.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Left
        Me.tabAnalysis.TabFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.tabAnalysis.TabIndex = 63
        Me.tabAnalysis.TabLayoutType = DevComponents.DotNetBar.eSuperTabLayoutType.SingleLineFit
        Me.tabAnalysis.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabOS, Me.tabHDD, Me.tabProcessor, Me.tabLogical, Me.tabMotherboard, Me.tabBIOS, Me.tabCDDrive, Me.tabMemory})
        Me.tabAnalysis.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.tabAnalysis.Text = "System Analysis"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.lbWindows)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(451, 285)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.tabOS
        '
        'lbWindows
        '
        Me.lbWindows.BackColor = System.Drawing.Color.White
        Me.lbWindows.ContextMenuStrip = Me.mnuWindowsInfo
        Me.lbWindows.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbWindows.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWindows.ForeColor = System.Drawing.Color.Black
        Me.lbWindows.FullRowSelect = True
        Me.lbWindows.GridLines = True
        Me.lbWindows.HideSelection = False
        Me.lbWindows.Location = New System.Drawing.Point(0, 0)
        Me.lbWindows.MultiSelect = False
        Me.lbWindows.Name = "lbWindows"
        Me.lbWindows.Size = New System.Drawing.Size(451, 285)
        Me.lbWindows.TabIndex = 54
        Me.lbWindows.UseCompatibleStateImageBehavior = False
        Me.lbWindows.View = System.Windows.Forms.View.Details
        '
        'tabOS
        '
        Me.tabOS.AttachedControl = Me.SuperTabControlPanel6
        Me.tabOS.GlobalItem = False
        Me.tabOS.Image = My.Resources.Resources.windowsicon
        Me.tabOS.Name = "tabOS"
        Me.tabOS.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabOS.TabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabOS.Text = "Operating System"
        '
        'SuperTabControlPanel10
        '
        Me.SuperTabControlPanel10.Controls.Add(Me.lbHDD)
        Me.SuperTabControlPanel10.Controls.Add(Me.boxHDD)
        Me.SuperTabControlPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel10.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel10.Name = "SuperTabControlPanel10"
        Me.SuperTabControlPanel10.Size = New System.Drawing.Size(451, 285)
        Me.SuperTabControlPanel10.TabIndex = 0
        Me.SuperTabControlPanel10.TabItem = Me.tabHDD
        '
        'lbHDD
        '
        Me.lbHDD.BackColor = System.Drawing.Color.White
        Me.lbHDD.CausesValidation = False
        Me.lbHDD.ContextMenuStrip = Me.mnuWindowsInfo
        Me.lbHDD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbHDD.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHDD.ForeColor = System.Drawing.Color.Black
        Me.lbHDD.FullRowSelect = True
        Me.lbHDD.GridLines = True
        Me.lbHDD.HideSelection = False
        Me.lbHDD.Location = New System.Drawing.Point(0, 23)
        Me.lbHDD.MultiSelect = False
        Me.lbHDD.Name = "lbHDD"
        Me.lbHDD.Size = New System.Drawing.Size(451, 262)
        Me.lbHDD.TabIndex = 53
        Me.lbHDD.UseCompatibleStateImageBehavior = False
        Me.lbHDD.View = System.Windows.Forms.View.Details
        '
        'boxHDD
        '
        Me.boxHDD.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxHDD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.boxHDD.FormattingEnabled = True
        Me.boxHDD.Items.AddRange(New Object() {"Please select a hard drive:"})
        Me.boxHDD.Location = New System.Drawing.Point(0, 0)
        Me.boxHDD.Name = "boxHDD"
        Me.boxHDD.Size = New System.Drawing.Size(451, 23)
        Me.boxHDD.TabIndex = 0
        '
        'tabHDD
        '
        Me.tabHDD.AttachedControl = Me.SuperTabControlPanel10
        Me.tabHDD.GlobalItem = False
        Me.tabHDD.Image = CType(resources.GetObject("tabHDD.Image"), System.Drawing.Image)
        Me.tabHDD.Name = "tabHDD"
        Me.tabHDD.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabHDD.TabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabHDD.Text = "Hard Drives"
        '
        'SuperTabControlPanel9
        '
        Me.SuperTabControlPanel9.Controls.Add(Me.lbLogical)
        Me.SuperTabControlPanel9.Controls.Add(Me.boxLogical)
        Me.SuperTabControlPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel9.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel9.Name = "SuperTabControlPanel9"
        Me.SuperTabControlPanel9.Size = New System.Drawing.Size(451, 285)
        Me.SuperTabControlPanel9.TabIndex = 0
        Me.SuperTabControlPanel9.TabItem = Me.tabLogical
        '
        'lbLogical
        '
        Me.lbLogical.BackColor = System.Drawing.Color.White
        Me.lbLogical.ContextMenuStrip = Me.mnuWindowsInfo
        Me.lbLogical.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbLogical.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLogical.ForeColor = System.Drawing.Color.Black
        Me.lbLogical.FullRowSelect = True
        Me.lbLogical.GridLines = True
        Me.lbLogical.HideSelection = False
        Me.lbLogical.Location = New System.Drawing.Point(0, 23)
        Me.lbLogical.MultiSelect = False
        Me.lbLogical.Name = "lbLogical"
        Me.lbLogical.Size = New System.Drawing.Size(451, 262)
        Me.lbLogical.TabIndex = 55
        Me.lbLogical.UseCompatibleStateImageBehavior = False
        Me.lbLogical.View = System.Windows.Forms.View.Details
        '
        'boxLogical
        '
        Me.boxLogical.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxLogical.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.boxLogical.FormattingEnabled = True
        Me.boxLogical.Items.AddRange(New Object() {"Please select a disk drive:"})
        Me.boxLogical.Location = New System.Drawing.Point(0, 0)
        Me.boxLogical.Name = "boxLogical"
        Me.boxLogical.Size = New System.Drawing.Size(451, 23)
        Me.boxLogical.TabIndex = 54
        '
        'tabLogical
        '
        Me.tabLogical.AttachedControl = Me.SuperTabControlPanel9
        Me.tabLogical.GlobalItem = False
        Me.tabLogical.Image = My.Resources.Resources.harddisk
        Me.tabLogical.Name = "tabLogical"
        Me.tabLogical.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabLogical.TabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabLogical.Text = "Logical Disks"
        '
        'SuperTabControlPanel8
        '
        Me.SuperTabControlPanel8.Controls.Add(Me.lbMother)
        Me.SuperTabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel8.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel8.Name = "SuperTabControlPanel8"
        Me.SuperTabControlPanel8.Size = New System.Drawing.Size(451, 285)
        Me.SuperTabControlPanel8.TabIndex = 0
        Me.SuperTabControlPanel8.TabItem = Me.tabMotherboard
        '
        'lbMother
        '
        Me.lbMother.BackColor = System.Drawing.Color.White
        Me.lbMother.ContextMenuStrip = Me.mnuWindowsInfo
        Me.lbMother.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbMother.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMother.ForeColor = System.Drawing.Color.Black
        Me.lbMother.FullRowSelect = True
        Me.lbMother.GridLines = True
        Me.lbMother.HideSelection = False
        Me.lbMother.Location = New System.Drawing.Point(0, 0)
        Me.lbMother.MultiSelect = False
        Me.lbMother.Name = "lbMother"
        Me.lbMother.Size = New System.Drawing.Size(451, 285)
        Me.lbMother.TabIndex = 53
        Me.lbMother.UseCompatibleStateImageBehavior = False
        Me.lbMother.View = System.Windows.Forms.View.Details
        '
        'tabMotherboard
        '
        Me.tabMotherboard.AttachedControl = Me.SuperTabControlPanel8
        Me.tabMotherboard.GlobalItem = False
        Me.tabMotherboard.Image = My.Resources.Resources.motherboard
        Me.tabMotherboard.Name = "tabMotherboard"
        Me.tabMotherboard.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMotherboard.TabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMotherboard.Text = "Motherboard"
        '
        'SuperTabControlPanel14
        '
        Me.SuperTabControlPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel14.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel14.Name = "SuperTabControlPanel14"
        Me.SuperTabControlPanel14.Size = New System.Drawing.Size(451, 285)
        Me.SuperTabControlPanel14.TabIndex = 0
        Me.SuperTabControlPanel14.TabItem = Me.tabMemory
        '
        'tabMemory
        '
        Me.tabMemory.AttachedControl = Me.SuperTabControlPanel14
        Me.tabMemory.GlobalItem = False
        Me.tabMemory.Image = My.Resources.Resources.memory
        Me.tabMemory.Name = "tabMemory"
        Me.tabMemory.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMemory.TabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMemory.Text = "Physical Memory"
        Me.tabMemory.Visible = False
        '
        'SuperTabControlPanel13
        '
        Me.SuperTabControlPanel13.Controls.Add(Me.lbCD)
        Me.SuperTabControlPanel13.Controls.Add(Me.boxCD)
        Me.SuperTabControlPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel13.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel13.Name = "SuperTabControlPanel13"
        Me.SuperTabControlPanel13.Size = New System.Drawing.Size(451, 285)
        Me.SuperTabControlPanel13.TabIndex = 0
        Me.SuperTabControlPanel13.TabItem = Me.tabCDDrive
        '
        'lbCD
        '
        Me.lbCD.BackColor = System.Drawing.Color.White
        Me.lbCD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbCD.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCD.ForeColor = System.Drawing.Color.Black
        Me.lbCD.FullRowSelect = True
        Me.lbCD.GridLines = True
        Me.lbCD.HideSelection = False
        Me.lbCD.Location = New System.Drawing.Point(0, 23)
        Me.lbCD.MultiSelect = False
        Me.lbCD.Name = "lbCD"
        Me.lbCD.Size = New System.Drawing.Size(451, 262)
        Me.lbCD.TabIndex = 55
        Me.lbCD.UseCompatibleStateImageBehavior = False
        Me.lbCD.View = System.Windows.Forms.View.Details
        '
        'boxCD
        '
        Me.boxCD.Dock = System.Windows.Forms.DockStyle.Top
        Me.boxCD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.boxCD.FormattingEnabled = True
        Me.boxCD.Items.AddRange(New Object() {"Please select a hard drive:"})
        Me.boxCD.Location = New System.Drawing.Point(0, 0)
        Me.boxCD.Name = "boxCD"
        Me.boxCD.Size = New System.Drawing.Size(451, 23)
        Me.boxCD.TabIndex = 56
        '
        'tabCDDrive
        '
        Me.tabCDDrive.AttachedControl = Me.SuperTabControlPanel13
        Me.tabCDDrive.GlobalItem = False
        Me.tabCDDrive.Image = My.Resources.Resources.cdrom
        Me.tabCDDrive.Name = "tabCDDrive"
        Me.tabCDDrive.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabCDDrive.TabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabCDDrive.Text = "CD Drive"
        Me.tabCDDrive.Visible = False
        '
        'SuperTabControlPanel12
        '
        Me.SuperTabControlPanel12.Controls.Add(Me.lbBIOS)
        Me.SuperTabControlPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel12.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel12.Name = "SuperTabControlPanel12"
        Me.SuperTabControlPanel12.Size = New System.Drawing.Size(451, 285)
        Me.SuperTabControlPanel12.TabIndex = 1
        Me.SuperTabControlPanel12.TabItem = Me.tabBIOS
        '
        'lbBIOS
        '
        Me.lbBIOS.BackColor = System.Drawing.Color.White
        Me.lbBIOS.ContextMenuStrip = Me.mnuWindowsInfo
        Me.lbBIOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbBIOS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBIOS.ForeColor = System.Drawing.Color.Black
        Me.lbBIOS.FullRowSelect = True
        Me.lbBIOS.GridLines = True
        Me.lbBIOS.HideSelection = False
        Me.lbBIOS.Location = New System.Drawing.Point(0, 0)
        Me.lbBIOS.MultiSelect = False
        Me.lbBIOS.Name = "lbBIOS"
        Me.lbBIOS.Size = New System.Drawing.Size(451, 285)
        Me.lbBIOS.TabIndex = 54
        Me.lbBIOS.UseCompatibleStateImageBehavior = False
        Me.lbBIOS.View = System.Windows.Forms.View.Details
        '
        'tabBIOS
        '
        Me.tabBIOS.AttachedControl = Me.SuperTabControlPanel12
        Me.tabBIOS.GlobalItem = False
        Me.tabBIOS.Image = My.Resources.Resources.bios
        Me.tabBIOS.Name = "tabBIOS"
        Me.tabBIOS.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabBIOS.TabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabBIOS.Text = "BIOS"
        '
        'SuperTabControlPanel7
        '
        Me.SuperTabControlPanel7.Controls.Add(Me.lbProcessor)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        Me.SuperTabControlPanel7.Size = New System.Drawing.Size(451, 285)
        Me.SuperTabControlPanel7.TabIndex = 0
        Me.SuperTabControlPanel7.TabItem = Me.tabProcessor
        '
        'lbProcessor
        '
        Me.lbProcessor.BackColor = System.Drawing.Color.White
        Me.lbProcessor.ContextMenuStrip = Me.mnuWindowsInfo
        Me.lbProcessor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbProcessor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbProcessor.ForeColor = System.Drawing.Color.Black
        Me.lbProcessor.FullRowSelect = True
        Me.lbProcessor.GridLines = True
        Me.lbProcessor.HideSelection = False
        Me.lbProcessor.Location = New System.Drawing.Point(0, 0)
        Me.lbProcessor.MultiSelect = False
        Me.lbProcessor.Name = "lbProcessor"
        Me.lbProcessor.Size = New System.Drawing.Size(451, 285)
        Me.lbProcessor.TabIndex = 52
        Me.lbProcessor.UseCompatibleStateImageBehavior = False
        Me.lbProcessor.View = System.Windows.Forms.View.Details
        '
        'tabProcessor
        '
        Me.tabProcessor.AttachedControl = Me.SuperTabControlPanel7
        Me.tabProcessor.GlobalItem = False
        Me.tabProcessor.Image = My.Resources.Resources.cpuicon
        Me.tabProcessor.Name = "tabProcessor"
        Me.tabProcessor.SelectedTabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabProcessor.TabFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabProcessor.Text = "Processor"
        '
        'mnuWindowsInfo
        '
        Me.mnuWindowsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToClipboardToolStripMenuItem, Me.SaveListToTextFileToolStripMenuItem})
        Me.mnuWindowsInfo.Name = "mnuWindowsInfo"
        Me.mnuWindowsInfo.Size = New System.Drawing.Size(181, 48)
        '
        'CopyToClipboardToolStripMenuItem
        '
        Me.CopyToClipboardToolStripMenuItem.Name = "CopyToClipboardToolStripMenuItem"
        Me.CopyToClipboardToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.CopyToClipboardToolStripMenuItem.Text = "Copy to clipboard"
        '
        'SaveListToTextFileToolStripMenuItem
        '
        Me.SaveListToTextFileToolStripMenuItem.Name = "SaveListToTextFileToolStripMenuItem"
        Me.SaveListToTextFileToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SaveListToTextFileToolStripMenuItem.Text = "Save list to text file..."
        '
        'ThreadMotherboard
        '
        '
        'ThreadBios
        '
        '
        'ThreadLogicalDisks
        '
        '
        'ThreadHardDrive
        '
        '
        'ThreadCDDrive
        '
        '
        'ThreadProcessor
        '
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(581, 285)
        Me.Controls.Add(Me.tabAnalysis)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.tabAnalysis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAnalysis.ResumeLayout(False)
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.SuperTabControlPanel10.ResumeLayout(False)
        Me.SuperTabControlPanel9.ResumeLayout(False)
        Me.SuperTabControlPanel8.ResumeLayout(False)
        Me.SuperTabControlPanel13.ResumeLayout(False)
        Me.SuperTabControlPanel12.ResumeLayout(False)
        Me.SuperTabControlPanel7.ResumeLayout(False)
        Me.mnuWindowsInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents tabAnalysis As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel10 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents lbHDD As System.Windows.Forms.ListView
    Friend WithEvents boxHDD As System.Windows.Forms.ComboBox
    Friend WithEvents tabHDD As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel9 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents lbLogical As System.Windows.Forms.ListView
    Friend WithEvents boxLogical As System.Windows.Forms.ComboBox
    Friend WithEvents tabLogical As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel8 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents lbMother As System.Windows.Forms.ListView
    Friend WithEvents tabMotherboard As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel14 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabMemory As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel13 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents lbCD As System.Windows.Forms.ListView
    Friend WithEvents boxCD As System.Windows.Forms.ComboBox
    Friend WithEvents tabCDDrive As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel12 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents lbBIOS As System.Windows.Forms.ListView
    Friend WithEvents tabBIOS As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel7 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents lbProcessor As System.Windows.Forms.ListView
    Friend WithEvents tabProcessor As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel6 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents lbWindows As System.Windows.Forms.ListView
    Friend WithEvents tabOS As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents mnuWindowsInfo As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveListToTextFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThreadMotherboard As System.ComponentModel.BackgroundWorker
    Friend WithEvents ThreadBios As System.ComponentModel.BackgroundWorker
    Friend WithEvents ThreadLogicalDisks As System.ComponentModel.BackgroundWorker
    Friend WithEvents ThreadHardDrive As System.ComponentModel.BackgroundWorker
    Friend WithEvents ThreadCDDrive As System.ComponentModel.BackgroundWorker
    Friend WithEvents ThreadProcessor As System.ComponentModel.BackgroundWorker

End Class
