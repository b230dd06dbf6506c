Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports Xunit

' The forms share one data file in the test folder, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Helpers
    Public ReadOnly DataFile As String = Path.Combine(Application.StartupPath, "tasklistdata.xml")

    Public Function TaskXml(ByVal id As Long, ByVal category As String, ByVal title As String, Optional ByVal started As String = "", Optional ByVal due As String = "", Optional ByVal completed As String = "", Optional ByVal created As String = "12/01/2026") As String
        Return String.Format("<task><id>{0}</id><category>{1}</category><title>{2}</title><description>d{0}</description><notes /><created>{6}</created><started>{3}</started><due>{4}</due><completed>{5}</completed><reported /></task>", id, category, title, started, due, completed, created)
    End Function

    ''' <summary>A date some days from today, as the data file writes it.</summary>
    Public Function DaysFromNow(ByVal days As Integer) As String
        Return Now.AddDays(days).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Sub WriteTasks(ByVal ParamArray tasks() As String)
        File.Delete(DataFile & ".backup")
        File.WriteAllText(DataFile, "<?xml version=""1.0"" encoding=""utf-8""?><tasklist>" & String.Join("", tasks) & "</tasklist>")
    End Sub

    ''' <summary>Starts the main window as the program does, with no update server behind it.</summary>
    Public Function OpenMain() As frmMain
        Global.My.MySettings.Default("UpdateURL") = "http://127.0.0.1:9/"
        Dim frm As New frmMain
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Public Function Titles(ByVal frm As frmMain) As String()
        Return frm.mlbTaskList.Items.Cast(Of TaskListItem).Select(Function(t) t.Title).ToArray()
    End Function

    Public Function TaskAt(ByVal frm As frmMain, ByVal index As Integer) As TaskListItem
        Return CType(frm.m_Tasks(index), TaskListItem)
    End Function

    ''' <summary>Checks or unchecks a node as a mouse click on its box does.</summary>
    Public Sub ClickCheck(ByVal frm As frmMain, ByVal node As TreeNode)
        node.Checked = Not node.Checked
        GetType(frmMain).GetMethod("tvCategories_AfterCheck", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(frm, {frm.tvCategories, New TreeViewEventArgs(node, TreeViewAction.ByMouse)})
    End Sub

    ''' <summary>Focuses a control, edits it, then clicks away to the task list, as a user does.</summary>
    Public Sub FocusAndLeave(ByVal frm As frmMain, ByVal control As Control, ByVal edit As Action)
        control.Focus()
        Application.DoEvents()
        edit()
        frm.mlbTaskList.Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>Runs action on the first modal form of type T, from inside its modal loop.</summary>
    Public Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dlg As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible AndAlso f.Modal)
                                   If dlg IsNot Nothing Then
                                       timer.Dispose()
                                       action(dlg)
                                   End If
                               End Sub
        timer.Start()
    End Sub
End Module
