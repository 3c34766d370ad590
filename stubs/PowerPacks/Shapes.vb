' Stand-in for the shape controls of Microsoft.VisualBasic.PowerPacks (Visual Basic Power Packs), which
' cannot be had: ShapeContainer, Shape, LineShape, RectangleShape, BackStyle and the Shapes collection.
' The container fills its parent (as the real one, Dock is always Fill), stays at the back of the parent's
' z-order so that the parent's other controls lie over the shapes, and draws its shapes in OnPaint; as it
' is opaque to the controls behind it, it also draws the shapes of other containers of the same parent.
' Shapes are drawn from the last to the first of the collection, so the first one lies on top.
Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D

Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Enum BackStyle
        Transparent
        Opaque
    End Enum

    Public MustInherit Class Shape
        Friend objContainer As ShapeContainer

        Public Property Name As String
        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property BorderWidth As Integer = 1
        Public Property BorderStyle As DashStyle = DashStyle.Solid

        ' Setting Parent moves the shape into that container's Shapes.
        Public Property Parent As ShapeContainer
            Get
                Return objContainer
            End Get
            Set(value As ShapeContainer)
                If objContainer IsNot Nothing Then objContainer.Shapes.Remove(Me)
                If value IsNot Nothing Then value.Shapes.Add(Me)
            End Set
        End Property

        Friend MustOverride Sub Draw(g As Graphics)

        Friend Function NewBorderPen() As Pen
            Return New Pen(BorderColor, BorderWidth) With {.DashStyle = BorderStyle}
        End Function
    End Class

    Public Class LineShape
        Inherits Shape

        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Draw(g As Graphics)
            Using pen = NewBorderPen()
                g.DrawLine(pen, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

    Public Class RectangleShape
        Inherits Shape

        Public Property Location As Point
        Public Property Size As Size
        ' Opaque fills the inside with the shapes' default back colour, as the real control does.
        Public Property BackStyle As BackStyle = BackStyle.Transparent

        Public Property Left As Integer
            Get
                Return Location.X
            End Get
            Set(value As Integer)
                Location = New Point(value, Location.Y)
            End Set
        End Property

        Public Property Top As Integer
            Get
                Return Location.Y
            End Get
            Set(value As Integer)
                Location = New Point(Location.X, value)
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return Size.Width
            End Get
            Set(value As Integer)
                Size = New Size(value, Size.Height)
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return Size.Height
            End Get
            Set(value As Integer)
                Size = New Size(Size.Width, value)
            End Set
        End Property

        Friend Overrides Sub Draw(g As Graphics)
            Dim rect As New Rectangle(Location, Size)
            If BackStyle = BackStyle.Opaque Then
                Using brush As New SolidBrush(Control.DefaultBackColor)
                    g.FillRectangle(brush, rect)
                End Using
            End If
            Using pen = NewBorderPen()
                g.DrawRectangle(pen, rect)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits Collection(Of Shape)

        Private ReadOnly objOwner As ShapeContainer

        Public Sub New(owner As ShapeContainer)
            objOwner = owner
        End Sub

        Public Sub AddRange(shapes As Shape())
            For Each shp In shapes
                Add(shp)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Shape)
            If item.objContainer IsNot Nothing Then item.objContainer.Shapes.Remove(item)
            MyBase.InsertItem(Math.Min(index, Count), item)
            item.objContainer = objOwner
            objOwner.Redraw()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Item(index).objContainer = Nothing
            MyBase.RemoveItem(index)
            objOwner.Redraw()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each shp In Me
                shp.objContainer = Nothing
            Next
            MyBase.ClearItems()
            objOwner.Redraw()
        End Sub
    End Class

    Public NotInheritable Class ShapeContainer
        Inherits Control

        Private ctlParent As Control

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.Transparent
            Dock = DockStyle.Fill
        End Sub

        Friend Sub Redraw()
            If Parent Is Nothing Then Invalidate() Else Parent.Invalidate(True)
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If ctlParent IsNot Nothing Then RemoveHandler ctlParent.ControlAdded, AddressOf ParentControlAdded
            ctlParent = Parent
            If ctlParent IsNot Nothing Then AddHandler ctlParent.ControlAdded, AddressOf ParentControlAdded
        End Sub

        ' Also runs when this container itself is added: it goes (back) to the back.
        Private Sub ParentControlAdded(sender As Object, e As ControlEventArgs)
            SendToBack()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = SmoothingMode.None
            Dim containers As New List(Of ShapeContainer)
            If Parent Is Nothing Then
                containers.Add(Me)
            Else
                For Each ctl As Control In Parent.Controls
                    If TypeOf ctl Is ShapeContainer Then containers.Insert(0, DirectCast(ctl, ShapeContainer))
                Next
            End If
            For Each con In containers
                e.Graphics.TranslateTransform(con.Left - Left, con.Top - Top)
                For i = con.Shapes.Count - 1 To 0 Step -1
                    con.Shapes(i).Draw(e.Graphics)
                Next
                e.Graphics.ResetTransform()
            Next
        End Sub
    End Class

End Namespace
