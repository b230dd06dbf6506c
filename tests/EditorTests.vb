Imports System.Drawing
Imports System.Windows.Forms
Imports Xunit

Public Class EditorTests
    <Fact>
    Public Sub Notes_StayWithTheirOwnTaskAndAreSavedWithTheirFormatting()
        WriteTasks(TaskXml(1, "Work", "A"), TaskXml(2, "Work", "B"), TaskXml(3, "Work", "C"))
        Using frm = OpenMain()
            ' The notes box is one control reused for every task, so each edit ends by moving
            ' focus to the task list, as FocusAndLeave does, before the selection changes to
            ' another task.
            Dim rtb = frm.ucTaskDetails.editNotes.rtbDoc
            frm.mlbTaskList.SelectedIndex = 0
            FocusAndLeave(frm, rtb, Sub() rtb.Text = "note A")
            frm.mlbTaskList.SelectedIndex = 1
            FocusAndLeave(frm, rtb, Sub()
                                        rtb.Text = "note B"
                                        rtb.SelectAll()
                                        rtb.SelectionFont = New Font(rtb.Font, FontStyle.Bold)
                                    End Sub)
            frm.mlbTaskList.SelectedIndex = 2
            ' Task C never got a note, so the box must come up empty rather than still showing the
            ' text typed for B.
            Assert.Equal("", rtb.Text)
            frm.mlbTaskList.SelectedIndex = 0
            ' Only the words are compared, so surrounding whitespace in the reloaded box does not
            ' count.
            Assert.Equal("note A", rtb.Text.Trim())
            frm.Close()
        End Using
        ' A second window reads the file the first one wrote when it closed, so this checks that
        ' the bold run survives saving and loading, not just the copy in memory.
        Using frm = OpenMain()
            Dim rtb = frm.ucTaskDetails.editNotes.rtbDoc
            frm.mlbTaskList.SelectedIndex = 1
            rtb.SelectAll()
            Assert.Equal({"note B", "True"}, {rtb.Text.Trim(), CStr(rtb.SelectionFont.Bold)})
        End Using
    End Sub

    ''' <summary>
    ''' Puts an editor on a form that is shown, so its controls have handles, then selects all of
    ''' its text in the given font; the toolbar buttons then act on that selection.
    ''' </summary>
    Private Shared Function OpenEditor(ByVal host As Form, ByVal font As Font) As ucEditor
        Dim editor As New ucEditor
        host.Controls.Add(editor)
        host.Show()
        editor.rtbDoc.Text = "text"
        editor.rtbDoc.SelectAll()
        editor.rtbDoc.SelectionFont = font
        Return editor
    End Function

    <Fact>
    Public Sub StyleButtons_ToggleOneStyleAndKeepTheOthers()
        Using host As New Form
            ' Bold off must leave Italic alone; underline on and bold back on must add to the
            ' styles already there rather than replace them.
            Dim editor = OpenEditor(host, New Font("Arial", 10, FontStyle.Bold Or FontStyle.Italic))
            editor.tbrBold.PerformClick()
            Assert.Equal(FontStyle.Italic, editor.rtbDoc.SelectionFont.Style)
            editor.tbrUnderline.PerformClick()
            editor.tbrBold.PerformClick()
            Assert.Equal(FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline, editor.rtbDoc.SelectionFont.Style)
        End Using
    End Sub

    <Fact>
    Public Sub SizeDown_StopsAtOnePoint()
        Using host As New Form
            ' At two points, two steps down would reach zero; the test expects the second step to
            ' stop at one, and one step up to go back to two.
            Dim editor = OpenEditor(host, New Font("Arial", 2, FontStyle.Regular, GraphicsUnit.Point))
            editor.tbrSizeDown.PerformClick()
            editor.tbrSizeDown.PerformClick()
            Assert.Equal(1.0F, editor.rtbDoc.SelectionFont.SizeInPoints)
            editor.tbrSizeUp.PerformClick()
            Assert.Equal(2.0F, editor.rtbDoc.SelectionFont.SizeInPoints)
        End Using
    End Sub
End Class
