' Paints menus and their dropdowns with gradient backgrounds, a two-tone image margin, boxed check
' marks, etched separators and rounded selection highlights, taking most colors and the
' rounded-outline helper from clsColors. Initialize and InitializeItem set white text up front.
' The OnRender overrides then run on each paint and call the base drawing first so their own
' drawing lands on top. Each override creates and disposes its own brushes and pens. Background
' painting also switches item ForeColor, so text color follows highlight state.
Imports System.Drawing.Drawing2D

Public Class clsMenuRenderer
    Inherits ToolStripRenderer

    Protected Overrides Sub InitializeItem(item As ToolStripItem)
        MyBase.InitializeItem(item)
        item.ForeColor = Color.White
    End Sub

    Protected Overrides Sub Initialize(toolStrip As ToolStrip)
        MyBase.Initialize(toolStrip)
        toolStrip.ForeColor = Color.White
    End Sub

    Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
        MyBase.OnRenderToolStripBackground(e)
        ' The horizontal gradient runs from dark slate gray on the left edge of the affected
        ' bounds to light gray on the right.
        Dim bg As New LinearGradientBrush(e.AffectedBounds, Color.DarkSlateGray, Color.LightGray, LinearGradientMode.Horizontal)
        e.Graphics.FillRectangle(bg, e.AffectedBounds)
        bg.Dispose()
    End Sub

    Protected Overrides Sub OnRenderImageMargin(e As ToolStripRenderEventArgs)
        MyBase.OnRenderImageMargin(e)

        Dim mBackground As New LinearGradientBrush(e.AffectedBounds, Color.DarkSlateGray, clsColors.clrImageMarginBlue, LinearGradientMode.Horizontal)
        Dim mBrush As New SolidBrush(clsColors.clrImageMarginLine)
        Dim WhiteBrush As New SolidBrush(Color.White)
        ' The two edge lines sit just past the margin, starting 2 pixels down; for a 25-pixel
        ' margin the colored line is at x=25 and the white line at x=26.
        Dim BorderRect As New Rectangle(e.AffectedBounds.Width, 2, 1, e.AffectedBounds.Height)
        Dim WhiteRect As New Rectangle(e.AffectedBounds.Width + 1, 2, 1, e.AffectedBounds.Height)

        Dim submenuBG As New SolidBrush(clsColors.clrSubmenuBG)
        Dim MenuBG As New Rectangle(0, 0, e.ToolStrip.Width, e.ToolStrip.Height)
        Dim MenuBorder As New Pen(clsColors.clrMenuBorder)
        Dim border As New Rectangle(0, 1, e.ToolStrip.Width - 1, e.ToolStrip.Height - 2)

        ' The whole dropdown is filled with the submenu color before the margin gradient;
        ' reversing these fills would paint over the margin.
        e.Graphics.FillRectangle(submenuBG, MenuBG)
        e.Graphics.FillRectangle(mBackground, e.AffectedBounds)
        e.Graphics.FillRectangle(mBrush, BorderRect)
        e.Graphics.FillRectangle(WhiteBrush, WhiteRect)
        ' Width-1 keeps the outline inside the strip, because DrawRectangle covers one pixel more
        ' than the given width and height.
        e.Graphics.DrawRectangle(MenuBorder, border)
        mBackground.Dispose()
        mBrush.Dispose()
        WhiteBrush.Dispose()
        submenuBG.Dispose()
        MenuBorder.Dispose()

    End Sub

    Protected Overrides Sub OnRenderItemCheck(e As ToolStripItemImageRenderEventArgs)
        MyBase.OnRenderItemCheck(e)

        ' Both branches draw the same 20x20 box at fixed offset (3,1), with an 18x18 inner fill
        ' and the image at (5,3); only the border color depends on selection.
        If e.Item.Selected Then
            Dim CheckOuterRect As New Rectangle(3, 1, 20, 20)
            Dim CheckInnerRect As New Rectangle(4, 2, 18, 18)
            Dim borderBrush As New SolidBrush(clsColors.clrToolstripBtn_Border)
            Dim bgBrush As New SolidBrush(clsColors.clrCheckBG)

            e.Graphics.FillRectangle(borderBrush, CheckOuterRect)
            e.Graphics.FillRectangle(bgBrush, CheckInnerRect)
            e.Graphics.DrawImage(e.Image, New Point(5, 3))
            borderBrush.Dispose()
            bgBrush.Dispose()
        Else
            Dim outerRect As New Rectangle(3, 1, 20, 20)
            Dim rect1 As New Rectangle(4, 2, 18, 18)
            Dim mBorderBrush As New SolidBrush(clsColors.clrSelectedBG_Drop_Border)
            Dim bgBrush As New SolidBrush(clsColors.clrCheckBG)

            e.Graphics.FillRectangle(mBorderBrush, outerRect)
            e.Graphics.FillRectangle(bgBrush, rect1)
            e.Graphics.DrawImage(e.Image, New Point(5, 3))
            mBorderBrush.Dispose()
            bgBrush.Dispose()
        End If

    End Sub

    Protected Overrides Sub OnRenderSeparator(e As ToolStripSeparatorRenderEventArgs)
        MyBase.OnRenderSeparator(e)
        Dim mBorderBrush As New SolidBrush(clsColors.clrImageMarginLine)
        Dim WhiteBrush As New SolidBrush(Color.White)
        ' Lines start at x=32, right of the image margin: a colored line at y=3 over a white line
        ' at y=4 gives an etched look, e.g. 118 pixels long for a 150-wide item.
        Dim BorderRect As New Rectangle(32, 3, e.Item.Width - 32, 1)
        Dim WhiteRect As New Rectangle(32, 4, e.Item.Width - 32, 1)

        e.Graphics.FillRectangle(mBorderBrush, BorderRect)
        e.Graphics.FillRectangle(WhiteBrush, WhiteRect)
        mBorderBrush.Dispose()
        WhiteBrush.Dispose()
    End Sub

    Protected Overrides Sub OnRenderArrow(e As ToolStripArrowRenderEventArgs)
        ' The color is set before the base call because the base arrow drawing reads e.ArrowColor.
        e.ArrowColor = Color.Black
        MyBase.OnRenderArrow(e)
    End Sub

    Protected Overrides Sub OnRenderMenuItemBackground(e As ToolStripItemRenderEventArgs)
        MyBase.OnRenderMenuItemBackground(e)

        If e.Item.Enabled Then
            If Not e.Item.IsOnDropDown AndAlso e.Item.Selected Then
                ' we're a topmost item that's selected
                Dim rect As New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim bg As New LinearGradientBrush(rect, clsColors.clrSelectedBG_White, clsColors.clrSelectedBG_Header_Blue, LinearGradientMode.Vertical)

                e.Graphics.FillRectangle(bg, rect)
                ' The inner outline uses the border color and the outer white outline lies one
                ' pixel further out; with rect (3,2,…) they start at (2,1) and (1,0).
                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 1, rect.Top - 1, rect.Width, rect.Height + 1, 4, clsColors.clrToolstripBtn_Border)
                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 2, rect.Top - 2, rect.Width + 2, rect.Height + 3, 4, Color.White)
                bg.Dispose()

                e.Item.ForeColor = Color.White

            ElseIf e.Item.IsOnDropDown AndAlso e.Item.Selected Then
                ' we're in a dropdown and selected
                Dim rect As New Rectangle(4, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim bg As New LinearGradientBrush(rect, clsColors.clrSelectedBG_White, clsColors.clrSelectedBG_Blue, LinearGradientMode.Vertical)

                e.Graphics.FillRectangle(bg, rect)
                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 1, rect.Top - 1, rect.Width, rect.Height + 1, 6, clsColors.clrSelectedBG_Border)
                bg.Dispose()

                ' Selected dropdown items switch to black text, while top-level highlights keep
                ' white.
                e.Item.ForeColor = Color.Black

            End If

            ' CType requires the item to be a ToolStripMenuItem, or the cast throws. This runs
            ' after the selection branches, so an open top-level item is repainted gray over any
            ' selected highlight.
            If CType(e.Item, ToolStripMenuItem).DropDown.Visible AndAlso Not e.Item.IsOnDropDown Then

                Dim rect As New Rectangle(3, 2, e.Item.Width - 6, e.Item.Height - 4)
                Dim bg As New LinearGradientBrush(rect, Color.LightGray, Color.SlateGray, LinearGradientMode.Vertical)

                e.Graphics.FillRectangle(bg, rect)
                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 1, rect.Top - 1, rect.Width, rect.Height + 1, 4, clsColors.clrSelectedBG_Drop_Border)
                clsColors.DrawRoundedRectangle(e.Graphics, rect.Left - 2, rect.Top - 2, rect.Width + 2, rect.Height + 3, 4, Color.White)
                bg.Dispose()

                e.Item.ForeColor = Color.White
            End If
        End If

        ' This check runs last and only for disabled items, which get no styling above. A selected
        ' disabled item is filled with LightSteelBlue.
        If Not e.Item.Enabled AndAlso e.Item.Selected Then
            Dim itemRect As New Rectangle(Point.Empty, e.Item.Size)
            e.Graphics.FillRectangle(Brushes.LightSteelBlue, itemRect)
            ' Offsetting x by 1 and shrinking width by 2 and height by 1 keeps the beige outline
            ' inside the item bounds.
            e.Graphics.DrawRectangle(Pens.Beige, 1, 0, itemRect.Width - 2, itemRect.Height - 1)
        End If

    End Sub

End Class
