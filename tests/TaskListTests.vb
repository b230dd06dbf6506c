Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports System.Xml
Imports Xunit

Public Class TaskListTests
    ''' <summary>
    ''' Three tasks in two categories; the first is started, which lets the properties test check
    ''' that an edit keeps its start date.
    ''' </summary>
    Private Shared ReadOnly ThreeTasks As String() = {TaskXml(1, "Work", "Write report", started:="12/02/2026"), TaskXml(2, "Home", "Fix fence"), TaskXml(3, "Work", "Book travel")}

    <Fact>
    Public Sub Filter_HidesAndShowsTheTasksOfACategory()
        WriteTasks(ThreeTasks)
        Using frm = OpenMain()
            Dim categories = frm.tvCategories.Nodes(0).Nodes
            ' A task of the category about to be hidden is selected.
            frm.mlbTaskList.SelectedIndex = 2
            ' ClickCheck unchecks the Work node and runs the AfterCheck handler as a mouse click
            ' would, hiding both Work tasks, the selected one among them.
            ClickCheck(frm, categories("Work"))
            Assert.Equal({"Fix fence"}, Titles(frm))
            ' No selection, as an emptied list has, reaches the details pane as Nothing.
            frm.mlbTaskList.SelectedIndex = -1
            ' With Home unchecked as well, no category is shown, so the list is empty.
            ClickCheck(frm, categories("Home"))
            Assert.Empty(Titles(frm))
            ' Checking Work again brings its tasks back in their original order.
            ClickCheck(frm, categories("Work"))
            Assert.Equal({"Write report", "Book travel"}, Titles(frm))
            ' With Status checked, checking All shows every task again, and a refresh keeps them.
            ClickCheck(frm, frm.tvCategories.Nodes(1))
            ClickCheck(frm, frm.tvCategories.Nodes(0))
            ' Refresh reloads the tasks and must still show all three.
            frm.tsbRefresh.PerformClick()
            Assert.Equal({"Write report", "Fix fence", "Book travel"}, Titles(frm))
        End Using
    End Sub

    <Fact>
    Public Sub Filter_HidesTheTasksOfEachUncheckedStatus()
        WriteTasks(TaskXml(1, "Work", "New"), TaskXml(2, "Work", "Going", started:="12/02/2026"),
                   TaskXml(3, "Work", "Late", due:=DaysFromNow(-3)), TaskXml(4, "Work", "Done", completed:="12/03/2026"))
        Using frm = OpenMain()
            ' Status nodes are looked up by their node names, not by the captions shown.
            Dim statuses = frm.tvCategories.Nodes(1).Nodes
            ' Completed and Reported start unchecked.
            Assert.Equal({"New", "Going", "Late"}, Titles(frm))
            ' Hiding in progress and showing completed takes Going out and brings Done in.
            ClickCheck(frm, statuses("nodeInProgress"))
            ClickCheck(frm, statuses("nodeCompleted"))
            Assert.Equal({"New", "Late", "Done"}, Titles(frm))
            ' With created and past due hidden as well, only the completed task is left.
            ClickCheck(frm, statuses("nodeCreated"))
            ClickCheck(frm, statuses("nodePastDue"))
            Assert.Equal({"Done"}, Titles(frm))
        End Using
    End Sub

    <Fact>
    Public Sub NewTask_AddsSavesAndSelectsTheTask_AndCancelAddsNothing()
        WriteTasks(TaskXml(1, "Work", "Write report"))
        Using frm = OpenMain()
            ' Cancel must leave the list as it was.
            WhenShown(Of dlgProperties)(Sub(dlg) dlg.Cancel_Button.PerformClick())
            frm.tsbNewTask.PerformClick()
            Assert.Equal({"Write report"}, Titles(frm))

            Dim offered As Object() = Nothing
            WhenShown(Of dlgProperties)(Sub(dlg)
                                            ' The categories the dialog offers are captured before
                                            ' editing; the one existing task gives only Work.
                                            offered = dlg.txtCategory.Items.Cast(Of Object).ToArray()
                                            dlg.txtTitle.Text = "Buy milk"
                                            dlg.txtCategory.Text = "Errands"
                                            dlg.OK_Button.PerformClick()
                                        End Sub)
            frm.tsbNewTask.PerformClick()
            Assert.Equal({"Work"}, offered)
            Assert.Equal({"Write report", "Buy milk"}, Titles(frm))
            ' The new task becomes the selected one.
            Assert.Equal("Buy milk", CType(frm.mlbTaskList.SelectedItem, TaskListItem).Title)
            ' The new category is already in the data file, before the window closes.
            Assert.Contains("<category>Errands</category>", File.ReadAllText(DataFile))
        End Using
    End Sub

    <Fact>
    Public Sub Properties_ChangesTheSelectedTaskAndKeepsItsIdAndDates()
        WriteTasks(ThreeTasks)
        Using frm = OpenMain()
            frm.mlbTaskList.SelectedIndex = 0
            ' The dialog edits the selected task itself, so only the title is changed here.
            WhenShown(Of dlgProperties)(Sub(dlg)
                                            dlg.txtTitle.Text = "Write the report"
                                            dlg.OK_Button.PerformClick()
                                        End Sub)
            frm.tsbProperties.PerformClick()
            Dim changed = TaskAt(frm, 0)
            ' ID, Created and Started come back unchanged, next to the new title.
            Assert.Equal({"1", "Write the report", "12/01/2026", "12/02/2026"}, {CStr(changed.ID), changed.Title, changed.Created, changed.Started})
            Assert.Contains("<title>Write the report</title>", File.ReadAllText(DataFile))
        End Using
    End Sub

    <Fact>
    Public Sub Delete_RemovesTheSelectedTaskFromTheListAndTheFile()
        WriteTasks(ThreeTasks)
        Using frm = OpenMain()
            frm.mlbTaskList.SelectedIndex = 1
            ' The middle task is deleted, and the data file is checked as well as the list.
            frm.tsbDelete.PerformClick()
            Assert.Equal({"Write report", "Book travel"}, Titles(frm))
            Assert.DoesNotContain("Fix fence", File.ReadAllText(DataFile))
        End Using
    End Sub

    <Fact>
    Public Sub Sort_EachEntryOrdersTheListAndKeepsTheFilter()
        WriteTasks(TaskXml(1, "Work", "Zeta", started:="12/05/2026", due:="01/01/2099"),
                   TaskXml(2, "Home", "Alpha", due:="03/01/2099", created:="12/03/2026"),
                   TaskXml(3, "Garden", "Mid", due:=DaysFromNow(-1), created:="12/02/2026"),
                   TaskXml(4, "Hidden", "Aaa"))
        Using frm = OpenMain()
            ' Hidden is unchecked so that every sort below must keep it out of the list.
            ClickCheck(frm, frm.tvCategories.Nodes(0).Nodes("Hidden"))
            Dim orders As New List(Of String())
            For Each entry In {frm.tsmSortCreatedUp, frm.tsmSortCategory, frm.tsmSortTitle, frm.tsmSortDue, frm.tsmSortStatus}
                ' Each sort entry is clicked in turn and the order that is visible afterwards is
                ' recorded.
                entry.PerformClick()
                orders.Add(Titles(frm))
            Next
            ' By created date Zeta, Mid, Alpha; by category Garden, Home, Work; by title; by due
            ' date Mid, which is past due, then the nearer Zeta; by status Alpha, not started,
            ' then Zeta, started, then Mid, past due.
            Assert.Equal(New String()() {New String() {"Zeta", "Mid", "Alpha"}, New String() {"Mid", "Alpha", "Zeta"}, New String() {"Alpha", "Mid", "Zeta"},
                          New String() {"Mid", "Zeta", "Alpha"}, New String() {"Alpha", "Zeta", "Mid"}}, orders)
        End Using
    End Sub

    <Fact>
    Public Sub StatusButton_GoesStartCompletedNotCompleted()
        WriteTasks(ThreeTasks)
        Using frm = OpenMain()
            ' Fix fence has no start date, so the cycle begins at Not Started.
            frm.mlbTaskList.SelectedIndex = 1
            Dim details = frm.ucTaskDetails
            ' Each entry holds the status label and the button caption, and after each click also
            ' the task's own status.
            Dim steps As New List(Of String) From {details.lblStatus.Text & "|" & details.btnUpdateStatus.Text}
            For i = 1 To 3
                details.btnUpdateStatus.PerformClick()
                steps.Add(details.lblStatus.Text & "|" & details.btnUpdateStatus.Text & "|" & TaskAt(frm, 1).CurrentStatus.ToString())
            Next
            ' Start marks the task started, Completed finishes it, and Not Completed takes it back
            ' to In Progress and the Started status rather than to Not Started.
            Assert.Equal({"Not Started|&Start", "In Progress|&Completed|Started", "Completed|&Not Completed|Completed", "In Progress|&Completed|Started"}, steps)
        End Using
    End Sub

    <Fact>
    Public Sub CategoryBox_ChangesOnlyTheTaskOnDisplay()
        WriteTasks(ThreeTasks)
        Using frm = OpenMain()
            ' The category box is one combo box reused for every task.
            Dim box = frm.ucTaskDetails.cboCategory
            frm.mlbTaskList.SelectedIndex = 0
            FocusAndLeave(frm, box, Sub() box.Text = "Garden")
            frm.mlbTaskList.SelectedIndex = 1
            FocusAndLeave(frm, box, Sub() box.Text = "Errands")
            ' Each edit reaches only the task on display when the box was left; the third task
            ' keeps Work.
            Assert.Equal({"Garden", "Errands", "Work"}, frm.m_Tasks.Cast(Of TaskListItem).Select(Function(t) t.Category))
        End Using
    End Sub

    ''' <summary>
    ''' Gives each child element of each task as name=text, in document order, for comparing two
    ''' files field by field.
    ''' </summary>
    Private Shared Function Fields(ByVal path As String) As String()
        Dim doc As New XmlDocument
        doc.Load(path)
        ' Notes come back as the editor's own RTF; the notes tests cover them.
        Return doc.SelectNodes("/tasklist/task/*[name() != 'notes']").Cast(Of XmlNode).Select(Function(n) n.Name & "=" & n.InnerText).ToArray()
    End Function

    <Fact>
    Public Sub Closing_SavesEveryFieldAndKeepsThePreviousFileAsBackup()
        ' The thread's culture is changed below and restored in Finally, so later tests keep the
        ' culture they started with.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            ' The file's dates are month first, and a day-first culture keeps them so.
            For Each name In {culture.Name, "en-GB"}
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(name)
                WriteTasks(TaskXml(1, "Work", "Write report", started:="12/02/2026", due:="12/30/2099"), TaskXml(2, "Home", "Fix fence", completed:="12/03/2026"))
                ' The file as written, to be compared with the backup that closing makes.
                Dim before = File.ReadAllText(DataFile)
                Using frm = OpenMain()
                    frm.Close()
                End Using
                ' Closing saves the tasks and keeps the file read at start as the backup.
                Assert.Equal(before, File.ReadAllText(DataFile & ".backup"))
                ' Two tasks of ten elements each, less the two notes elements, give 18 fields.
                Assert.Equal(18, Fields(DataFile).Length)
                ' Same fields and texts in both files, so the dates read under a day-first culture
                ' are written back month first.
                Assert.Equal(Fields(DataFile & ".backup"), Fields(DataFile))
            Next
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub UnreadableFile_IsReplacedByItsBackupWithAMessage_AndAnUnreadableTaskStopsSaving()
        WriteTasks(TaskXml(1, "Work", "Write report"))
        ' The good file becomes the backup, and the data file is cut off inside an element so it
        ' cannot be parsed.
        File.Move(DataFile, DataFile & ".backup")
        File.WriteAllText(DataFile, "<tasklist><task><id>1</id")
        Dim message As String = Nothing
        ' The read error box is modal, so WhenShown records its caption and closes it.
        WhenShown(Of Form)(Sub(box)
                               message = box.Text
                               box.Close()
                           End Sub)
        Using frm = OpenMain()
            Assert.Equal("Read Error", message)
            frm.Close()
        End Using
        ' The second start shows the task that came from the backup.
        Using frm = OpenMain()
            Assert.Equal({"Write report"}, Titles(frm))
        End Using

        ' A task with a field missing stops the reading: the tasks before it show, the file stays.
        WriteTasks(TaskXml(1, "Work", "Write report"), TaskXml(2, "Home", "Fix fence").Replace("<notes />", ""), TaskXml(3, "Work", "Book travel"))
        ' Kept to show that the file holding the broken task is not rewritten.
        Dim before = File.ReadAllText(DataFile)
        message = Nothing
        WhenShown(Of Form)(Sub(box)
                               message = box.Text
                               box.Close()
                           End Sub)
        Using frm = OpenMain()
            ' Only the task before the one missing its notes element is shown.
            Assert.Equal({"Read Error", "Write report"}, {message, Titles(frm).Single()})
            frm.Close()
        End Using
        ' Closing after the failed read leaves the file exactly as it was written.
        Assert.Equal(before, File.ReadAllText(DataFile))
    End Sub

    <Fact>
    Public Sub WindowSettings_ComeBackAtTheNextStart()
        WriteTasks(ThreeTasks)
        Using frm = OpenMain()
            ' Each setting gets its own value, so a swapped or dropped one shows up in the
            ' comparison.
            frm.Location = New Drawing.Point(120, 90)
            frm.Size = New Drawing.Size(820, 610)
            frm.splList.SplitterDistance = 150
            frm.splSettings.SplitterDistance = 300
            frm.Close()
        End Using
        Using frm = OpenMain()
            ' A new window must come back with all six values saved when the first one closed.
            Assert.Equal({120, 90, 820, 610, 150, 300}, {frm.Left, frm.Top, frm.Width, frm.Height, frm.splList.SplitterDistance, frm.splSettings.SplitterDistance})
        End Using
    End Sub
End Class
