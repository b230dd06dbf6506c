<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTaskSettings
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
        Me.grpNotes = New System.Windows.Forms.GroupBox
        Me.rtbNotes = New System.Windows.Forms.RichTextBox
        Me.grpDetails = New System.Windows.Forms.GroupBox
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.dtStatus = New System.Windows.Forms.DateTimePicker
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.dtCreated = New System.Windows.Forms.DateTimePicker
        Me.lblOn = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblCreated = New System.Windows.Forms.Label
        Me.lblCategory = New System.Windows.Forms.Label
        Me.grpNotes.SuspendLayout()
        Me.grpDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpNotes
        '
        Me.grpNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpNotes.BackColor = System.Drawing.Color.Transparent
        Me.grpNotes.Controls.Add(Me.rtbNotes)
        Me.grpNotes.Location = New System.Drawing.Point(4, 138)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Padding = New System.Windows.Forms.Padding(4)
        Me.grpNotes.Size = New System.Drawing.Size(180, 154)
        Me.grpNotes.TabIndex = 25
        Me.grpNotes.TabStop = False
        Me.grpNotes.Text = "Task Notes"
        '
        'rtbNotes
        '
        Me.rtbNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbNotes.EnableAutoDragDrop = True
        Me.rtbNotes.Location = New System.Drawing.Point(4, 17)
        Me.rtbNotes.Name = "rtbNotes"
        Me.rtbNotes.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbNotes.Size = New System.Drawing.Size(172, 133)
        Me.rtbNotes.TabIndex = 2
        Me.rtbNotes.Text = ""
        '
        'grpDetails
        '
        Me.grpDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDetails.BackColor = System.Drawing.Color.Transparent
        Me.grpDetails.Controls.Add(Me.cboStatus)
        Me.grpDetails.Controls.Add(Me.dtStatus)
        Me.grpDetails.Controls.Add(Me.cboCategory)
        Me.grpDetails.Controls.Add(Me.dtCreated)
        Me.grpDetails.Controls.Add(Me.lblOn)
        Me.grpDetails.Controls.Add(Me.lblStatus)
        Me.grpDetails.Controls.Add(Me.lblCreated)
        Me.grpDetails.Controls.Add(Me.lblCategory)
        Me.grpDetails.Location = New System.Drawing.Point(4, 4)
        Me.grpDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.grpDetails.Name = "grpDetails"
        Me.grpDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grpDetails.Size = New System.Drawing.Size(180, 127)
        Me.grpDetails.TabIndex = 24
        Me.grpDetails.TabStop = False
        Me.grpDetails.Text = "Task Details"
        '
        'cboStatus
        '
        Me.cboStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"Not Started", "Started", "Completed", "Reported"})
        Me.cboStatus.Location = New System.Drawing.Point(61, 70)
        Me.cboStatus.MinimumSize = New System.Drawing.Size(100, 0)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(114, 21)
        Me.cboStatus.TabIndex = 7
        '
        'dtStatus
        '
        Me.dtStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtStatus.CustomFormat = "MMM dd, yyyy"
        Me.dtStatus.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtStatus.Location = New System.Drawing.Point(61, 97)
        Me.dtStatus.MinimumSize = New System.Drawing.Size(100, 20)
        Me.dtStatus.Name = "dtStatus"
        Me.dtStatus.Size = New System.Drawing.Size(114, 20)
        Me.dtStatus.TabIndex = 5
        Me.dtStatus.Value = New Date(2006, 12, 23, 0, 0, 0, 0)
        '
        'cboCategory
        '
        Me.cboCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(61, 17)
        Me.cboCategory.MinimumSize = New System.Drawing.Size(100, 0)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(114, 21)
        Me.cboCategory.Sorted = True
        Me.cboCategory.TabIndex = 1
        '
        'dtCreated
        '
        Me.dtCreated.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtCreated.CustomFormat = "MMM dd, yyyy"
        Me.dtCreated.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtCreated.Location = New System.Drawing.Point(61, 44)
        Me.dtCreated.MinimumSize = New System.Drawing.Size(100, 20)
        Me.dtCreated.Name = "dtCreated"
        Me.dtCreated.Size = New System.Drawing.Size(114, 20)
        Me.dtCreated.TabIndex = 3
        Me.dtCreated.Value = New Date(2006, 12, 23, 0, 0, 0, 0)
        '
        'lblOn
        '
        Me.lblOn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOn.AutoSize = True
        Me.lblOn.Location = New System.Drawing.Point(35, 101)
        Me.lblOn.Name = "lblOn"
        Me.lblOn.Size = New System.Drawing.Size(24, 13)
        Me.lblOn.TabIndex = 6
        Me.lblOn.Text = "On:"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(7, 73)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(40, 13)
        Me.lblStatus.TabIndex = 6
        Me.lblStatus.Text = "Status:"
        '
        'lblCreated
        '
        Me.lblCreated.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCreated.AutoSize = True
        Me.lblCreated.Location = New System.Drawing.Point(7, 48)
        Me.lblCreated.Name = "lblCreated"
        Me.lblCreated.Size = New System.Drawing.Size(47, 13)
        Me.lblCreated.TabIndex = 6
        Me.lblCreated.Text = "Created:"
        '
        'lblCategory
        '
        Me.lblCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Location = New System.Drawing.Point(7, 21)
        Me.lblCategory.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(52, 13)
        Me.lblCategory.TabIndex = 0
        Me.lblCategory.Text = "Category:"
        '
        'ucTaskSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpNotes)
        Me.Controls.Add(Me.grpDetails)
        Me.DoubleBuffered = True
        Me.Name = "ucTaskSettings"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(188, 296)
        Me.grpNotes.ResumeLayout(False)
        Me.grpDetails.ResumeLayout(False)
        Me.grpDetails.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpNotes As System.Windows.Forms.GroupBox
    Friend WithEvents rtbNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents grpDetails As System.Windows.Forms.GroupBox
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblOn As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblCreated As System.Windows.Forms.Label
    Friend WithEvents dtStatus As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtCreated As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label

End Class
