' Custom WinForms ToolStrip renderer that gives menus and tool strips gradient backgrounds, a
' bordered image margin, boxed check marks, etched separators and rounded highlights. WinForms
' calls each override while painting. Each override first lets the base renderer draw, then paints
' over that result using colours from clsColors and clsColors.DrawRoundedRectangle for the rounded
' outlines. Text and arrows are forced to black. Every brush and pen created in a method is
' disposed before that method returns.
Imports System.Drawing.Drawing2D
Public Class clsMenuRenderer
    Inherits System.Windows.Forms.ToolStripRenderer

    ''' <summary>
    ''' Runs when an item is attached to a strip that uses this renderer, so every item starts with
    ''' black text.
    ''' </summary>
    Protected Overrides Sub InitializeItem(ByVal item As ToolStripItem)
        MyBase.InitializeItem(item)
        item.ForeColor = Color.Black
    End Sub

    Protected Overrides Sub Initialize(ByVal toolStrip As System.Windows.Forms.ToolStrip)
        MyBase.Initialize(toolStrip)
        toolStrip.ForeColor = Color.Black
    End Sub

    '===== Background of toolsrip =====
    Protected Overrides Sub OnRenderToolStripBackground(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
        MyBase.OnRenderToolStripBackground(e)
        ' Runs after the base call, so this horizontal gradient across the affected bounds covers
        ' whatever the base renderer drew.
        Dim bgLin As New LinearGradientBrush(e.AffectedBounds, clsColors.clrHorBG_GrayBlue, clsColors.clrHorBG_White, LinearGradientMode.Horizontal)
        e.Graphics.FillRectangle(bgLin, e.AffectedBounds)
        bgLin.Dispose()
    End Sub

    '==== Image Margin ====
    Protected Overrides Sub OnRenderImageMargin(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
        MyBase.OnRenderImageMargin(e)
        ' The margin strip runs from left to right in the image-margin colours; the lines and
        ' rectangles below are placed relative to its width.
        Dim imageBrush As New LinearGradientBrush(e.AffectedBounds, clsColors.clrImageMarginWhite, clsColors.clrImageMarginBlue, LinearGradientMode.Horizontal)

        Dim lineBrush As New SolidBrush(clsColors.clrImageMarginLine)
        Dim whiteBrush As New SolidBrush(Color.White)
        ' The 1-pixel dark line sits just to the right of the margin, and the white line sits one
        ' pixel further right, which gives an etched edge; for a margin 25 wide they fall at x=25
        ' and x=26, starting at y=2.
        Dim lineArea As New Rectangle(e.AffectedBounds.Width, 2, 1, e.AffectedBounds.Height)
        Dim whiteArea As New Rectangle(e.AffectedBounds.Width + 1, 2, 1, e.AffectedBounds.Height)
        Dim bgBrush As New SolidBrush(clsColors.clrSubmenuBG)
        ' Covers the whole drop-down, so it has to be filled before the margin and the lines,
        ' which would otherwise be painted over.
        Dim bgArea As New Rectangle(0, 0, e.ToolStrip.Width, e.ToolStrip.Height)
        Dim bdrPen As New Pen(clsColors.clrMenuBorder)
        ' Width-1 and height-2 starting at y=1 keep the pen's right and bottom edges inside the
        ' strip, so the border stays visible.
        Dim bdrArea As New Rectangle(0, 1, e.ToolStrip.Width - 1, e.ToolStrip.Height - 2)

        ' Draw background brushes
        e.Graphics.FillRectangle(bgBrush, bgArea)
        e.Graphics.FillRectangle(imageBrush, e.AffectedBounds)
        e.Graphics.FillRectangle(lineBrush, lineArea)
        e.Graphics.FillRectangle(whiteBrush, whiteArea)

        e.Graphics.DrawRectangle(bdrPen, bdrArea)
        imageBrush.Dispose()
        lineBrush.Dispose()
        whiteBrush.Dispose()
        bgBrush.Dispose()
        bdrPen.Dispose()

    End Sub

    '==== Item On/Off ====
    Protected Overrides Sub OnRenderItemCheck(ByVal e As System.Windows.Forms.ToolStripItemImageRenderEventArgs)
        MyBase.OnRenderItemCheck(e)
        ' The two branches draw the same 20x20 border box with an 18x18 fill inset by one pixel,
        ' and the check image goes at (5,3); only the border colour depends on whether the item is
        ' selected.
        If e.Item.Selected = True Then
            Dim borderArea As New Rectangle(3, 1, 20, 20)
            Dim bgArea As New Rectangle(4, 2, 18, 18)
            Dim borderBrush As New SolidBrush(clsColors.clrToolstripBtn_Border)
            Dim areaBrush As New SolidBrush(clsColors.clrCheckBG)
            e.Graphics.FillRectangle(borderBrush, borderArea)
            e.Graphics.FillRectangle(areaBrush, bgArea)
            e.Graphics.DrawImage(e.Image, New Point(5, 3))
            borderBrush.Dispose()
            areaBrush.Dispose()
        Else
            Dim borderArea As New Rectangle(3, 1, 20, 20)
            Dim bgArea As New Rectangle(4, 2, 18, 18)
            Dim borderBrush As New SolidBrush(clsColors.clrSelectedBG_Drop_Border)
            Dim areaBrush As New SolidBrush(clsColors.clrCheckBG)
            e.Graphics.FillRectangle(borderBrush, borderArea)
            e.Graphics.FillRectangle(areaBrush, bgArea)
            e.Graphics.DrawImage(e.Image, New Point(5, 3))
            borderBrush.Dispose()
            areaBrush.Dispose()

        End If
    End Sub

    '==== Separator ====
    Protected Overrides Sub OnRenderSeparator(ByVal e As System.Windows.Forms.ToolStripSeparatorRenderEventArgs)
        MyBase.OnRenderSeparator(e)
        Dim lineBrush As New SolidBrush(clsColors.clrImageMarginLine)
        Dim whiteBrush As New SolidBrush(Color.White)
        ' Starting at x=32 keeps the separator to the right of the image margin; for an item 120
        ' wide, the dark line is 88 pixels long at y=3 and the white line sits under it at y=4.
        Dim lineArea As New Rectangle(32, 3, e.Item.Width - 32, 1)
        Dim whiteArea As New Rectangle(32, 4, e.Item.Width - 32, 1)
        e.Graphics.FillRectangle(lineBrush, lineArea)
        e.Graphics.FillRectangle(whiteBrush, whiteArea)
        lineBrush.Dispose()
        whiteBrush.Dispose()

    End Sub

    Protected Overrides Sub OnRenderArrow(ByVal e As System.Windows.Forms.ToolStripArrowRenderEventArgs)
        ' The colour has to be set before the base call, because the base renderer draws the arrow
        ' using e.ArrowColor.
        e.ArrowColor = Color.Black
        MyBase.OnRenderArrow(e)
    End Sub

    '==== Background of each menu item ====
    Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As System.Windows.Forms.ToolStripItemRenderEventArgs)
        MyBase.OnRenderMenuItemBackground(e)
        ' Disabled items get nothing beyond the base background.
        If e.Item.Enabled = True Then
            ' Top-level selected item: a vertical gradient inset by 3/2 pixels, then two rounded
            ' outlines, first the border colour and then white one pixel further out; for a 60x22
            ' item the fill is (3,2,54,18), the border is at (2,1,54,19) and the white outline is
            ' at (1,0,56,21).
            If e.Item.IsOnDropDown = False AndAlso e.Item.Selected = True Then
                Dim highlightArea As New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim highlightBrush As New LinearGradientBrush(highlightArea, clsColors.clrSelectedBG_White, clsColors.clrSelectedBG_Header_Blue, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(highlightBrush, highlightArea)
                highlightBrush.Dispose()

                clsColors.DrawRoundedRectangle(e.Graphics, highlightArea.Left - 1, highlightArea.Top - 1, highlightArea.Width, highlightArea.Height + 1, 4, clsColors.clrToolstripBtn_Border)
                clsColors.DrawRoundedRectangle(e.Graphics, highlightArea.Left - 2, highlightArea.Top - 2, highlightArea.Width + 2, highlightArea.Height + 3, 4, Color.White)
                e.Item.ForeColor = Color.Black
            ElseIf e.Item.IsOnDropDown = True AndAlso e.Item.Selected = True Then
                Dim highlightArea As New Rectangle(4, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim highlightBrush As New LinearGradientBrush(highlightArea, clsColors.clrSelectedBG_White, clsColors.clrSelectedBG_Blue, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(highlightBrush, highlightArea)
                highlightBrush.Dispose()

                clsColors.DrawRoundedRectangle(e.Graphics, highlightArea.Left - 1, highlightArea.Top - 1, highlightArea.Width, highlightArea.Height + 1, 6, clsColors.clrSelectedBG_Border)
                e.Item.ForeColor = Color.Black
            End If
            ' This check is separate from the If above, so a top-level item that is both selected
            ' and showing its drop-down is painted twice, and this drop-down styling ends up on
            ' top.
            If (CType(e.Item, ToolStripMenuItem).DropDown.Visible = True AndAlso e.Item.IsOnDropDown = False) Then
                Dim highlightArea As New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim highlightBrush As New LinearGradientBrush(highlightArea, Color.White, clsColors.clrSelectedBG_Drop_Blue, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(highlightBrush, highlightArea)
                highlightBrush.Dispose()
                clsColors.DrawRoundedRectangle(e.Graphics, highlightArea.Left - 1, highlightArea.Top - 1, highlightArea.Width, highlightArea.Height + 1, 4, clsColors.clrSelectedBG_Drop_Border)
                clsColors.DrawRoundedRectangle(e.Graphics, highlightArea.Left - 2, highlightArea.Top - 2, highlightArea.Width + 2, highlightArea.Height + 3, 4, Color.White)
                ' The text colour is set again after painting so that the label stays black on the
                ' light highlight.
                e.Item.ForeColor = Color.Black
            End If
        End If
    End Sub
End Class
