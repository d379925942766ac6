' Replacement written for the Model 3800 program, standing in for the PowerPacks
' library that is not available here: a control that draws its shapes.
' It has a transparent background and keeps itself at the back of its parent's
' z-order, so the other controls on the same panel stay visible and clickable.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
        Inherits Control

        Private ReadOnly _shapes As ShapeCollection
        Private _parent As Control

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.Transparent
            _shapes = New ShapeCollection(Me)
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return _shapes
            End Get
        End Property

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            If _parent IsNot Nothing Then RemoveHandler _parent.ControlAdded, AddressOf ParentControlAdded
            _parent = Parent
            If _parent IsNot Nothing Then
                AddHandler _parent.ControlAdded, AddressOf ParentControlAdded
                SendToBack()
            End If
            MyBase.OnParentChanged(e)
        End Sub

        ' A control added to the parent later goes behind us: go back behind it.
        Private Sub ParentControlAdded(sender As Object, e As ControlEventArgs)
            If e.Control IsNot Me Then SendToBack()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using pen As New Pen(ForeColor)
                For Each s As Shape In _shapes
                    s.Draw(e.Graphics, pen)
                Next
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits Collection(Of Shape)

        Private ReadOnly _owner As ShapeContainer

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Sub AddRange(shapes As Shape())
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Shape)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            _owner.Invalidate()
        End Sub
    End Class

End Namespace
