Public Class dlgNewTask
    Dim m_Task As New TaskListItem
    Public ReadOnly Property TaskItem() As TaskListItem
        Get
            ' Each read saves again, so ID, Created and Started are re-stamped with the current
            ' time on every access.
            SaveTask()
            Return m_Task
        End Get
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        SaveTask()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub SaveTask()
        m_Task.ID = Now.Ticks
        m_Task.Category = txtCategory.Text
        m_Task.Title = txtTitle.Text
        m_Task.Description = txtDescription.Text
        m_Task.Created = Now
        ' When a box is unchecked, Started or Due is left as it was.
        If chkStarted.Checked = True Then m_Task.Started = Now
        If chkDue.Checked = True Then m_Task.Due = dtDue.Value
    End Sub
End Class
