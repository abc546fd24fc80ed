Imports System.Drawing.Drawing2D
''' <summary>
''' The colours clsMenuRenderer paints menus with, and its rounded-rectangle outline.
''' </summary>
Public Class clsColors
    ''' <summary>
    ''' Every colour has alpha 255, so each is fully opaque. The fields are Shared and not ReadOnly,
    ''' so a new value assigned to one is what any later reader gets.
    ''' </summary>
    Public Shared clrHorBG_GrayBlue As Color = Color.FromArgb(255, 233, 236, 250)
    Public Shared clrHorBG_White As Color = Color.FromArgb(255, 244, 247, 252)
    Public Shared clrSubmenuBG As Color = Color.FromArgb(255, 240, 240, 240)
    Public Shared clrImageMarginBlue As Color = Color.FromArgb(255, 212, 216, 230)
    Public Shared clrImageMarginWhite As Color = Color.FromArgb(255, 244, 247, 252)
    Public Shared clrImageMarginLine As Color = Color.FromArgb(255, 160, 160, 180)
    Public Shared clrSelectedBG_Blue As Color = Color.FromArgb(255, 186, 228, 246)
    Public Shared clrSelectedBG_Header_Blue As Color = Color.FromArgb(255, 146, 202, 230)
    Public Shared clrSelectedBG_White As Color = Color.FromArgb(255, 241, 248, 251)
    Public Shared clrSelectedBG_Border As Color = Color.FromArgb(255, 150, 217, 249)
    Public Shared clrSelectedBG_Drop_Blue As Color = Color.FromArgb(255, 139, 195, 225)
    Public Shared clrSelectedBG_Drop_Border As Color = Color.FromArgb(255, 48, 127, 177)
    Public Shared clrMenuBorder As Color = Color.FromArgb(255, 160, 160, 160)
    Public Shared clrCheckBG As Color = Color.FromArgb(255, 206, 237, 250)
    Public Shared clrToolstripBtn_Border As Color = Color.FromArgb(255, 130, 180, 210)

    ''' <summary>
    ''' Four quarter arcs, each of diameter twice the radius, are added clockwise from the top-left
    ''' corner, and CloseFigure joins them with straight edges. For example, x=0, y=0, w=100, h=40
    ''' and radius=4 give d=8 and arc boxes at (0,0), (92,0), (92,32) and (0,32).
    ''' </summary>
    Public Shared Sub DrawRoundedRectangle(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByVal radius As Integer, ByVal c As Color)
        Dim d As Integer = radius * 2
        Using path As New GraphicsPath(), pen As New Pen(c)
            ' GDI+ angles run clockwise from the positive x axis, so start angles 180, 270, 0 and
            ' 90 give the top-left, top-right, bottom-right and bottom-left corners in turn.
            path.AddArc(x, y, d, d, 180, 90)
            path.AddArc(x + w - d, y, d, d, 270, 90)
            path.AddArc(x + w - d, y + h - d, d, d, 0, 90)
            path.AddArc(x, y + h - d, d, d, 90, 90)
            path.CloseFigure()
            g.DrawPath(pen, path)
        End Using
    End Sub
End Class
