' Shows task items in an owner-drawn list box in which each row has a title line, a wrapped
' description and the due text, right-aligned. The row's background comes from the task's status.
' Rows are read by index from a late-bound DataSource. OnMeasureItem sizes each row from the
' description's wrapped height plus the title height and padding, and OnDrawItem lays the row out
' with the same padding fields. Both methods do nothing while Site is set, as in a designer. Wheel
' messages are handled here by moving TopIndex one row per message, and the base list box does not
' receive them.
Imports System.ComponentModel
Imports System
Imports System.ComponentModel.Design
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices

Partial Public Class MultiLineListBox
  Inherits ListBox

  <DllImport("user32.dll")> Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer

  End Function

  ''' <summary>
  ''' The four status color properties change the shared brush's Color in place. They do not
  ''' invalidate the control, so a new color appears only when rows are next drawn.
  ''' </summary>
  Public Property StartedBackColor() As Drawing.Color
    Get
      Return brushStarted.Color
    End Get
    Set(ByVal value As Drawing.Color)
      brushStarted.Color = value
    End Set
  End Property

  Public Property CreatedBackColor() As Drawing.Color
    Get
      Return brushCreated.Color
    End Get
    Set(ByVal value As Drawing.Color)
      brushCreated.Color = value
    End Set
  End Property
  Public Property PastDueBackColor() As Drawing.Color
    Get
      Return brushPastDue.Color
    End Get
    Set(ByVal value As Drawing.Color)
      brushPastDue.Color = value
    End Set
  End Property

  Public Property CompletedBackColor() As Drawing.Color
    Get
      Return brushCompleted.Color
    End Get
    Set(ByVal value As Drawing.Color)
      brushCompleted.Color = value
    End Set
  End Property
  ''' <summary>
  ''' The getter needs a selected TaskListItem. The setter scans Items in order and selects the
  ''' first item whose ID matches. If no item matches, the selection is left unchanged, and any item
  ''' that is not a TaskListItem makes the loop throw.
  ''' </summary>
  Public Property SelectedItemID() As Long
    Get
      Return CType(SelectedItem, TaskListItem).ID
    End Get
    Set(ByVal value As Long)
      For Each tli As TaskListItem In Items
        If tli.ID = value Then
          SelectedItem = tli
          Exit For
        End If
      Next
    End Set
  End Property

  Const WM_ERASEBKGND As Integer = &H14
  Const WM_MOUSEWHEEL As Integer = &H20A
  Const WM_VSCROLL As Integer = &H115

  Const WM_KEYDOWN As Integer = &H100
  Const WM_NCPAINT As Integer = &H85

  'scroll messages
  Const SB_LINEUP As Integer = 0 ' Scrolls one line up
  Const SB_LINELEFT As Integer = 0 ' Scrolls one cell left
  Const SB_LINEDOWN As Integer = 1 ' Scrolls one line down

  ''' <summary>
  ''' OwnerDrawVariable makes the list box ask OnMeasureItem for each row's height. Opaque stops the
  ''' background from being erased, so OnDrawItem fills every row's bounds itself, in both the
  ''' selected and unselected branches.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    Me.InitializeComponent()
    Me.DrawMode = Windows.Forms.DrawMode.OwnerDrawVariable
    ' Windows sizes no variable owner-drawn list to whole items; Mono would, by ItemHeight.
    Me.IntegralHeight = False
    Me.ResizeRedraw = True
    Me.SetStyle(ControlStyles.DoubleBuffer, True)
    Me.SetStyle(ControlStyles.Opaque, True)
    ' These fonts are sized in pixels, so their size does not follow the point-to-pixel scaling of
    ' the display.
    Me.titleFont = New Font("Tahoma", 12, FontStyle.Bold, GraphicsUnit.Pixel)
    Me.descFont = New Font("Tahoma", 11, FontStyle.Regular, GraphicsUnit.Pixel)

    ' Far alignment puts the due text at the right edge of the same rectangle the title uses.
    formatRightAlign.Alignment = StringAlignment.Far
  End Sub

#Region "Members"
  Private titleFont As Font
  Private descFont As Font
  Private dueFont As Font
  Private m_Tasks As New ArrayList
  Private m_showCategory As Boolean = True
#End Region

#Region "Properties"

  ''' <summary>
  ''' ShowCategory is read while drawing. Setting it does not repaint the control.
  ''' </summary>
  Public Property ShowCategory() As Boolean
    Get
      Return m_showCategory
    End Get
    Set(ByVal Value As Boolean)
      m_showCategory = Value
    End Set
  End Property
#End Region

#Region "Scroll Stuff"


  ''' <summary>
  ''' Splits the low 32 bits of Param into two signed 16-bit halves: X gets the low word and Y the
  ''' high word. In a wheel WParam the high word is the delta, positive when the wheel rolls away
  ''' from the user. A 64-bit Windows WParam holds them zero-extended, so all 64 bits are read.
  ''' </summary>
  Private Sub GetXY(ByVal Param As IntPtr, ByRef X As Integer, ByRef Y As Integer)
    Dim bytes() As Byte

    bytes = System.BitConverter.GetBytes(Param.ToInt64)
    X = System.BitConverter.ToInt16(bytes, 0)
    Y = System.BitConverter.ToInt16(bytes, 2)
  End Sub

  ''' <summary>
  ''' Only the sign of the wheel delta counts. For example, a delta of 120 moves TopIndex down by
  ''' one, which scrolls up, a delta of -120 moves it up by one, and a delta of 0 also moves it up
  ''' by one.
  ''' </summary>
  Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
    Dim x As Integer
    Dim y As Integer
    Select Case m.Msg
      Case WM_MOUSEWHEEL
        GetXY(m.WParam, x, y)
        If y > 0 Then 'Mouse wheel was moved up
          TopIndex -= 1
        Else
          TopIndex += 1
        End If
      Case Else
        MyBase.WndProc(m)
    End Select
  End Sub

#End Region

#Region "Drawing"
  ''' <summary>
  ''' The description wraps at Width-24 pixels. If the description measures 30 pixels tall and "M"
  ''' measures 15, the height is 30+15+6*2+8 = 65. Int truncates, so a total of 65.7 becomes 65.
  ''' </summary>
  Protected Overrides Sub OnMeasureItem(ByVal e As MeasureItemEventArgs)
    If Me.Site IsNot Nothing Then Exit Sub

    If e.Index > -1 And e.Index < Me.DataSource.Count Then
      Dim Task As TaskListItem = Me.DataSource.Item(e.Index)
      Dim descSize As SizeF = e.Graphics.MeasureString(Task.Description, Me.Font, Me.Width - 24)
      Dim titleSize As SizeF = e.Graphics.MeasureString("M", Me.titleFont)

      e.ItemHeight = Int(descSize.Height + titleSize.Height + PaddingY * 2 + PaddingTitle)
      ' Mono pages even this list (scroll bar, keys, wheel) by ItemHeight, so it takes the tallest
      ' task's and a selected task stays in view; Windows only stores it here.
      ItemHeight = Math.Min(Math.Max(ItemHeight, e.ItemHeight), 255)
      e.ItemWidth = Me.Width
    End If

  End Sub

  ''' <summary>
  ''' A task whose Completed text is not empty gets a "[Completed] " prefix. The category is added
  ''' before the title only while ShowCategory is True.
  ''' </summary>
  Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
    If Me.Site IsNot Nothing Then
      Exit Sub
    End If

    If Me.DataSource IsNot Nothing AndAlso (e.Index > -1 And e.Index < Me.DataSource.Count) Then
      Dim Task As TaskListItem = Me.DataSource.Item(e.Index)
      Dim tempstr As String = ""

      If Task.Completed <> "" Then
        tempstr = "[Completed] "
      End If
      If ShowCategory Then
        tempstr += Task.Category & ": " & Task.Title
      Else
        tempstr += Task.Title
      End If

      ' The title sits at the padded top-left of the row. The description starts at the title font
      ' height plus PaddingTitle below the row's top, and it is indented by PaddingIndent.
      Dim descX As Integer = e.Bounds.X + Me.PaddingX
      Dim descY As Integer = e.Bounds.Y + Me.PaddingY
      Dim messageY As Integer = Me.titleFont.Height + Me.PaddingTitle

      Dim inactiveText As Color = Color.FromArgb(60, 60, 60)
      Dim tempBrushBack As SolidBrush = brushWindow
      Dim tempBrushTitle As SolidBrush = brushTitle


      ' A selected row is filled with the description brush and not its status color. A past-due
      ' title stays red whether or not the row is selected. A status with no matching case keeps
      ' the window brush.
      If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
        e.Graphics.FillRectangle(brushDescription, e.Bounds)
        If Task.CurrentStatus = TaskListItem.enumStatus.PastDue Then tempBrushTitle = Me.brushDueText
      Else
        Select Case Task.CurrentStatus
          Case TaskListItem.enumStatus.Completed
            tempBrushBack = brushCompleted
          Case TaskListItem.enumStatus.PastDue
            tempBrushBack = brushPastDue
            tempBrushTitle = Me.brushDueText
          Case TaskListItem.enumStatus.Started
            tempBrushBack = brushStarted
          Case TaskListItem.enumStatus.Created
            tempBrushBack = brushCreated
        End Select

        e.Graphics.FillRectangle(tempBrushBack, e.Bounds)
      End If

      e.Graphics.DrawString(tempstr, Me.titleFont, tempBrushTitle, New Rectangle( _
      descX, descY, _
      e.Bounds.Width - PaddingX * 2, Me.titleFont.Height))

      ' The description brush is made for each draw and disposed. The field brushes are kept for
      ' the control's lifetime and reused.
      Using descBrush As New SolidBrush(inactiveText)
        e.Graphics.DrawString(Task.Description, Me.Font, descBrush, New Rectangle(descX + Me.PaddingIndent, e.Bounds.Top + messageY, e.Bounds.Width - PaddingX * 2 - 16, e.Bounds.Height - PaddingY * 2 - messageY))
      End Using

      e.Graphics.DrawString(Task.Due, Me.descFont, Me.brushDueText, New Rectangle(descX, descY, e.Bounds.Width - PaddingX * 2, Me.titleFont.Height), formatRightAlign)
      e.Graphics.DrawRectangle(SystemPens.InactiveBorder, e.Bounds)

      ' The focus rectangle is drawn last, so it sits over the border.
      If (e.State And DrawItemState.Focus) = DrawItemState.Focus Then
        e.DrawFocusRectangle()
      End If
    End If
  End Sub

#End Region

#Region "Measurements"

  ''' <summary>
  ''' OnMeasureItem and OnDrawItem both read these padding fields. Changing them changes row heights
  ''' only when the rows are measured again.
  ''' </summary>
  Public PaddingY As Integer = 6
  Public PaddingX As Integer = 6
  Public PaddingIndent As Integer = 12
  Public PaddingTitle As Integer = 8

#End Region

#Region "Colors"
  ''' <summary>
  ''' The status brushes start as the window color, except the completed brush, which starts gray.
  ''' </summary>
  Private brushTitle As New SolidBrush(Color.FromArgb(30, 50, 160))
  Private brushDescription As New SolidBrush(Color.FromArgb(205, 207, 228))
  Private brushWindow As New SolidBrush(SystemColors.Window)

  Private brushCreated As New SolidBrush(SystemColors.Window)
  Private brushStarted As New SolidBrush(SystemColors.Window)
  Private brushPastDue As New SolidBrush(SystemColors.Window)
  Private brushCompleted As New SolidBrush(Color.FromArgb(220, 220, 220))

  Private brushWindowText As New SolidBrush(SystemColors.WindowText)
  Private brushHighlightText As New SolidBrush(SystemColors.HighlightText)
  Private brushDueText As New SolidBrush(Color.Red)

  Private formatRightAlign As New StringFormat

#End Region

#Region "Mouse"
  Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
    Dim Item As Integer = Me.IndexFromPoint(e.X, e.Y)
    If Not Item = NoMatches And Not Item = 65535 Then
      If e.Button = Windows.Forms.MouseButtons.Right Then
      End If
    End If
    MyBase.OnMouseUp(e)
  End Sub
#End Region

End Class
