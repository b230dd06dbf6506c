Imports System.Linq
Imports System.Windows.Forms
Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub Start_ListsTheTasksOfTheDataFileAndTheirCategories()
        WriteTasks(TaskXml(1, "Work", "Write report"), TaskXml(2, "Home", "Fix fence"), TaskXml(3, "Work", "Book travel"))
        Using frm = OpenMain()
            Assert.Equal({"Write report", "Fix fence", "Book travel"}, Titles(frm))
            Assert.Equal({"Work", "Home"}, frm.tvCategories.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        End Using
    End Sub

    <Fact>
    Public Sub About_ShowsTheProgramsNameAndVersion()
        WriteTasks()
        Using frm = OpenMain()
            Dim seen As String = Nothing
            WhenShown(Of frmAboutBox)(Sub(dlg)
                                          seen = dlg.lblProductName.Text & " " & dlg.lblVersion.Text
                                          dlg.OK_Button.PerformClick()
                                      End Sub)
            frm.tsbAbout.PerformClick()
            Assert.Equal("Task Reporter Version 1.0.0.0", seen)
        End Using
    End Sub
End Class
