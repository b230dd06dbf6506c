<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucEditor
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucEditor))
        Me.tsMenu = New System.Windows.Forms.ToolStrip
        Me.tbrFont = New System.Windows.Forms.ToolStripButton
        Me.tbrSizeUp = New System.Windows.Forms.ToolStripButton
        Me.tbrSizeDown = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tbrBullets = New System.Windows.Forms.ToolStripButton
        Me.tbrIndentInc = New System.Windows.Forms.ToolStripButton
        Me.tbrIndentDec = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tbrBold = New System.Windows.Forms.ToolStripButton
        Me.tbrItalic = New System.Windows.Forms.ToolStripButton
        Me.tbrUnderline = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tbrLeft = New System.Windows.Forms.ToolStripButton
        Me.tbrCenter = New System.Windows.Forms.ToolStripButton
        Me.tbrRight = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.rtbDoc = New System.Windows.Forms.RichTextBox
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.tsmFont = New System.Windows.Forms.ToolStripMenuItem
        Me.tsBold = New System.Windows.Forms.ToolStripMenuItem
        Me.tsItalic = New System.Windows.Forms.ToolStripMenuItem
        Me.tsUnderline = New System.Windows.Forms.ToolStripMenuItem
        Me.btnMenuOpen = New System.Windows.Forms.Button
        Me.dlgFont = New System.Windows.Forms.FontDialog
        Me.tsMenu.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMenu
        '
        Me.tsMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrFont, Me.tbrSizeUp, Me.tbrSizeDown, Me.ToolStripSeparator1, Me.tbrBullets, Me.tbrIndentInc, Me.tbrIndentDec, Me.ToolStripSeparator3, Me.tbrBold, Me.tbrItalic, Me.tbrUnderline, Me.ToolStripSeparator2, Me.tbrLeft, Me.tbrCenter, Me.tbrRight, Me.tsbClose})
        Me.tsMenu.Location = New System.Drawing.Point(0, 0)
        Me.tsMenu.Name = "tsMenu"
        Me.tsMenu.Padding = New System.Windows.Forms.Padding(4, 0, 1, 0)
        Me.tsMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsMenu.Size = New System.Drawing.Size(356, 25)
        Me.tsMenu.TabIndex = 2
        Me.tsMenu.Text = "ToolStrip2"
        '
        'tbrFont
        '
        Me.tbrFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrFont.Image = CType(resources.GetObject("tbrFont.Image"), System.Drawing.Image)
        Me.tbrFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrFont.Name = "tbrFont"
        Me.tbrFont.Size = New System.Drawing.Size(23, 22)
        Me.tbrFont.Text = "&Font"
        '
        'tbrSizeUp
        '
        Me.tbrSizeUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrSizeUp.Image = CType(resources.GetObject("tbrSizeUp.Image"), System.Drawing.Image)
        Me.tbrSizeUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrSizeUp.Name = "tbrSizeUp"
        Me.tbrSizeUp.Size = New System.Drawing.Size(23, 22)
        Me.tbrSizeUp.Text = "Increase Font Size"
        '
        'tbrSizeDown
        '
        Me.tbrSizeDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrSizeDown.Image = CType(resources.GetObject("tbrSizeDown.Image"), System.Drawing.Image)
        Me.tbrSizeDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrSizeDown.Name = "tbrSizeDown"
        Me.tbrSizeDown.Size = New System.Drawing.Size(23, 22)
        Me.tbrSizeDown.Text = "Decrease Font Size"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tbrBullets
        '
        Me.tbrBullets.CheckOnClick = True
        Me.tbrBullets.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrBullets.Image = CType(resources.GetObject("tbrBullets.Image"), System.Drawing.Image)
        Me.tbrBullets.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrBullets.Name = "tbrBullets"
        Me.tbrBullets.Size = New System.Drawing.Size(23, 22)
        Me.tbrBullets.Text = "&Bullets"
        '
        'tbrIndentInc
        '
        Me.tbrIndentInc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrIndentInc.Image = CType(resources.GetObject("tbrIndentInc.Image"), System.Drawing.Image)
        Me.tbrIndentInc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrIndentInc.Name = "tbrIndentInc"
        Me.tbrIndentInc.Size = New System.Drawing.Size(23, 22)
        Me.tbrIndentInc.Text = "&Indent"
        '
        'tbrIndentDec
        '
        Me.tbrIndentDec.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrIndentDec.Image = CType(resources.GetObject("tbrIndentDec.Image"), System.Drawing.Image)
        Me.tbrIndentDec.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrIndentDec.Name = "tbrIndentDec"
        Me.tbrIndentDec.Size = New System.Drawing.Size(23, 22)
        Me.tbrIndentDec.Text = "&Remove Indent"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tbrBold
        '
        Me.tbrBold.CheckOnClick = True
        Me.tbrBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrBold.Image = CType(resources.GetObject("tbrBold.Image"), System.Drawing.Image)
        Me.tbrBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrBold.Name = "tbrBold"
        Me.tbrBold.Size = New System.Drawing.Size(23, 22)
        Me.tbrBold.Text = "Bold"
        '
        'tbrItalic
        '
        Me.tbrItalic.CheckOnClick = True
        Me.tbrItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrItalic.Image = CType(resources.GetObject("tbrItalic.Image"), System.Drawing.Image)
        Me.tbrItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrItalic.Name = "tbrItalic"
        Me.tbrItalic.Size = New System.Drawing.Size(23, 22)
        Me.tbrItalic.Text = "Italic"
        '
        'tbrUnderline
        '
        Me.tbrUnderline.CheckOnClick = True
        Me.tbrUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrUnderline.Image = CType(resources.GetObject("tbrUnderline.Image"), System.Drawing.Image)
        Me.tbrUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrUnderline.Name = "tbrUnderline"
        Me.tbrUnderline.Size = New System.Drawing.Size(23, 22)
        Me.tbrUnderline.Text = "Underline"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tbrLeft
        '
        Me.tbrLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrLeft.Image = CType(resources.GetObject("tbrLeft.Image"), System.Drawing.Image)
        Me.tbrLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrLeft.Name = "tbrLeft"
        Me.tbrLeft.Size = New System.Drawing.Size(23, 22)
        Me.tbrLeft.Text = "Left"
        '
        'tbrCenter
        '
        Me.tbrCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrCenter.Image = CType(resources.GetObject("tbrCenter.Image"), System.Drawing.Image)
        Me.tbrCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrCenter.Name = "tbrCenter"
        Me.tbrCenter.Size = New System.Drawing.Size(23, 22)
        Me.tbrCenter.Text = "Center"
        '
        'tbrRight
        '
        Me.tbrRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrRight.Image = CType(resources.GetObject("tbrRight.Image"), System.Drawing.Image)
        Me.tbrRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrRight.Name = "tbrRight"
        Me.tbrRight.Size = New System.Drawing.Size(23, 22)
        Me.tbrRight.Text = "Right"
        '
        'tsbClose
        '
        Me.tsbClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClose.Image = CType(resources.GetObject("tsbClose.Image"), System.Drawing.Image)
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.tsbClose.Size = New System.Drawing.Size(23, 22)
        Me.tsbClose.Text = "ToolStripButton1"
        Me.tsbClose.ToolTipText = "Close Toolbar"
        '
        'rtbDoc
        '
        Me.rtbDoc.AcceptsTab = True
        Me.rtbDoc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDoc.Location = New System.Drawing.Point(0, 27)
        Me.rtbDoc.Name = "rtbDoc"
        Me.rtbDoc.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.rtbDoc.Size = New System.Drawing.Size(356, 44)
        Me.rtbDoc.TabIndex = 3
        Me.rtbDoc.Text = ""
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFont})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(409, 28)
        Me.mnuMain.TabIndex = 4
        Me.mnuMain.Text = "MenuStrip1"
        Me.mnuMain.Visible = False
        '
        'tsmFont
        '
        Me.tsmFont.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsBold, Me.tsItalic, Me.tsUnderline})
        Me.tsmFont.Name = "tsmFont"
        Me.tsmFont.Size = New System.Drawing.Size(44, 24)
        Me.tsmFont.Text = "Font"
        '
        'tsBold
        '
        Me.tsBold.Name = "tsBold"
        Me.tsBold.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.tsBold.Size = New System.Drawing.Size(177, 22)
        Me.tsBold.Text = "Bold"
        '
        'tsItalic
        '
        Me.tsItalic.Name = "tsItalic"
        Me.tsItalic.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.tsItalic.Size = New System.Drawing.Size(177, 22)
        Me.tsItalic.Text = "Italic"
        '
        'tsUnderline
        '
        Me.tsUnderline.Name = "tsUnderline"
        Me.tsUnderline.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.tsUnderline.Size = New System.Drawing.Size(177, 22)
        Me.tsUnderline.Text = "Underline"
        '
        'btnMenuOpen
        '
        Me.btnMenuOpen.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnMenuOpen.FlatAppearance.BorderColor = System.Drawing.SystemColors.Window
        Me.btnMenuOpen.FlatAppearance.BorderSize = 0
        Me.btnMenuOpen.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.HotTrack
        Me.btnMenuOpen.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Me.btnMenuOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMenuOpen.Location = New System.Drawing.Point(0, 25)
        Me.btnMenuOpen.Name = "btnMenuOpen"
        Me.btnMenuOpen.Size = New System.Drawing.Size(356, 2)
        Me.btnMenuOpen.TabIndex = 5
        Me.btnMenuOpen.UseVisualStyleBackColor = True
        '
        'dlgFont
        '
        Me.dlgFont.FontMustExist = True
        Me.dlgFont.ShowApply = True
        Me.dlgFont.ShowColor = True
        '
        'ucEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.rtbDoc)
        Me.Controls.Add(Me.btnMenuOpen)
        Me.Controls.Add(Me.tsMenu)
        Me.Controls.Add(Me.mnuMain)
        Me.Name = "ucEditor"
        Me.Size = New System.Drawing.Size(356, 71)
        Me.tsMenu.ResumeLayout(False)
        Me.tsMenu.PerformLayout()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tbrFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrCenter As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrItalic As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrUnderline As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrIndentInc As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrSizeUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents rtbDoc As System.Windows.Forms.RichTextBox
    Friend WithEvents tbrSizeDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrIndentDec As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmFont As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsBold As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsItalic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsUnderline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMenuOpen As System.Windows.Forms.Button
    Friend WithEvents tbrBullets As System.Windows.Forms.ToolStripButton
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog

End Class
