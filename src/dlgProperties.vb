Public Class dlgProperties
    Dim m_Task As New TaskListItem
    Public ReadOnly Property TaskListItem() As TaskListItem
        Get
            Return m_Task
        End Get
    End Property

    Public WriteOnly Property Categories() As ICollection
        Set(ByVal Value As ICollection)
            For Each category As Object In Value
                txtCategory.Items.Add(category)
            Next
        End Set
    End Property

    ''' <summary>
    ''' Shows an existing task; OK then changes that same task.
    ''' </summary>
    Public Sub LoadTaskItem(ByVal Task As TaskListItem)
        m_Task = Task
        txtTitle.Text = Task.Title
        txtCategory.Text = Task.Category
        txtDescription.Text = Task.Description
        chkStarted.Checked = Task.Started <> String.Empty
        chkDue.Checked = Task.Due <> String.Empty
        If chkDue.Checked Then dtDue.Value = Task.DueAsDate
    End Sub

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
        ' ID and Created are stamped when the task is made, so an existing task keeps them.
        m_Task.Category = txtCategory.Text
        m_Task.Title = txtTitle.Text
        m_Task.Description = txtDescription.Text
        ' When a box is unchecked, Started or Due is left as it was; a task already started keeps
        ' its date.
        If chkStarted.Checked = True AndAlso m_Task.Started = String.Empty Then m_Task.Started = m_Task.DateToString(Now)
        If chkDue.Checked = True Then m_Task.Due = m_Task.DateToString(dtDue.Value)
    End Sub
End Class
