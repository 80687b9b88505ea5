' Stand-in for Microsoft.VisualBasic.PowerPacks (not to be had on this machine): only the members
' the designer files set. ShapeContainer is a control behind the others on its form that draws
' its lines and rectangles; when the form scales its controls to its font, the shapes scale too.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' Draws every shape of a container in black with a pen BorderWidth wide on each paint. When
    ''' the form scales, each shape's coordinates and size are multiplied by the scale factors and
    ''' rounded to whole pixels; Anchor is only stored.
    ''' </summary>
    Public MustInherit Class Shape
        Public Property Name As String
        Public Property Anchor As System.Windows.Forms.AnchorStyles
        Public Property BorderWidth As Integer = 1
        Friend MustOverride Sub Kresli(g As System.Drawing.Graphics)
        Friend MustOverride Sub Zmen(mierka As System.Drawing.SizeF)
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer
        Friend Overrides Sub Kresli(g As System.Drawing.Graphics)
            Using pero As New System.Drawing.Pen(System.Drawing.Color.Black, BorderWidth)
                g.DrawLine(pero, X1, Y1, X2, Y2)
            End Using
        End Sub
        Friend Overrides Sub Zmen(mierka As System.Drawing.SizeF)
            X1 = CInt(X1 * mierka.Width) : X2 = CInt(X2 * mierka.Width)
            Y1 = CInt(Y1 * mierka.Height) : Y2 = CInt(Y2 * mierka.Height)
        End Sub
    End Class

    Public Class RectangleShape
        Inherits Shape
        Public Property Location As System.Drawing.Point
        Public Property Size As System.Drawing.Size
        Friend Overrides Sub Kresli(g As System.Drawing.Graphics)
            Using pero As New System.Drawing.Pen(System.Drawing.Color.Black, BorderWidth)
                g.DrawRectangle(pero, New System.Drawing.Rectangle(Location, Size))
            End Using
        End Sub
        Friend Overrides Sub Zmen(mierka As System.Drawing.SizeF)
            Location = New System.Drawing.Point(CInt(Location.X * mierka.Width), CInt(Location.Y * mierka.Height))
            Size = New System.Drawing.Size(CInt(Size.Width * mierka.Width), CInt(Size.Height * mierka.Height))
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits System.Windows.Forms.Control
        Public ReadOnly Property Shapes As New ShapeCollection(Me)

        Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            For Each tvar As Shape In Shapes
                tvar.Kresli(e.Graphics)
            Next
        End Sub

        Protected Overrides Sub ScaleControl(mierka As System.Drawing.SizeF, specified As System.Windows.Forms.BoundsSpecified)
            MyBase.ScaleControl(mierka, specified)
            For Each tvar As Shape In Shapes
                tvar.Zmen(mierka)
            Next
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)
        Private ReadOnly kontajner As ShapeContainer

        Public Sub New(kontajner As ShapeContainer)
            Me.kontajner = kontajner
        End Sub

        Public Sub AddRange(tvary() As Shape)
            For Each tvar As Shape In tvary
                Add(tvar)
            Next
            kontajner.Invalidate()
        End Sub
    End Class

End Namespace
