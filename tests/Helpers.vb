Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports Xunit

' The forms share one data file in the test folder, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Helpers
    Public ReadOnly DataFile As String = Path.Combine(Application.StartupPath, "tasklistdata.xml")

    Public Function TaskXml(ByVal id As Long, ByVal category As String, ByVal title As String, Optional ByVal started As String = "", Optional ByVal due As String = "", Optional ByVal completed As String = "") As String
        Return String.Format("<task><id>{0}</id><category>{1}</category><title>{2}</title><description>d{0}</description><notes /><created>12/01/2026</created><started>{3}</started><due>{4}</due><completed>{5}</completed><reported /></task>", id, category, title, started, due, completed)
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

    ''' <summary>Runs action on the first shown form of type T, from inside its modal loop.</summary>
    Public Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dlg As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                   If dlg IsNot Nothing AndAlso dlg.Visible Then
                                       timer.Dispose()
                                       action(dlg)
                                   End If
                               End Sub
        timer.Start()
    End Sub
End Module
