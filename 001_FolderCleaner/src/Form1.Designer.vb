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
        Me.boxMisc = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnClear = New DevComponents.DotNetBar.ButtonX()
        Me.boxFolders = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.AnalysisWorker = New System.ComponentModel.BackgroundWorker()
        Me.boxDumps = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.btnScan = New DevComponents.DotNetBar.ButtonX()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.boxFolderConfig = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.btnBrowse = New DevComponents.DotNetBar.ButtonX()
        Me.boxThumbs = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxMac = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxTorrent = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.boxTemp = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.lb = New System.Windows.Forms.ListView()
        Me.settings = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbJunkLabel = New System.Windows.Forms.Label()
        Me.lbDisp = New System.Windows.Forms.Label()
        Me.lbTotalScanned = New System.Windows.Forms.Label()
        Me.lbEach = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.settings.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'boxMisc
        '
        Me.boxMisc.BackgroundStyle.Class = ""
        Me.boxMisc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxMisc.Checked = True
        Me.boxMisc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxMisc.CheckValue = "Y"
        Me.boxMisc.FocusCuesEnabled = False
        Me.boxMisc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxMisc.Location = New System.Drawing.Point(1, 113)
        Me.boxMisc.Name = "boxMisc"
        Me.boxMisc.Size = New System.Drawing.Size(176, 23)
        Me.boxMisc.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxMisc.TabIndex = 54
        Me.boxMisc.Text = "Miscellaneous Junk"
        '
        'btnClear
        '
        Me.btnClear.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClear.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClear.Enabled = False
        Me.btnClear.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.ForeColor = System.Drawing.Color.Black
        Me.btnClear.ImageTextSpacing = 2
        Me.btnClear.Location = New System.Drawing.Point(0, 0)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(249, 25)
        Me.btnClear.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnClear.TabIndex = 21
        Me.btnClear.Text = "Delete Files"
        '
        'boxFolders
        '
        Me.boxFolders.BackgroundStyle.Class = ""
        Me.boxFolders.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxFolders.FocusCuesEnabled = False
        Me.boxFolders.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxFolders.Location = New System.Drawing.Point(1, 132)
        Me.boxFolders.Name = "boxFolders"
        Me.boxFolders.Size = New System.Drawing.Size(176, 23)
        Me.boxFolders.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxFolders.TabIndex = 55
        Me.boxFolders.Text = "Empty Folders"
        '
        'txtPath
        '
        Me.txtPath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPath.Location = New System.Drawing.Point(0, 7)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(545, 20)
        Me.txtPath.TabIndex = 24
        '
        'boxDumps
        '
        Me.boxDumps.BackgroundStyle.Class = ""
        Me.boxDumps.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxDumps.Checked = True
        Me.boxDumps.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxDumps.CheckValue = "Y"
        Me.boxDumps.FocusCuesEnabled = False
        Me.boxDumps.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxDumps.Location = New System.Drawing.Point(1, 94)
        Me.boxDumps.Name = "boxDumps"
        Me.boxDumps.Size = New System.Drawing.Size(176, 23)
        Me.boxDumps.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxDumps.TabIndex = 51
        Me.boxDumps.Text = "Memory Dumps"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 3)
        Me.SplitContainer1.MaximumSize = New System.Drawing.Size(0, 25)
        Me.SplitContainer1.MinimumSize = New System.Drawing.Size(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnScan)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnClear)
        Me.SplitContainer1.Size = New System.Drawing.Size(504, 25)
        Me.SplitContainer1.SplitterDistance = 251
        Me.SplitContainer1.TabIndex = 22
        '
        'btnScan
        '
        Me.btnScan.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnScan.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnScan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnScan.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScan.ForeColor = System.Drawing.Color.Black
        Me.btnScan.ImageTextSpacing = 2
        Me.btnScan.Location = New System.Drawing.Point(0, 0)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(251, 25)
        Me.btnScan.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnScan.TabIndex = 20
        Me.btnScan.Text = "Scan Folder"
        '
        'boxFolderConfig
        '
        Me.boxFolderConfig.BackgroundStyle.Class = ""
        Me.boxFolderConfig.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxFolderConfig.FocusCuesEnabled = False
        Me.boxFolderConfig.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxFolderConfig.Location = New System.Drawing.Point(1, 75)
        Me.boxFolderConfig.Name = "boxFolderConfig"
        Me.boxFolderConfig.Size = New System.Drawing.Size(176, 23)
        Me.boxFolderConfig.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxFolderConfig.TabIndex = 46
        Me.boxFolderConfig.Text = "Folder Config Files"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtPath)
        Me.SplitContainer2.Panel1.Padding = New System.Windows.Forms.Padding(0, 7, 0, 0)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnBrowse)
        Me.SplitContainer2.Panel2.Padding = New System.Windows.Forms.Padding(0, 7, 0, 0)
        Me.SplitContainer2.Size = New System.Drawing.Size(684, 35)
        Me.SplitContainer2.SplitterDistance = 545
        Me.SplitContainer2.TabIndex = 59
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBrowse.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnBrowse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBrowse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBrowse.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.ForeColor = System.Drawing.Color.Black
        Me.btnBrowse.ImageTextSpacing = 2
        Me.btnBrowse.Location = New System.Drawing.Point(0, 7)
        Me.btnBrowse.MaximumSize = New System.Drawing.Size(0, 20)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(135, 20)
        Me.btnBrowse.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnBrowse.TabIndex = 25
        Me.btnBrowse.Text = "Select Folder..."
        '
        'boxThumbs
        '
        Me.boxThumbs.BackgroundStyle.Class = ""
        Me.boxThumbs.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxThumbs.Checked = True
        Me.boxThumbs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxThumbs.CheckValue = "Y"
        Me.boxThumbs.FocusCuesEnabled = False
        Me.boxThumbs.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxThumbs.Location = New System.Drawing.Point(1, 56)
        Me.boxThumbs.Name = "boxThumbs"
        Me.boxThumbs.Size = New System.Drawing.Size(176, 23)
        Me.boxThumbs.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxThumbs.TabIndex = 43
        Me.boxThumbs.Text = "Thumbnail Caches"
        '
        'boxMac
        '
        Me.boxMac.BackgroundStyle.Class = ""
        Me.boxMac.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxMac.Checked = True
        Me.boxMac.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxMac.CheckValue = "Y"
        Me.boxMac.FocusCuesEnabled = False
        Me.boxMac.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxMac.Location = New System.Drawing.Point(1, 38)
        Me.boxMac.Name = "boxMac"
        Me.boxMac.Size = New System.Drawing.Size(176, 23)
        Me.boxMac.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxMac.TabIndex = 42
        Me.boxMac.Text = "Incompatible Files"
        '
        'boxTorrent
        '
        Me.boxTorrent.BackgroundStyle.Class = ""
        Me.boxTorrent.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxTorrent.Checked = True
        Me.boxTorrent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxTorrent.CheckValue = "Y"
        Me.boxTorrent.FocusCuesEnabled = False
        Me.boxTorrent.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxTorrent.Location = New System.Drawing.Point(1, 19)
        Me.boxTorrent.Name = "boxTorrent"
        Me.boxTorrent.Size = New System.Drawing.Size(176, 23)
        Me.boxTorrent.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxTorrent.TabIndex = 41
        Me.boxTorrent.Text = "Common Torrent Tags"
        '
        'boxTemp
        '
        Me.boxTemp.BackgroundStyle.Class = ""
        Me.boxTemp.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.boxTemp.Checked = True
        Me.boxTemp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.boxTemp.CheckValue = "Y"
        Me.boxTemp.FocusCuesEnabled = False
        Me.boxTemp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxTemp.Location = New System.Drawing.Point(1, 1)
        Me.boxTemp.Name = "boxTemp"
        Me.boxTemp.Size = New System.Drawing.Size(176, 23)
        Me.boxTemp.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.boxTemp.TabIndex = 40
        Me.boxTemp.Text = "Temporary Files"
        '
        'lb
        '
        Me.lb.BackColor = System.Drawing.Color.White
        Me.lb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb.ForeColor = System.Drawing.Color.Black
        Me.lb.FullRowSelect = True
        Me.lb.GridLines = True
        Me.lb.HideSelection = False
        Me.lb.Location = New System.Drawing.Point(0, 35)
        Me.lb.Name = "lb"
        Me.lb.Size = New System.Drawing.Size(504, 215)
        Me.lb.TabIndex = 57
        Me.lb.UseCompatibleStateImageBehavior = False
        Me.lb.View = System.Windows.Forms.View.Details
        '
        'settings
        '
        Me.settings.AutoScroll = True
        Me.settings.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.settings.Controls.Add(Me.boxFolders)
        Me.settings.Controls.Add(Me.boxMisc)
        Me.settings.Controls.Add(Me.boxDumps)
        Me.settings.Controls.Add(Me.boxFolderConfig)
        Me.settings.Controls.Add(Me.boxThumbs)
        Me.settings.Controls.Add(Me.boxMac)
        Me.settings.Controls.Add(Me.boxTorrent)
        Me.settings.Controls.Add(Me.boxTemp)
        Me.settings.Controls.Add(Me.Label10)
        Me.settings.Controls.Add(Me.lbJunkLabel)
        Me.settings.Controls.Add(Me.lbDisp)
        Me.settings.Controls.Add(Me.lbTotalScanned)
        Me.settings.Controls.Add(Me.lbEach)
        Me.settings.Dock = System.Windows.Forms.DockStyle.Right
        Me.settings.Location = New System.Drawing.Point(504, 35)
        Me.settings.MaximumSize = New System.Drawing.Size(180, 0)
        Me.settings.Name = "settings"
        Me.settings.Size = New System.Drawing.Size(180, 247)
        Me.settings.TabIndex = 58
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 156)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 15)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Scan Results:"
        '
        'lbJunkLabel
        '
        Me.lbJunkLabel.AutoSize = True
        Me.lbJunkLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJunkLabel.Location = New System.Drawing.Point(3, 202)
        Me.lbJunkLabel.Name = "lbJunkLabel"
        Me.lbJunkLabel.Size = New System.Drawing.Size(57, 15)
        Me.lbJunkLabel.TabIndex = 21
        Me.lbJunkLabel.Text = "Junk Size:"
        '
        'lbDisp
        '
        Me.lbDisp.AutoSize = True
        Me.lbDisp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDisp.Location = New System.Drawing.Point(3, 187)
        Me.lbDisp.Name = "lbDisp"
        Me.lbDisp.Size = New System.Drawing.Size(70, 15)
        Me.lbDisp.TabIndex = 17
        Me.lbDisp.Text = "Files Found:"
        '
        'lbTotalScanned
        '
        Me.lbTotalScanned.AutoSize = True
        Me.lbTotalScanned.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTotalScanned.Location = New System.Drawing.Point(3, 172)
        Me.lbTotalScanned.Name = "lbTotalScanned"
        Me.lbTotalScanned.Size = New System.Drawing.Size(81, 15)
        Me.lbTotalScanned.TabIndex = 19
        Me.lbTotalScanned.Text = "Files Scanned:"
        '
        'lbEach
        '
        Me.lbEach.AutoSize = True
        Me.lbEach.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEach.Location = New System.Drawing.Point(97, 187)
        Me.lbEach.Name = "lbEach"
        Me.lbEach.Size = New System.Drawing.Size(13, 15)
        Me.lbEach.TabIndex = 20
        Me.lbEach.Text = "0"
        Me.lbEach.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SplitContainer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 250)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Panel1.Size = New System.Drawing.Size(504, 32)
        Me.Panel1.TabIndex = 60
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerColorTint = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.StyleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2010Black
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(684, 282)
        Me.Controls.Add(Me.lb)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.settings)
        Me.Controls.Add(Me.SplitContainer2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Form1"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.settings.ResumeLayout(False)
        Me.settings.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents boxMisc As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnClear As DevComponents.DotNetBar.ButtonX
    Friend WithEvents boxFolders As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents AnalysisWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents boxDumps As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnScan As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents boxFolderConfig As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnBrowse As DevComponents.DotNetBar.ButtonX
    Friend WithEvents boxThumbs As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxMac As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxTorrent As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents boxTemp As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents lb As System.Windows.Forms.ListView
    Friend WithEvents settings As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbJunkLabel As System.Windows.Forms.Label
    Friend WithEvents lbDisp As System.Windows.Forms.Label
    Friend WithEvents lbTotalScanned As System.Windows.Forms.Label
    Friend WithEvents lbEach As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager

End Class
