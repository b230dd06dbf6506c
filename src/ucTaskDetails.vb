''' <summary>
''' Shows and edits one task: LoadTask points a shared BindingSource at the task so the notes editor
''' and category box edit it, fills the date labels and redraws the status. The status button stamps
''' or clears the task's dates according to its current status, then UpdateList refreshes the parent
''' form's task list and redraws the status label and button. The Properties button only forwards
''' its click as the PropertiesClicked event. UpdateList casts ParentForm to frmMain, so the control
''' only works when hosted on that form.
''' </summary>
Public Class ucTaskDetails

    Private m_Task As TaskListItem
    Private m_Source As New BindingSource
    Public Event PropertiesClicked(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Sub UpdateList()
        ' If the control is not on a frmMain, this line throws instead of refreshing.
        CType(Me.ParentForm, frmMain).mlbTaskList.Refresh()
        UpdateCurrentStatus()
    End Sub
    Public Property Categories() As ICollection
        Get

            Return cboCategory.DataSource
        End Get
        Set(ByVal Value As ICollection)
            cboCategory.DataSource = Value
        End Set
    End Property

    ''' <summary>
    ''' A Nothing task is ignored, so the previously loaded task and its bindings stay in place.
    ''' </summary>
    Public Sub LoadTask(ByRef Task As TaskListItem)
        If Task Is Nothing Then Exit Sub
        m_Task = Task
        ' The controls are bound once, to a source that is then pointed at each task in turn: a
        ' binding that was cleared can keep writing to the previous task (Mono).
        If cboCategory.DataBindings.Count = 0 Then
            editNotes.rtbDoc.DataBindings.Add("Rtf", m_Source, "Notes")
            cboCategory.DataBindings.Add("Text", m_Source, "Category")
        End If
        ' Repointing the one source moves both existing bindings to the new task without adding
        ' bindings.
        m_Source.DataSource = m_Task

        lblCreatedDate.Text = m_Task.Created
        lblStartedDate.Text = m_Task.Started
        lblCompletedDate.Text = m_Task.Completed
        UpdateCurrentStatus()
    End Sub

    Private Sub btnUpdateStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateStatus.Click
        If m_Task Is Nothing Then Exit Sub
        ' Created gets a start date, Started or PastDue gets a completion date, and Completed has
        ' its completion cleared. Reported and any other status change nothing, but the list is
        ' still refreshed.
        Select Case m_Task.CurrentStatus
            Case TaskListItem.enumStatus.Started, TaskListItem.enumStatus.PastDue
                m_Task.Completed = m_Task.DateToString(Now())
            Case TaskListItem.enumStatus.Completed
                m_Task.Completed = Nothing
            Case TaskListItem.enumStatus.Created
                m_Task.Started = m_Task.DateToString(Now())
        End Select
        UpdateList()
    End Sub


    Private Sub UpdateCurrentStatus()

        'Update button and status
        Dim strStatus As String
        Dim strButton As String
        Dim bButtonEnabled As Boolean = True
        Dim StatusBackColor As System.Drawing.Color = Drawing.Color.Gray
        Dim StatusForeColor As System.Drawing.Color = Drawing.Color.White

        ' With no task the label stays gray on white and the button reads Unknown but remains
        ' enabled.
        If m_Task IsNot Nothing Then
            Select Case m_Task.CurrentStatus
                Case TaskListItem.enumStatus.Completed
                    strStatus = "Completed"
                    ' The ampersand marks the button's access key, so Alt+N triggers it here.
                    strButton = "&Not Completed"
                    StatusBackColor = Drawing.Color.FromArgb(205, 207, 228)
                    StatusForeColor = Drawing.SystemColors.WindowText
                Case TaskListItem.enumStatus.Created
                    strStatus = "Not Started"
                    strButton = "&Start"
                    StatusBackColor = Drawing.Color.DarkRed
                Case TaskListItem.enumStatus.PastDue
                    strStatus = "Past Due!"
                    strButton = "&Completed"
                    StatusBackColor = Drawing.Color.Red
                Case TaskListItem.enumStatus.Reported
                    strStatus = "Reported"
                    strButton = "&Reported"
                    ' The button is disabled because the click handler has no case for Reported.
                    bButtonEnabled = False
                    StatusBackColor = Drawing.Color.Gray
                    StatusForeColor = Drawing.SystemColors.WindowText
                Case TaskListItem.enumStatus.Started
                    strStatus = "In Progress"
                    strButton = "&Completed"
                    StatusBackColor = Drawing.Color.DarkGreen
                Case Else
                    strStatus = "Unknown"
                    strButton = "Unknown"
            End Select
            ' The date labels are refilled here so dates just set by the status button appear at
            ' once.
            lblCreatedDate.Text = m_Task.Created
            lblStartedDate.Text = m_Task.Started
            lblCompletedDate.Text = m_Task.Completed
        Else
            strStatus = "Unknown"
            strButton = "Unknown"
            lblCreatedDate.Text = ""
            lblStartedDate.Text = ""
            lblCompletedDate.Text = ""
        End If
        With lblStatus
            .Text = strStatus
            .BackColor = StatusBackColor
            .ForeColor = StatusForeColor
        End With

        With btnUpdateStatus
            .Text = strButton
            .Enabled = bButtonEnabled
        End With
    End Sub

    Private Sub btnProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProperties.Click
        ' The original sender, the Properties button, is passed on rather than this control.
        RaiseEvent PropertiesClicked(sender, e)
    End Sub
End Class
