' Replacement written for the Model 3800 program, standing in for the PowerPacks
' library that is not available here: a straight line from (X1, Y1) to (X2, Y2).
Imports System.Drawing

Namespace Microsoft.VisualBasic.PowerPacks

    Public Class LineShape
        Inherits Shape

        Private _x1, _y1, _x2, _y2 As Integer

        Public Property X1 As Integer
            Get
                Return _x1
            End Get
            Set(value As Integer)
                _x1 = value
                Changed()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return _y1
            End Get
            Set(value As Integer)
                _y1 = value
                Changed()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return _x2
            End Get
            Set(value As Integer)
                _x2 = value
                Changed()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return _y2
            End Get
            Set(value As Integer)
                _y2 = value
                Changed()
            End Set
        End Property

        Friend Overrides Sub Draw(g As Graphics, pen As Pen)
            g.DrawLine(pen, _x1, _y1, _x2, _y2)
        End Sub
    End Class

End Namespace
