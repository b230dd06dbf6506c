Imports System.IO
Imports System.Xml
Imports System.Collections

Public Class frmMain

    Dim m_data As System.Data.DataSet

    Public _updateCommandLine As String

    Private _updateURL As String = My.Settings.UpdateURL
    Private m_XMLFilename As String = Application.StartupPath & "\tasklistdata.xml"

    Public m_Tasks As New ArrayList()
    Public m_TasksFiltered As New ArrayList()
    Private m_Filter As New ArrayList()
    ' Set when the data file could not be read, so that the empty list does not overwrite the
    ' backup just restored in its place.
    Private m_ReadFailed As Boolean


    ''' <summary>
    ''' When the form is shown, set the focus to the task list
    ''' so each item will be highlighted and selectable on load
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

        splList.Panel2.Focus()
        splSettings.Panel1.Focus()
        mlbTaskList.Focus()
        ' Mono's activation focuses the form's ActiveControl, or else its first control.
        Me.ActiveControl = mlbTaskList

    End Sub

    ''' <summary>
    ''' When the handle is created, check for updates
    ''' </summary>
    Private Sub frmMain_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        Dim AutoUpdater As New AutoUpdate

        ' A version change ends the application.
        AddHandler AutoUpdater.UpdateVersionChanged, AddressOf Application.Exit
        AddHandler AutoUpdater.UpdateCompleted, AddressOf UpdateCompleted
        AutoUpdater.CheckUpdate(Me._updateCommandLine, Me._updateURL)

    End Sub

    Private Sub UpdateCompleted()
        If MessageBox.Show(Me, _
                        "Task Reporter has been updated to a new version." & vbCrLf & vbCrLf & "Do you want to see what's new?", _
                        "Update", _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

            Dim frmAbout As New frmAboutBox()

            frmAbout.Owner = Me
            frmAbout.StartPosition = FormStartPosition.CenterScreen
            frmAbout.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' When the form is closing, save settings and data
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The data file is written before the window settings.
        SaveDataset(m_XMLFilename)

        'Save Task Reporter window settings
        My.MySettings.Default.Size = Me.Size

        'Save splitter location settings
        My.MySettings.Default.DetailsSplitter = splSettings.SplitterDistance
        My.MySettings.Default.CategorySplitter = splList.SplitterDistance

        'Save settings
        My.MySettings.Default.Save()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDataset(m_XMLFilename)
        ucTaskDetails.UpdateList()

        'Set the size of the Task Reporter window using its settings
        Me.Size = My.MySettings.Default.Size

        'Refresh the task list layout
        frmMain_ResizeEnd(Nothing, Nothing)

        'Set the splitter locations using settings
        splList.SplitterDistance = My.MySettings.Default.CategorySplitter
        ' The splitters are set after the size because a splitter distance is limited by its
        ' container's current size.
        splSettings.SplitterDistance = My.MySettings.Default.DetailsSplitter

    End Sub

    ''' <summary>
    ''' Determine when a node in the treeview is to be checked and if checking is allowed
    ''' </summary>
    Private Sub tvCategories_BeforeCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvCategories.BeforeCheck

    End Sub

    ''' <summary>
    ''' Handle any functionality after a node is check state is changed
    ''' </summary>
    Private Sub tvCategories_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvCategories.AfterCheck
        Dim changedNode As TreeNode
        Dim childNode As TreeNode

        ' Only user clicks and keys are handled. Setting Checked in code raises AfterCheck with an
        ' Unknown action, so the cascades below do not re-enter this handler.
        If e.Action = TreeViewAction.ByMouse Or e.Action = TreeViewAction.ByKeyboard Then

            tvCategories.BeginUpdate()

            'Update the values in the child nodes
            changedNode = e.Node
            For Each childNode In changedNode.Nodes
                childNode.Checked = changedNode.Checked
            Next
            'Uncheck the parent node as well
            If Not changedNode.Checked AndAlso changedNode.Parent IsNot Nothing Then
                ' Unchecking any child also unchecks its parent. "All" or "Status" therefore stays
                ' checked only while every child under it is checked.
                changedNode.Parent.Checked = False
            End If
            'Clear the node
            changedNode = Nothing

            ' Clear Checked Categories, also when nothing is filtered, so a refresh or sort does
            ' not bring them back.
            m_Filter.Clear()

            ' This relies on the designer order: node 0 is "All" (the categories) and node 1 is
            ' "Status". Only when both are fully checked is there nothing to filter.
            If tvCategories.Nodes(0).Checked And tvCategories.Nodes(1).Checked Then
                ClearFilter()
            Else
                'Add categories to filter
                For Each childNode In tvCategories.Nodes(0).Nodes
                    If Not childNode.Checked Then
                        m_Filter.Add(childNode.Text)
                    End If
                Next

                'Apply Filter
                ApplyFilter(m_Filter)
            End If

            tvCategories.EndUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Apply a filter to the list
    ''' </summary>
    Private Sub ApplyFilter(ByVal Filter As ArrayList)
        mlbTaskList.BeginUpdate()

        ' Remove the Filter
        ClearFilter()

        ' Determine which status filters are applied
        Dim StatusFilter As Integer = 0
        For Each statusNode As TreeNode In tvCategories.Nodes(1).Nodes
            If Not statusNode.Checked Then
                ' Each unchecked status node adds its bit to the mask. With the designer defaults,
                ' Completed and Reported are unchecked, so the mask is 8 + 16 = 24.
                Select Case statusNode.Name
                    Case "nodeCreated" : StatusFilter += TaskListItem.enumStatus.Created
                    Case "nodeInProgress" : StatusFilter += TaskListItem.enumStatus.Started
                    Case "nodePastDue" : StatusFilter += TaskListItem.enumStatus.PastDue
                    Case "nodeCompleted" : StatusFilter += TaskListItem.enumStatus.Completed
                    Case "nodeReported" : StatusFilter += TaskListItem.enumStatus.Reported
                End Select
            End If
        Next

        'Apply the filter
        For Each Task As TaskListItem In m_Tasks
            ' Filter holds the categories to hide, not the ones to show. A task is listed only
            ' when its status shares no bit with the mask. For example, status 8 And 24 = 8, so
            ' that task is hidden.
            If Not Filter.Contains(Task.Category) AndAlso _
                (CInt(Task.CurrentStatus) And StatusFilter) = 0 Then
                m_TasksFiltered.Add(Task)
            End If
        Next

        mlbTaskList.DataSource = m_TasksFiltered
        mlbTaskList.Invalidate()

        mlbTaskList.EndUpdate()
    End Sub

    ''' <summary>
    ''' Clear any filter applied
    ''' </summary>
    Private Sub ClearFilter()
        Dim itemIndex As Integer

        ' If tasks filtered are significant, update the actual list
        If m_TasksFiltered.Count > 0 Then

            ' Update Data
            For Each task As TaskListItem In m_TasksFiltered
                itemIndex = m_Tasks.IndexOf(task)
                If itemIndex >= 0 Then m_Tasks(itemIndex) = task
            Next

            ' A new, empty filtered list is made here before ApplyFilter fills it, so it never holds
            ' an entry twice, and the list box binds it afresh at position 0.
            m_TasksFiltered = New ArrayList()
        End If

        mlbTaskList.DataSource = m_Tasks
    End Sub

    Private Sub tvCategories_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvCategories.BeforeCollapse
        ' Collapsing is always cancelled, so every category and status node stays visible.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' When the form is resized by a user, resize mlbTaskList by updating its draw mode
    ''' </summary>
    Private Sub frmMain_ResizeEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ResizeEnd
        ' Switching the draw mode makes the list rebuild and measure its variable-height rows
        ' again for the new width.
        mlbTaskList.DrawMode = DrawMode.OwnerDrawFixed
        mlbTaskList.DrawMode = DrawMode.OwnerDrawVariable
    End Sub

    Private Sub splList_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles splList.SplitterMoved
        frmMain_ResizeEnd(sender, Nothing)
    End Sub


    Private Sub LoadDataset(ByVal XMLFilename As String)

        Try

            m_data = New System.Data.DataSet
            ' Every load builds new task objects, so references to the old ones no longer match
            ' m_Tasks.
            m_Tasks = New ArrayList

            If File.Exists(XMLFilename) Then
                m_data.ReadXml(XMLFilename)

                'Populate Gui
                Try
                    Dim dR As DataTableReader
                    Dim item As TaskListItem

                    dR = m_data.CreateDataReader

                    With dR
                        If .HasRows Then

                            While .Read
                                item = New TaskListItem()

                                ' A missing column or a value that cannot convert throws here. The
                                ' inner Catch then stops reading, and the tasks already added are
                                ' shown but never saved over the file.
                                item.ID = dR.Item("id")
                                item.Title = dR.Item("title")
                                item.Category = dR.Item("category")
                                item.Description = dR.Item("description")
                                item.Notes = dR.Item("notes")
                                item.Created = dR.Item("created")
                                item.Started = dR.Item("started")
                                item.Due = dR.Item("due")
                                item.Completed = dR.Item("completed")
                                item.Reported = dR.Item("reported")

                                m_Tasks.Add(item)

                                ' Category nodes are keyed by their text, so a category seen again
                                ' is skipped. The tree is not cleared between loads, so a reload
                                ' adds only new categories.
                                If Not tvCategories.Nodes(0).Nodes.ContainsKey(item.Category) Then
                                    tvCategories.Nodes(0).Nodes.Add(item.Category, item.Category).Checked = True
                                    ucTaskDetails.cboCategory.Items.Add(item.Category)
                                End If

                            End While
                        End If
                    End With

                    m_data.Dispose()

                Catch ex As Exception
                    ' A file with no tasks holds no table, so CreateDataReader throws for it.
                    If m_data.Tables.Count > 0 Then
                        m_ReadFailed = True
                        MsgBox("There was an error reading your dataset.  Only the tasks read before the error are shown, and changes will not be saved.", MsgBoxStyle.Critical, "Read Error")
                    End If
                End Try

                'Apply a blank filter
                m_Filter.Clear()
                ApplyFilter(New ArrayList())

                'Expand treeview and check "All" node
                tvCategories.BeginUpdate()
                tvCategories.ExpandAll()
                tvCategories.Nodes(0).Checked = True
                ' Its categories too, as the blank filter shows them all.
                For Each categoryNode As TreeNode In tvCategories.Nodes(0).Nodes
                    categoryNode.Checked = True
                Next
                tvCategories.EndUpdate()

            End If
        Catch ex As Exception
            'Restore the last backup dataset
            If File.Exists(XMLFilename & ".backup") Then
                File.Copy(XMLFilename & ".backup", XMLFilename, True)
                m_ReadFailed = True
                MsgBox("There was an error reading your dataset.  Restart the application to read from the last backup dataset.", MsgBoxStyle.Critical, "Read Error")
            End If
        End Try

    End Sub

    Private Sub SaveDataset(ByVal XMLFilename As String)

        If m_ReadFailed Then Exit Sub
        modTaskListXML.TaskListToXML(m_Tasks, XMLFilename)

    End Sub

    Private Sub mlbTaskList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mlbTaskList.SelectedIndexChanged
        ' Filtered entries are the same objects as in m_Tasks. With no selection, Nothing is passed.
        ucTaskDetails.LoadTask(mlbTaskList.SelectedItem)
    End Sub

    Private Sub tsbNewTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNewTask.Click
        Dim frmProperties = New dlgProperties

        frmProperties.Categories = ucTaskDetails.cboCategory.Items
        frmProperties.ShowDialog()

        If frmProperties.DialogResult = System.Windows.Forms.DialogResult.OK Then
            m_Tasks.Add(frmProperties.TaskListItem)
            SaveDataset(m_XMLFilename)
            LoadDataset(m_XMLFilename)
            mlbTaskList.Focus()
            ' Because the reload created new instances, the new task is selected by ID rather than
            ' by object.
            mlbTaskList.SelectedItemID = frmProperties.TaskListItem.ID
        End If

        frmProperties.Dispose()

    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        If mlbTaskList.DataSource IsNot Nothing AndAlso CType(mlbTaskList.DataSource, ArrayList).Count > 0 AndAlso mlbTaskList.SelectedItem IsNot Nothing Then
            m_Tasks.Remove(mlbTaskList.SelectedItem)
            SaveDataset(m_XMLFilename)
            LoadDataset(m_XMLFilename)
        End If
    End Sub

    Private Sub tsbProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbProperties.Click, mlbTaskList.DoubleClick, ucTaskDetails.PropertiesClicked
        If mlbTaskList.DataSource IsNot Nothing AndAlso CType(mlbTaskList.DataSource, ArrayList).Count > 0 AndAlso mlbTaskList.SelectedItem IsNot Nothing Then
            Dim frmProperties As New dlgProperties

            frmProperties.Categories = ucTaskDetails.cboCategory.Items
            frmProperties.LoadTaskItem(mlbTaskList.SelectedItem)
            frmProperties.ShowDialog()

            ' The data is saved whichever way the dialog closes.
            SaveDataset(m_XMLFilename)
            ucTaskDetails.UpdateList()
            frmProperties.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The designer sets the interval to 300000 ms, so this saves every 5 minutes.
    ''' </summary>
    Private Sub timerSave_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerSave.Tick
        SaveDataset(m_XMLFilename)
    End Sub

    Private Sub tsmSortStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSortStatus.Click
        SortTaskList("CurrentStatus")
    End Sub

    Private Function SortTaskList(ByVal Sort As String) As Boolean
        If mlbTaskList.DataSource IsNot Nothing AndAlso CType(mlbTaskList.DataSource, ArrayList).Count > 0 Then
            ' The full list is sorted in place between inclusive bounds. The guard above keeps the
            ' upper bound from being -1 on an empty list.
            modTaskListXML.SortArrayList(m_Tasks, 0, m_Tasks.Count - 1, Sort)
            ' The filter is reapplied so the displayed list is rebuilt in the new order.
            ApplyFilter(m_Filter)
            ucTaskDetails.UpdateList()
        End If
    End Function

    Private Sub tsmSortCreatedUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSortCreatedUp.Click
        SortTaskList("CreatedAsDate")
    End Sub

    Private Sub tsmSortCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSortCategory.Click
        SortTaskList("Category")
    End Sub

    Private Sub tsmSortTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSortTitle.Click
        SortTaskList("Title")
    End Sub

    Private Sub tsmSortDue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSortDue.Click
        SortTaskList("DueAsDate")
    End Sub

    Private Sub tsbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRefresh.Click
        ApplyFilter(m_Filter)
        ucTaskDetails.UpdateList()
    End Sub

    Private Sub tsbAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAbout.Click
        Dim frm As New frmAboutBox

        frm.ShowDialog()
    End Sub
End Class
