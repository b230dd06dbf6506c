<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTaskDetails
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
        Me.lblCreated = New System.Windows.Forms.Label
        Me.lblCreatedDate = New System.Windows.Forms.Label
        Me.lblStarted = New System.Windows.Forms.Label
        Me.lblStartedDate = New System.Windows.Forms.Label
        Me.lblCompleted = New System.Windows.Forms.Label
        Me.lblCompletedDate = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnUpdateStatus = New System.Windows.Forms.Button
        Me.btnProperties = New System.Windows.Forms.Button
        Me.tblStatus = New System.Windows.Forms.TableLayoutPanel
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.editNotes = New ucEditor
        Me.tblStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCreated
        '
        Me.lblCreated.AutoSize = True
        Me.lblCreated.Location = New System.Drawing.Point(3, 0)
        Me.lblCreated.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblCreated.Name = "lblCreated"
        Me.lblCreated.Size = New System.Drawing.Size(47, 13)
        Me.lblCreated.TabIndex = 0
        Me.lblCreated.Text = "Created:"
        '
        'lblCreatedDate
        '
        Me.lblCreatedDate.AutoSize = True
        Me.lblCreatedDate.Location = New System.Drawing.Point(54, 0)
        Me.lblCreatedDate.Margin = New System.Windows.Forms.Padding(0)
        Me.lblCreatedDate.Name = "lblCreatedDate"
        Me.lblCreatedDate.Size = New System.Drawing.Size(65, 13)
        Me.lblCreatedDate.TabIndex = 1
        Me.lblCreatedDate.Text = "12/15/2006"
        '
        'lblStarted
        '
        Me.lblStarted.AutoSize = True
        Me.lblStarted.Location = New System.Drawing.Point(139, 0)
        Me.lblStarted.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblStarted.Name = "lblStarted"
        Me.lblStarted.Size = New System.Drawing.Size(44, 13)
        Me.lblStarted.TabIndex = 2
        Me.lblStarted.Text = "Started:"
        '
        'lblStartedDate
        '
        Me.lblStartedDate.AutoSize = True
        Me.lblStartedDate.Location = New System.Drawing.Point(190, 0)
        Me.lblStartedDate.Margin = New System.Windows.Forms.Padding(0)
        Me.lblStartedDate.Name = "lblStartedDate"
        Me.lblStartedDate.Size = New System.Drawing.Size(65, 13)
        Me.lblStartedDate.TabIndex = 1
        Me.lblStartedDate.Text = "12/15/2006"
        '
        'lblCompleted
        '
        Me.lblCompleted.AutoSize = True
        Me.lblCompleted.Location = New System.Drawing.Point(275, 0)
        Me.lblCompleted.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblCompleted.Name = "lblCompleted"
        Me.lblCompleted.Size = New System.Drawing.Size(60, 13)
        Me.lblCompleted.TabIndex = 0
        Me.lblCompleted.Text = "Completed:"
        '
        'lblCompletedDate
        '
        Me.lblCompletedDate.AutoSize = True
        Me.lblCompletedDate.Location = New System.Drawing.Point(340, 0)
        Me.lblCompletedDate.Margin = New System.Windows.Forms.Padding(0)
        Me.lblCompletedDate.Name = "lblCompletedDate"
        Me.lblCompletedDate.Size = New System.Drawing.Size(65, 13)
        Me.lblCompletedDate.TabIndex = 1
        Me.lblCompletedDate.Text = "12/15/2006"
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.SystemColors.Highlight
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblStatus.Location = New System.Drawing.Point(0, 3)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Padding = New System.Windows.Forms.Padding(2)
        Me.lblStatus.Size = New System.Drawing.Size(117, 22)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "In Progress"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpdateStatus
        '
        Me.btnUpdateStatus.Location = New System.Drawing.Point(120, 2)
        Me.btnUpdateStatus.Name = "btnUpdateStatus"
        Me.btnUpdateStatus.Size = New System.Drawing.Size(90, 23)
        Me.btnUpdateStatus.TabIndex = 1
        Me.btnUpdateStatus.Text = "&Completed"
        Me.btnUpdateStatus.UseVisualStyleBackColor = True
        '
        'btnProperties
        '
        Me.btnProperties.Location = New System.Drawing.Point(216, 2)
        Me.btnProperties.Name = "btnProperties"
        Me.btnProperties.Size = New System.Drawing.Size(86, 23)
        Me.btnProperties.TabIndex = 2
        Me.btnProperties.Text = "&Properties"
        Me.btnProperties.UseVisualStyleBackColor = True
        '
        'tblStatus
        '
        Me.tblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblStatus.ColumnCount = 6
        Me.tblStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.tblStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.tblStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.tblStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.tblStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 68.0!))
        Me.tblStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 99.0!))
        Me.tblStatus.Controls.Add(Me.lblCreated, 0, 0)
        Me.tblStatus.Controls.Add(Me.lblCreatedDate, 1, 0)
        Me.tblStatus.Controls.Add(Me.lblStarted, 2, 0)
        Me.tblStatus.Controls.Add(Me.lblStartedDate, 3, 0)
        Me.tblStatus.Controls.Add(Me.lblCompleted, 4, 0)
        Me.tblStatus.Controls.Add(Me.lblCompletedDate, 5, 0)
        Me.tblStatus.Location = New System.Drawing.Point(0, 28)
        Me.tblStatus.Name = "tblStatus"
        Me.tblStatus.RowCount = 1
        Me.tblStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblStatus.Size = New System.Drawing.Size(439, 19)
        Me.tblStatus.TabIndex = 5
        '
        'cboCategory
        '
        Me.cboCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(308, 3)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(131, 21)
        Me.cboCategory.TabIndex = 3
        '
        'editNotes
        '
        Me.editNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.editNotes.BackColor = System.Drawing.SystemColors.Window
        Me.editNotes.Location = New System.Drawing.Point(0, 43)
        Me.editNotes.Name = "editNotes"
        Me.editNotes.Size = New System.Drawing.Size(439, 62)
        Me.editNotes.TabIndex = 4
        '
        'ucTaskDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.editNotes)
        Me.Controls.Add(Me.cboCategory)
        Me.Controls.Add(Me.tblStatus)
        Me.Controls.Add(Me.btnProperties)
        Me.Controls.Add(Me.btnUpdateStatus)
        Me.Controls.Add(Me.lblStatus)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ucTaskDetails"
        Me.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Size = New System.Drawing.Size(439, 106)
        Me.tblStatus.ResumeLayout(False)
        Me.tblStatus.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCreated As System.Windows.Forms.Label
    Friend WithEvents lblCreatedDate As System.Windows.Forms.Label
    Friend WithEvents lblStarted As System.Windows.Forms.Label
    Friend WithEvents lblStartedDate As System.Windows.Forms.Label
    Friend WithEvents lblCompleted As System.Windows.Forms.Label
    Friend WithEvents lblCompletedDate As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnUpdateStatus As System.Windows.Forms.Button
    Friend WithEvents btnProperties As System.Windows.Forms.Button
    Friend WithEvents tblStatus As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents editNotes As ucEditor

End Class
