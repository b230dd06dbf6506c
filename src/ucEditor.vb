' Hosts a rich text editor whose toolbar and menu buttons format the current selection in rtbDoc.
' Click handlers change font style, size, alignment, bullets and indent, and every change goes
' through the selection properties. Each selection change calls SetToolbarButtonStatus, which
' mirrors the formatting under the caret back into the buttons' checked states. The visibility of
' tsMenu is shared state: resizing, the close button and the open button all set it, and its
' VisibleChanged handler restyles btnMenuOpen to match.
Public Partial Class ucEditor

    Public Sub New()
        InitializeComponent()
        rtbDoc.BulletIndent = 20
    End Sub

#Region "Private Methods"

    ''' <summary>
    ''' Flips one FontStyle flag. Subtracting happens only when the bit is set and adding only when
    ''' it is clear, so no other flag is touched. With Bold|Italic (3) and Bold (1), the bit is set,
    ''' so the result is Italic (2).
    ''' </summary>
    Private Sub SetFontStyle(ByVal toggleStyle As FontStyle)
        ' SelectionFont is Nothing when the selection mixes fonts, so the toggle does nothing
        ' then.
        If rtbDoc.SelectionFont IsNot Nothing Then
            Dim currentFont As Font = rtbDoc.SelectionFont
            Dim newFontStyle As FontStyle = rtbDoc.SelectionFont.Style

            If (rtbDoc.SelectionFont.Style And toggleStyle) <> 0 Then
                newFontStyle -= toggleStyle
            Else
                newFontStyle += toggleStyle
            End If

            ' A Font's style can't be changed in place, so a new font is built that keeps the
            ' family and size.
            rtbDoc.SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)
        End If
    End Sub

    ''' <summary>
    ''' Each toggle handler serves two buttons, so both run the same code.
    ''' </summary>
    Private Sub tbrBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrBold.Click, tsBold.Click
        SetFontStyle(FontStyle.Bold)
    End Sub

    Private Sub tbrItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrItalic.Click, tsItalic.Click
        SetFontStyle(FontStyle.Italic)
    End Sub

    Private Sub tbrUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrUnderline.Click, tsUnderline.Click
        SetFontStyle(FontStyle.Underline)
    End Sub

    Private Sub ucEditor_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The menu strip shows only while the control is taller than 48, so a short control hides
        ' it.
        tsMenu.Visible = (Me.Height > 48)
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        tsMenu.Visible = False
    End Sub

    Private Sub btnMenuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuOpen.Click
        'Toggle the menu open/close state
        tsMenu.Visible = Not tsMenu.Visible

        'Set the focus on the editing area
        rtbDoc.Focus()
    End Sub

    Private Sub tsbBullets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrBullets.Click
        rtbDoc.SelectionBullet = Not rtbDoc.SelectionBullet
    End Sub

    Private Sub rtbDoc_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDoc.SelectionChanged
        SetToolbarButtonStatus()
    End Sub

    ''' <summary>
    ''' Font buttons keep their last state when the selection mixes fonts, because SelectionFont is
    ''' Nothing then.
    ''' </summary>
    Private Sub SetToolbarButtonStatus()
        If rtbDoc.SelectionFont IsNot Nothing Then
            tbrBold.Checked = rtbDoc.SelectionFont.Bold
            tbrItalic.Checked = rtbDoc.SelectionFont.Italic
            tbrUnderline.Checked = rtbDoc.SelectionFont.Underline
        End If

        tbrBullets.Checked = rtbDoc.SelectionBullet
    End Sub

    Private Sub tbrFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrFont.Click
        If rtbDoc.SelectionFont IsNot Nothing Then
            ' Opens the dialog on the selection's font. With mixed fonts it opens on no preset.
            dlgFont.Font = rtbDoc.SelectionFont
        Else
            dlgFont.Font = Nothing
        End If

        If dlgFont.ShowDialog = Windows.Forms.DialogResult.OK Then
            rtbDoc.SelectionFont = dlgFont.Font
            ' The dialog's color is applied too, along with its font.
            rtbDoc.SelectionColor = dlgFont.Color
        End If
    End Sub

    Private Sub tbrSizeUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrSizeUp.Click
        If rtbDoc.SelectionFont IsNot Nothing Then
            ' The size is set in points, so each click adds exactly one point, for example 10 to
            ' 11.
            rtbDoc.SelectionFont = New Font(rtbDoc.SelectionFont.FontFamily, rtbDoc.SelectionFont.SizeInPoints + 1, rtbDoc.SelectionFont.Style, GraphicsUnit.Point)
        End If
    End Sub

    Private Sub tbrSizeDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrSizeDown.Click
        ' The size must be above 1 first, so the new size stays positive. At 1 point it stops.
        If rtbDoc.SelectionFont IsNot Nothing AndAlso rtbDoc.SelectionFont.SizeInPoints > 1 Then
            rtbDoc.SelectionFont = New Font(rtbDoc.SelectionFont.FontFamily, rtbDoc.SelectionFont.SizeInPoints - 1, rtbDoc.SelectionFont.Style, GraphicsUnit.Point)
        End If
    End Sub

    Private Sub tbrLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrLeft.Click
        rtbDoc.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub tbrCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrCenter.Click
        rtbDoc.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub tbrRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrRight.Click
        rtbDoc.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    Private Sub tbrIndentInc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrIndentInc.Click
        ' Each step indents by 48, and there is no upper limit.
        rtbDoc.SelectionIndent += 48
    End Sub

    Private Sub tbrIndentDec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrIndentDec.Click
        ' Clamps at zero, so an indent of 30 goes to 0 rather than to -18.
        If rtbDoc.SelectionIndent >= 48 Then
            rtbDoc.SelectionIndent -= 48
        Else
            rtbDoc.SelectionIndent = 0
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The hover color of the open button follows the menu's visibility.
    ''' </summary>
    Private Sub tsMenu_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsMenu.VisibleChanged
        If tsMenu.Visible Then
            btnMenuOpen.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Window
        Else
            btnMenuOpen.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        End If
    End Sub
End Class
