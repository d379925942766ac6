' Replacement written for the Model 3800 program, standing in for the PowerPacks
' library that is not available here: the outline of a rectangle.
Imports System.Drawing

Namespace Microsoft.VisualBasic.PowerPacks

    Public Class RectangleShape
        Inherits Shape

        Private _location As Point
        Private _size As Size

        Public Property Location As Point
            Get
                Return _location
            End Get
            Set(value As Point)
                _location = value
                Changed()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _size
            End Get
            Set(value As Size)
                _size = value
                Changed()
            End Set
        End Property

        Friend Overrides Sub Draw(g As Graphics, pen As Pen)
            ' The outline stays inside Location..Location + Size.
            g.DrawRectangle(pen, _location.X, _location.Y, _size.Width - 1, _size.Height - 1)
        End Sub
    End Class

End Namespace
