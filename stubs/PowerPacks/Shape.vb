' Replacement written for the Model 3800 program, standing in for the PowerPacks
' library that is not available here: the common base of the drawn shapes.
Imports System.Drawing

Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String = ""

        ' The container that draws this shape, set when the shape is added to one.
        Friend Property Owner As ShapeContainer

        ' Redraws the container after a property changed.
        Protected Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Friend MustOverride Sub Draw(g As Graphics, pen As Pen)
    End Class

End Namespace
