' Stand-in for the PowerPacks shapes, with only the members that Form1 and its designer file
' use: a container control that paints its shapes, and a straight line shape.

Public Class ShapeContainer
    Inherits Control

    Public ReadOnly Property Shapes As ShapeCollection

    Public Sub New()
        Shapes = New ShapeCollection(Me)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        For Each s As Shape In Shapes
            s.Draw(e.Graphics)
        Next
    End Sub
End Class

Public Class ShapeCollection
    Inherits System.Collections.ObjectModel.Collection(Of Shape)
    Private ReadOnly owner As ShapeContainer

    Friend Sub New(ByVal owner As ShapeContainer)
        Me.owner = owner
    End Sub

    ''' <summary>
    ''' Only AddRange sets Parent here, so a shape added with Add has no Parent and its setters do
    ''' not repaint the container; in PowerPacks, adding a shape to a container's Shapes makes that
    ''' container its parent.
    ''' </summary>
    Public Sub AddRange(ByVal shapes As Shape())
        For Each s As Shape In shapes
            s.Parent = owner
            Add(s)
        Next
        owner.Invalidate()
    End Sub
End Class

Public MustInherit Class Shape
    Public Property Name As String
    Friend Parent As ShapeContainer

    Friend MustOverride Sub Draw(ByVal g As Graphics)

    Protected Sub Repaint()
        If Parent IsNot Nothing Then Parent.Invalidate()
    End Sub
End Class

Public Class LineShape
    Inherits Shape
    Private x1Value, y1Value, x2Value, y2Value As Integer

    Public Property BorderColor As Color = Color.Black
    Public Property BorderWidth As Integer = 1

    Public Property X1 As Integer
        Get
            Return x1Value
        End Get
        Set(ByVal value As Integer)
            x1Value = value
            Repaint()
        End Set
    End Property

    Public Property Y1 As Integer
        Get
            Return y1Value
        End Get
        Set(ByVal value As Integer)
            y1Value = value
            Repaint()
        End Set
    End Property

    Public Property X2 As Integer
        Get
            Return x2Value
        End Get
        Set(ByVal value As Integer)
            x2Value = value
            Repaint()
        End Set
    End Property

    Public Property Y2 As Integer
        Get
            Return y2Value
        End Get
        Set(ByVal value As Integer)
            y2Value = value
            Repaint()
        End Set
    End Property

    Friend Overrides Sub Draw(ByVal g As Graphics)
        Using pen As New Pen(BorderColor, BorderWidth)
            g.DrawLine(pen, X1, Y1, X2, Y2)
        End Using
    End Sub
End Class
