''' <summary>
''' Shows a task item in editing controls: notes and category are data-bound, while the due and
''' created dates are copied into date pickers. LoadTask stores the task, rebinds the controls and
''' then invalidates the control. The Invalidated handler reads the same stored task through
''' DataSource to select its category and refresh the created date.
''' </summary>
Public Class ucTaskSettings
    Dim m_Task As TaskListItem

    Public Property DataSource() As TaskListItem
        Get
            Return Me.m_Task
        End Get
        Set(ByVal value As TaskListItem)

        End Set
    End Property

    ''' <summary>
    ''' A Nothing task leaves the current task and bindings unchanged.
    ''' </summary>
    Public Sub LoadTask(ByRef Task As TaskListItem)
        If Not Task Is Nothing Then
            Me.m_Task = Task

            ' Bindings are cleared first because adding a second "Text" binding to the same
            ' control throws, and LoadTask can run many times.
            Me.rtbNotes.DataBindings.Clear()
            Me.cboCategory.DataBindings.Clear()
            Me.dtStatus.DataBindings.Clear()
            Me.dtCreated.DataBindings.Clear()

            Me.rtbNotes.DataBindings.Add("Text", Me.m_Task, "Notes")
            Me.cboCategory.DataBindings.Add("Text", Me.m_Task, "Category")
            ' An empty date leaves the picker unchanged, since as a date it is Nothing, below the
            ' picker's range.
            If Me.m_Task.Due <> String.Empty Then
                Me.dtStatus.Value = Me.m_Task.DueAsDate
            End If
            If Me.m_Task.Created <> String.Empty Then
                Me.dtCreated.Value = Me.m_Task.CreatedAsDate
            End If

            ' Invalidating raises Invalidated, whose handler syncs the category selection.
            Me.Invalidate()

        End If
    End Sub

    Private Sub ucTaskSettings_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles Me.Invalidated
        ' The control can be invalidated before any task is loaded.
        If DataSource Is Nothing Then Exit Sub
        ' IndexOf gives -1 for a missing category, and Add returns the new item's index, so with
        ' three items a new category goes in and is selected at index 3.
        If Not cboCategory.Items.IndexOf(DataSource.Category) < 0 Then
            cboCategory.SelectedIndex = cboCategory.Items.IndexOf(DataSource.Category)
        Else
            cboCategory.SelectedIndex = cboCategory.Items.Add(DataSource.Category)
        End If

        If DataSource.Created <> String.Empty Then dtCreated.Value = DataSource.CreatedAsDate
        If DataSource.Created IsNot String.Empty Then
            cboStatus.SelectedIndex = 0
        End If
    End Sub

    Private Sub ucTaskSettings_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbNotes.LostFocus, cboStatus.LostFocus, cboCategory.LostFocus, dtCreated.LostFocus, dtStatus.LostFocus
    End Sub
End Class
