Imports System.Linq
Imports System.Windows.Forms
Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub Start_ListsTheTasksOfTheDataFileAndTheirCategories()
        WriteTasks(TaskXml(1, "Work", "Write report"), TaskXml(2, "Home", "Fix fence"), TaskXml(3, "Work", "Book travel"))
        Using frm = OpenMain()
            Assert.Equal({"Write report", "Fix fence", "Book travel"}, Titles(frm))
            ' The category nodes sit under the first root node, one per category, in the order in
            ' which each category first appears among the tasks.
            Assert.Equal({"Work", "Home"}, frm.tvCategories.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        End Using
    End Sub

    <Fact>
    Public Sub MouseWheel_ScrollsTheListOneTaskANotchAndStopsAtTheTop()
        ' Twelve tasks make the list taller than its window, so it has room to scroll.
        WriteTasks(Enumerable.Range(1, 12).Select(Function(i) TaskXml(i, "Work", "Task " & i)).ToArray())
        Using frm = OpenMain()
            Dim list = frm.mlbTaskList
            Dim tops As New List(Of Integer)
            For Each delta In {-120, 120, 120}
                ' Sends the mouse-wheel message straight to the list's window procedure; the delta
                ' goes in the high word of wParam, where 120 is one notch and a negative value
                ' means down.
                list.WindowTarget.OnMessage(Message.Create(list.Handle, &H20A, New IntPtr(delta << 16), IntPtr.Zero))
                tops.Add(list.TopIndex)
            Next
            ' One notch down moves the top item by one task, and the two notches up stop at zero
            ' rather than going below it.
            Assert.Equal({1, 0, 0}, tops)
        End Using
    End Sub

    <Fact>
    Public Sub ArrowKeys_WalkTheFocusedListAndItFollowsTheSelection()
        ' The last task, with no description, is shorter than the others.
        WriteTasks(Enumerable.Range(1, 12).Select(Function(i) TaskXml(i, "Work", "Task " & i).Replace(">d12<", "><")).ToArray())
        Using frm = OpenMain()
            Dim list = frm.mlbTaskList
            ' The list must hold the focus from the start, or these key messages would not be what
            ' a user's key presses reach.
            Assert.Same(list, frm.ActiveControl)
            For i = 1 To 11
                ' Eleven down-arrow key-down messages walk from the first task, index 0, to the
                ' last, index 11.
                list.WindowTarget.OnMessage(Message.Create(list.Handle, &H100, New IntPtr(Keys.Down), IntPtr.Zero))
            Next
            Assert.Equal(11, list.SelectedIndex)
            ' The last item, the shorter one, must be scrolled fully into view, its bottom inside
            ' the list's client area.
            Assert.InRange(list.GetItemRectangle(11).Bottom, 1, list.ClientSize.Height)
        End Using
    End Sub

    <Fact>
    Public Sub About_ShowsTheProgramsNameAndVersion()
        ' No tasks are needed; only the window with its About button is used.
        WriteTasks()
        Using frm = OpenMain()
            Dim seen As String = Nothing
            WhenShown(Of frmAboutBox)(Sub(dlg)
                                          seen = dlg.lblProductName.Text & " " & dlg.lblVersion.Text
                                          dlg.OK_Button.PerformClick()
                                      End Sub)
            frm.tsbAbout.PerformClick()
            ' The two labels are filled on load from the assembly's product name and version,
            ' joined here with a space.
            Assert.Equal("Task Reporter Version 1.0.0.0", seen)
        End Using
    End Sub
End Class
