Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports Xunit

Public Class RulesTests
    ''' <summary>
    ''' Created is set first in the initializer, and Due and Started after it, because the date
    ''' setters check each date against Created, as TaskDates_BeforeCreatedAreRefused shows.
    ''' </summary>
    Private Shared Function Item(ByVal title As String, Optional ByVal category As String = "", Optional ByVal due As String = "", Optional ByVal started As String = "") As TaskListItem
        Dim task As New TaskListItem With {.Created = "12/01/2026", .Title = title, .Category = category}
        task.Due = due
        task.Started = started
        Return task
    End Function

    ''' <summary>
    ''' Sorts the whole list, indexes 0 to Count - 1, by the named property, then returns the titles
    ''' in their new order.
    ''' </summary>
    Private Shared Function Sorted(ByVal propName As String, ByVal ParamArray items() As TaskListItem) As String()
        Dim list As New ArrayList(items)
        modTaskListXML.SortArrayList(list, 0, list.Count - 1, propName)
        Return list.Cast(Of TaskListItem).Select(Function(t) t.Title).ToArray()
    End Function

    <Fact>
    Public Sub SortArrayList_OrdersByTextDateAndStatus()
        Assert.Equal({"a", "b", "c", "d", "e"}, Sorted("Title", Item("d"), Item("b"), Item("e"), Item("a"), Item("c")))
        ' The task with no due date is expected first, ahead of both dated tasks, which come
        ' earliest first.
        Assert.Equal({"none", "soon", "later"}, Sorted("DueAsDate", Item("later", due:="03/01/2099"), Item("none"), Item("soon", due:="01/01/2099")))
        ' A task not started sorts first, a started one next, and the one due yesterday, which is
        ' past due, last.
        Assert.Equal({"new", "going", "late"}, Sorted("CurrentStatus", Item("late", due:=DaysFromNow(-1)), Item("going", started:="12/02/2026"), Item("new")))
    End Sub

    <Fact>
    Public Sub SortArrayList_KeepsEqualValuesInTheirOrder()
        ' Two A's and two B's: each pair must keep its input order, 2 before 4 and 1 before 3, so
        ' an unstable sort fails here.
        Assert.Equal({"2", "4", "1", "3"}, Sorted("Category", Item("1", "B"), Item("2", "A"), Item("3", "B"), Item("4", "A")))
    End Sub

    <Fact>
    Public Sub SortArrayList_TakesOneAndTwoItems()
        ' One item and two items give the smallest ranges the sort is passed, 0 to 0 and 0 to 1.
        Assert.Equal({"a"}, Sorted("Title", Item("a")))
        Assert.Equal({"a", "b"}, Sorted("Title", Item("b"), Item("a")))
    End Sub

    <Fact>
    Public Sub TaskDates_BeforeCreatedAreRefused_AndEmptyClears()
        ' Each of the three dates is one day before Created, so each setter is expected to refuse
        ' it and leave the field empty.
        Dim task = Item("t", due:="11/30/2026", started:="11/30/2026")
        task.Completed = "11/30/2026"
        Assert.Equal({"", "", ""}, {task.Due, task.Started, task.Completed})
        ' A due date equal to Created and a start date after it are both accepted.
        task.Due = "12/01/2026"
        task.Started = "12/02/2026"
        Assert.Equal({"12/01/2026", "12/02/2026"}, {task.Due, task.Started})
        ' Empty is accepted as a way to clear a date.
        task.Started = ""
        Assert.Equal("", task.Started)
    End Sub

    <Fact>
    Public Sub CurrentStatus_ReportedOverCompletedOverPastDueOverStarted()
        ' Each step sets one more date, and the expected status is the strongest one set so far:
        ' Reported over Completed over PastDue over Started over Created.
        Dim task = Item("t", due:="01/01/2099")
        Dim seen As New List(Of TaskListItem.enumStatus) From {task.CurrentStatus}
        task.Started = "12/02/2026"
        seen.Add(task.CurrentStatus)
        ' Moving Due to yesterday turns a task that is already started into PastDue.
        task.Due = DaysFromNow(-1)
        seen.Add(task.CurrentStatus)
        task.Completed = "12/03/2026"
        seen.Add(task.CurrentStatus)
        task.Reported = "12/04/2026"
        seen.Add(task.CurrentStatus)
        Assert.Equal({TaskListItem.enumStatus.Created, TaskListItem.enumStatus.Started, TaskListItem.enumStatus.PastDue,
                      TaskListItem.enumStatus.Completed, TaskListItem.enumStatus.Reported}, seen.ToArray())
    End Sub

    <Fact>
    Public Sub TaskListToXML_KeepsTheBackupWhenThePreviousFileIsEmpty()
        ' GetTempFileName creates the file empty, so the previous file has no content here; the
        ' existing backup must not be replaced by it, while the new task still lands in the main
        ' file.
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllText(file & ".backup", "good")
        modTaskListXML.TaskListToXML(New ArrayList From {Item("t")}, file)
        Assert.Equal("good", IO.File.ReadAllText(file & ".backup"))
        Assert.Contains("<title>t</title>", IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub TaskListToXML_RestoresThePreviousFileWhenTheWriteFails()
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllText(file, "previous")
        Dim message As String = Nothing
        ' The error box is modal, so WhenShown reads its caption from inside the box's loop and
        ' closes it, which lets TaskListToXML return.
        WhenShown(Of Form)(Sub(box)
                               message = box.Text
                               box.Close()
                           End Sub)
        ' Enough tasks that part of the file reaches the disk before the failing item.
        Dim tasks As New ArrayList(Enumerable.Range(1, 300).Select(Function(i) Item("task " & i)).ToArray())
        ' A plain string is not a TaskListItem, so the write fails only after 300 tasks have gone
        ' out, and the file must still hold its old text afterwards.
        tasks.Add("not a task")
        modTaskListXML.TaskListToXML(tasks, file)
        Assert.Equal("Error", message)
        Assert.Equal("previous", IO.File.ReadAllText(file))
    End Sub
End Class
