Imports System.Drawing.Drawing2D

''' <summary>
''' The colours that clsMenuRenderer paints the main menu with, and its rounded outline.
''' </summary>
Public Class clsColors
    ''' <summary>
    ''' These fields are Shared and writable, so a change to one affects every later read of it.
    ''' </summary>
    Public Shared clrImageMarginBlue As Color = Color.FromArgb(233, 238, 238)
    Public Shared clrImageMarginLine As Color = Color.FromArgb(197, 197, 197)
    Public Shared clrSubmenuBG As Color = Color.FromArgb(250, 250, 250)
    Public Shared clrMenuBorder As Color = Color.FromArgb(134, 134, 134)
    Public Shared clrToolstripBtn_Border As Color = Color.FromArgb(47, 79, 79)
    Public Shared clrCheckBG As Color = Color.FromArgb(252, 241, 194)
    Public Shared clrSelectedBG_Drop_Border As Color = Color.FromArgb(112, 128, 144)
    Public Shared clrSelectedBG_White As Color = Color.FromArgb(241, 248, 251)
    Public Shared clrSelectedBG_Header_Blue As Color = Color.FromArgb(143, 188, 188)
    Public Shared clrSelectedBG_Blue As Color = Color.FromArgb(193, 216, 216)
    Public Shared clrSelectedBG_Border As Color = Color.FromArgb(150, 175, 175)

    Public Shared Sub DrawRoundedRectangle(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByVal radius As Integer, ByVal color As Color)
        ' d is the corner diameter; for example a radius of 4 gives 8-pixel square boxes for each
        ' arc.
        Dim d As Integer = radius * 2
        Using path As New GraphicsPath, p As New Pen(color)
            ' The arcs run clockwise from the top-left corner, and the path joins each arc to the
            ' next with a straight edge.
            path.AddArc(x, y, d, d, 180, 90)
            ' With x = 0, w = 100 and radius 4, this arc box starts at 92, so it ends flush with
            ' the right edge.
            path.AddArc(x + w - d, y, d, d, 270, 90)
            path.AddArc(x + w - d, y + h - d, d, d, 0, 90)
            path.AddArc(x, y + h - d, d, d, 90, 90)
            ' CloseFigure adds the final left edge back to the first arc.
            path.CloseFigure()
            g.DrawPath(p, path)
        End Using
    End Sub
End Class
