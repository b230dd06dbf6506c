<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("All")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Not Started")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("In Progress")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Past Due!")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Completed")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reported")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Status", New System.Windows.Forms.TreeNode() {TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel
        Me.splList = New System.Windows.Forms.SplitContainer
        Me.tvCategories = New System.Windows.Forms.TreeView
        Me.Label2 = New System.Windows.Forms.Label
        Me.splSettings = New System.Windows.Forms.SplitContainer
        Me.mlbTaskList = New MultiLineListBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbNewTask = New System.Windows.Forms.ToolStripButton
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbProperties = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsmSortCreatedUp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmSortCategory = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmSortTitle = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmSortDue = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmSortStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbRefresh = New System.Windows.Forms.ToolStripButton
        Me.lblTaskList = New System.Windows.Forms.Label
        Me.ucTaskDetails = New ucTaskDetails
        Me.lblTaskSettings = New System.Windows.Forms.Label
        Me.timerSave = New System.Windows.Forms.Timer(Me.components)
        Me.tsbAbout = New System.Windows.Forms.ToolStripButton
        Me.splList.Panel1.SuspendLayout()
        Me.splList.Panel2.SuspendLayout()
        Me.splList.SuspendLayout()
        Me.splSettings.Panel1.SuspendLayout()
        Me.splSettings.Panel2.SuspendLayout()
        Me.splSettings.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.Size = New System.Drawing.Size(600, 334)
        '
        'splList
        '
        Me.splList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splList.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splList.Location = New System.Drawing.Point(4, 0)
        Me.splList.Name = "splList"
        '
        'splList.Panel1
        '
        Me.splList.Panel1.Controls.Add(Me.tvCategories)
        Me.splList.Panel1.Controls.Add(Me.Label2)
        Me.splList.Panel1MinSize = 4
        '
        'splList.Panel2
        '
        Me.splList.Panel2.Controls.Add(Me.splSettings)
        Me.splList.Size = New System.Drawing.Size(598, 323)
        Me.splList.SplitterDistance = 106
        Me.splList.TabIndex = 21
        '
        'tvCategories
        '
        Me.tvCategories.CheckBoxes = True
        Me.tvCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvCategories.FullRowSelect = True
        Me.tvCategories.Indent = 15
        Me.tvCategories.Location = New System.Drawing.Point(0, 23)
        Me.tvCategories.Margin = New System.Windows.Forms.Padding(4)
        Me.tvCategories.Name = "tvCategories"
        TreeNode1.Checked = True
        TreeNode1.Name = "nodeAll"
        TreeNode1.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode1.Text = "All"
        TreeNode2.Checked = True
        TreeNode2.Name = "nodeCreated"
        TreeNode2.Text = "Not Started"
        TreeNode3.Checked = True
        TreeNode3.Name = "nodeInProgress"
        TreeNode3.Text = "In Progress"
        TreeNode4.Checked = True
        TreeNode4.Name = "nodePastDue"
        TreeNode4.Text = "Past Due!"
        TreeNode5.Name = "nodeCompleted"
        TreeNode5.Text = "Completed"
        TreeNode6.Name = "nodeReported"
        TreeNode6.Text = "Reported"
        TreeNode7.Name = "nodeStatus"
        TreeNode7.Text = "Status"
        Me.tvCategories.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode7})
        Me.tvCategories.ShowLines = False
        Me.tvCategories.ShowPlusMinus = False
        Me.tvCategories.ShowRootLines = False
        Me.tvCategories.Size = New System.Drawing.Size(106, 300)
        Me.tvCategories.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 23)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Category"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'splSettings
        '
        Me.splSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splSettings.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.splSettings.Location = New System.Drawing.Point(0, 0)
        Me.splSettings.Name = "splSettings"
        Me.splSettings.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splSettings.Panel1
        '
        Me.splSettings.Panel1.Controls.Add(Me.mlbTaskList)
        Me.splSettings.Panel1.Controls.Add(Me.ToolStrip1)
        Me.splSettings.Panel1.Controls.Add(Me.lblTaskList)
        '
        'splSettings.Panel2
        '
        Me.splSettings.Panel2.AutoScroll = True
        Me.splSettings.Panel2.Controls.Add(Me.ucTaskDetails)
        Me.splSettings.Panel2.Controls.Add(Me.lblTaskSettings)
        Me.splSettings.Size = New System.Drawing.Size(488, 323)
        Me.splSettings.SplitterDistance = 180
        Me.splSettings.TabIndex = 22
        '
        'mlbTaskList
        '
        Me.mlbTaskList.BackColor = System.Drawing.SystemColors.Control
        Me.mlbTaskList.CompletedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.mlbTaskList.CreatedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.mlbTaskList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mlbTaskList.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.mlbTaskList.FormattingEnabled = True
        Me.mlbTaskList.Location = New System.Drawing.Point(0, 48)
        Me.mlbTaskList.Name = "mlbTaskList"
        Me.mlbTaskList.PastDueBackColor = System.Drawing.Color.MistyRose
        Me.mlbTaskList.ScrollAlwaysVisible = True
        Me.mlbTaskList.ShowCategory = True
        Me.mlbTaskList.Size = New System.Drawing.Size(488, 132)
        Me.mlbTaskList.StartedBackColor = System.Drawing.SystemColors.Window
        Me.mlbTaskList.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNewTask, Me.tsbDelete, Me.ToolStripSeparator1, Me.tsbProperties, Me.ToolStripSeparator2, Me.ToolStripDropDownButton1, Me.ToolStripSeparator3, Me.tsbRefresh, Me.tsbAbout})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 23)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(4, 0, 1, 0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(488, 25)
        Me.ToolStrip1.TabIndex = 24
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNewTask
        '
        Me.tsbNewTask.Image = CType(resources.GetObject("tsbNewTask.Image"), System.Drawing.Image)
        Me.tsbNewTask.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNewTask.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewTask.Name = "tsbNewTask"
        Me.tsbNewTask.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbNewTask.Size = New System.Drawing.Size(74, 22)
        Me.tsbNewTask.Text = "New Task"
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = CType(resources.GetObject("tsbDelete.Image"), System.Drawing.Image)
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(87, 22)
        Me.tsbDelete.Text = "Delete Task"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbProperties
        '
        Me.tsbProperties.Image = CType(resources.GetObject("tsbProperties.Image"), System.Drawing.Image)
        Me.tsbProperties.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbProperties.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbProperties.Name = "tsbProperties"
        Me.tsbProperties.Size = New System.Drawing.Size(79, 22)
        Me.tsbProperties.Text = "Properties"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSortCreatedUp, Me.tsmSortCategory, Me.tsmSortTitle, Me.tsmSortDue, Me.tsmSortStatus})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(61, 22)
        Me.ToolStripDropDownButton1.Text = "Sort"
        '
        'tsmSortCreatedUp
        '
        Me.tsmSortCreatedUp.Name = "tsmSortCreatedUp"
        Me.tsmSortCreatedUp.Size = New System.Drawing.Size(122, 22)
        Me.tsmSortCreatedUp.Text = "Created"
        '
        'tsmSortCategory
        '
        Me.tsmSortCategory.Name = "tsmSortCategory"
        Me.tsmSortCategory.Size = New System.Drawing.Size(122, 22)
        Me.tsmSortCategory.Text = "Category"
        '
        'tsmSortTitle
        '
        Me.tsmSortTitle.Name = "tsmSortTitle"
        Me.tsmSortTitle.Size = New System.Drawing.Size(122, 22)
        Me.tsmSortTitle.Text = "Title"
        '
        'tsmSortDue
        '
        Me.tsmSortDue.Name = "tsmSortDue"
        Me.tsmSortDue.Size = New System.Drawing.Size(122, 22)
        Me.tsmSortDue.Text = "Due"
        '
        'tsmSortStatus
        '
        Me.tsmSortStatus.Name = "tsmSortStatus"
        Me.tsmSortStatus.Size = New System.Drawing.Size(122, 22)
        Me.tsmSortStatus.Text = "Status"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbRefresh
        '
        Me.tsbRefresh.Image = CType(resources.GetObject("tsbRefresh.Image"), System.Drawing.Image)
        Me.tsbRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRefresh.Name = "tsbRefresh"
        Me.tsbRefresh.Size = New System.Drawing.Size(95, 22)
        Me.tsbRefresh.Text = "Refresh Filter"
        '
        'lblTaskList
        '
        Me.lblTaskList.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lblTaskList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTaskList.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTaskList.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskList.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.lblTaskList.Location = New System.Drawing.Point(0, 0)
        Me.lblTaskList.Name = "lblTaskList"
        Me.lblTaskList.Size = New System.Drawing.Size(488, 23)
        Me.lblTaskList.TabIndex = 22
        Me.lblTaskList.Text = "Task List"
        Me.lblTaskList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTaskList.Visible = False
        '
        'ucTaskDetails
        '
        Me.ucTaskDetails.Categories = Nothing
        Me.ucTaskDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ucTaskDetails.Location = New System.Drawing.Point(0, 23)
        Me.ucTaskDetails.Margin = New System.Windows.Forms.Padding(0)
        Me.ucTaskDetails.Name = "ucTaskDetails"
        Me.ucTaskDetails.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.ucTaskDetails.Size = New System.Drawing.Size(488, 116)
        Me.ucTaskDetails.TabIndex = 2
        '
        'lblTaskSettings
        '
        Me.lblTaskSettings.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lblTaskSettings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTaskSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTaskSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskSettings.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.lblTaskSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblTaskSettings.Margin = New System.Windows.Forms.Padding(3, 0, 3, 4)
        Me.lblTaskSettings.Name = "lblTaskSettings"
        Me.lblTaskSettings.Size = New System.Drawing.Size(488, 23)
        Me.lblTaskSettings.TabIndex = 22
        Me.lblTaskSettings.Text = "Task Details"
        Me.lblTaskSettings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timerSave
        '
        Me.timerSave.Enabled = True
        Me.timerSave.Interval = 300000
        '
        'tsbAbout
        '
        Me.tsbAbout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbAbout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAbout.Image = CType(resources.GetObject("tsbAbout.Image"), System.Drawing.Image)
        Me.tsbAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAbout.Name = "tsbAbout"
        Me.tsbAbout.Size = New System.Drawing.Size(23, 22)
        Me.tsbAbout.Text = "&About"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(606, 327)
        Me.Controls.Add(Me.splList)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", Global.My.MySettings.Default, "Location", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DoubleBuffered = True
        Me.Icon = Global.My.Resources.Resources.TaskListIcon
        Me.Location = Global.My.MySettings.Default.Location
        Me.Name = "frmMain"
        Me.Padding = New System.Windows.Forms.Padding(4, 0, 4, 4)
        Me.Text = "Task Reporter"
        Me.splList.Panel1.ResumeLayout(False)
        Me.splList.Panel2.ResumeLayout(False)
        Me.splList.ResumeLayout(False)
        Me.splSettings.Panel1.ResumeLayout(False)
        Me.splSettings.Panel1.PerformLayout()
        Me.splSettings.Panel2.ResumeLayout(False)
        Me.splSettings.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents splList As SplitContainer
    Friend WithEvents tvCategories As System.Windows.Forms.TreeView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents splSettings As SplitContainer
    Friend WithEvents mlbTaskList As MultiLineListBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsbNewTask As ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTaskList As System.Windows.Forms.Label
    Friend WithEvents lblTaskSettings As Label
    Friend WithEvents tsbProperties As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ucTaskDetails As ucTaskDetails
    Friend WithEvents timerSave As Timer
    Friend WithEvents ToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents tsmSortCreatedUp As ToolStripMenuItem
    Friend WithEvents tsmSortCategory As ToolStripMenuItem
    Friend WithEvents tsmSortTitle As ToolStripMenuItem
    Friend WithEvents tsmSortDue As ToolStripMenuItem
    Friend WithEvents tsmSortStatus As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbRefresh As ToolStripButton
    Friend WithEvents tsbAbout As ToolStripButton

End Class
