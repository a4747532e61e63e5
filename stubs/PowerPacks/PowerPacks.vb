' Stand-in for Microsoft.VisualBasic.PowerPacks, which is not to be had here. It holds only the
' members that frmMain uses: a ShapeContainer control that paints its line and rectangle shapes,
' behind the form's other controls, and redraws when a rectangle is moved.
Imports System
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As New ShapeCollection(Me)

        ' Stays behind the controls that are added to the form after it, such as the palette.
        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent IsNot Nothing Then AddHandler Parent.ControlAdded, Sub() SendToBack()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each Item As Shape In Shapes
                Using Pen As New Pen(Item.BorderColor, Item.BorderWidth)
                    Item.Draw(e.Graphics, Pen)
                End Using
            Next
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits Collection(Of Shape)

        Private ReadOnly Owner As ShapeContainer

        Friend Sub New(Owner As ShapeContainer)
            Me.Owner = Owner
        End Sub

        Public Sub AddRange(Items As Shape())
            For Each Item As Shape In Items
                Item.Parent = Owner
                Add(Item)
            Next
            Owner.Invalidate()
        End Sub
    End Class

    Public MustInherit Class Shape
        Friend Parent As ShapeContainer

        Public Property Name As String
        Public Property Cursor As Cursor
        Public Property Enabled As Boolean = True
        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property BorderWidth As Integer = 1

        Friend MustOverride Sub Draw(Graphik As Graphics, Pen As Pen)
    End Class

    Public Class LineShape
        Inherits Shape

        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Draw(Graphik As Graphics, Pen As Pen)
            Graphik.DrawLine(Pen, X1, Y1, X2, Y2)
        End Sub
    End Class

    Public Class RectangleShape
        Inherits Shape

        Private Place As Point

        Public Property Size As Size

        Public Property Location As Point
            Get
                Return Place
            End Get
            Set(value As Point)
                Place = value
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property

        Friend Overrides Sub Draw(Graphik As Graphics, Pen As Pen)
            Graphik.DrawRectangle(Pen, New Rectangle(Place, Size))
        End Sub
    End Class

End Namespace
