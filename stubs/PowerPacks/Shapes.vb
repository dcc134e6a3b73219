' Stand-in for Microsoft.VisualBasic.PowerPacks (shapes): the oval status lights and the separator lines, drawn by a ShapeContainer control.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks

    Public Enum BackStyle
        Transparent = 0
        Opaque = 1
    End Enum

    ' A shape is not a control: its ShapeContainer draws it.
    Public MustInherit Class Shape
        Inherits Component

        Private _BorderColor As Color = SystemColors.WindowText
        Private _BorderStyle As DashStyle = DashStyle.Solid

        Public Property Name As String
        Public Property Enabled As Boolean = True
        Public Property Parent As ShapeContainer

        Public Property BorderColor As Color
            Get
                Return _BorderColor
            End Get
            Set(ByVal value As Color)
                _BorderColor = value
                Repaint()
            End Set
        End Property

        Public Property BorderStyle As DashStyle
            Get
                Return _BorderStyle
            End Get
            Set(ByVal value As DashStyle)
                _BorderStyle = value
                Repaint()
            End Set
        End Property

        Protected Sub Repaint()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub

        ''' <summary>
        ''' The pen always has the default width of one pixel: this stub has no BorderWidth
        ''' property, unlike PowerPacks, whose shapes can have a thicker border.
        ''' </summary>
        Protected Function MakePen() As Pen
            Dim p As New Pen(_BorderColor)
            ' Custom has no dash pattern of its own: draw it solid.
            If _BorderStyle <> DashStyle.Custom Then p.DashStyle = _BorderStyle
            Return p
        End Function

        Friend MustOverride Sub Draw(ByVal g As Graphics)

    End Class

    Public MustInherit Class SimpleShape
        Inherits Shape

        Private _BackColor As Color = SystemColors.Control
        Private _BackStyle As BackStyle = BackStyle.Transparent
        Private _Location As Point
        Private _Size As New Size(75, 23)

        Public Property BackColor As Color
            Get
                Return _BackColor
            End Get
            Set(ByVal value As Color)
                _BackColor = value
                Repaint()
            End Set
        End Property

        Public Property BackStyle As BackStyle
            Get
                Return _BackStyle
            End Get
            Set(ByVal value As BackStyle)
                _BackStyle = value
                Repaint()
            End Set
        End Property

        Public Property Location As Point
            Get
                Return _Location
            End Get
            Set(ByVal value As Point)
                _Location = value
                Repaint()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _Size
            End Get
            Set(ByVal value As Size)
                _Size = value
                Repaint()
            End Set
        End Property

    End Class

    Public Class OvalShape
        Inherits SimpleShape

        Friend Overrides Sub Draw(ByVal g As Graphics)
            ' The outline is one pixel inside the Size, so an 18x18 light covers exactly 18x18 pixels.
            Dim r As New Rectangle(Location.X, Location.Y, Size.Width - 1, Size.Height - 1)
            If BackStyle = PowerPacks.BackStyle.Opaque Then
                Using b As New SolidBrush(BackColor)
                    g.FillEllipse(b, r)
                End Using
            End If
            Using p As Pen = MakePen()
                g.DrawEllipse(p, r)
            End Using
        End Sub

    End Class

    Public Class LineShape
        Inherits Shape

        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Using p As Pen = MakePen()
                g.DrawLine(p, X1, Y1, X2, Y2)
            End Using
        End Sub

    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)

        Private ReadOnly Owner As ShapeContainer

        Friend Sub New(ByVal owner As ShapeContainer)
            Me.Owner = owner
        End Sub

        Public Sub AddRange(ByVal shapes As Shape())
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Shape)
            MyBase.InsertItem(index, item)
            item.Parent = Owner
            Owner.Invalidate()
        End Sub

    End Class

    ' Covers its parent (it is added last, so it lies behind the other controls) and draws the shapes;
    ' elsewhere the parent's background shows through.
    Public Class ShapeContainer
        Inherits UserControl

        Private ReadOnly _Shapes As ShapeCollection

        Public Sub New()
            _Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.Transparent
            Dock = DockStyle.Fill
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return _Shapes
            End Get
        End Property

        ' When the form's auto-scaling moves and sizes the controls, the shapes keep their places among them.
        Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            For Each s As Shape In _Shapes
                If TypeOf s Is SimpleShape Then
                    Dim ss As SimpleShape = CType(s, SimpleShape)
                    ss.Location = New Point(CInt(ss.Location.X * factor.Width), CInt(ss.Location.Y * factor.Height))
                    ss.Size = New Size(CInt(ss.Size.Width * factor.Width), CInt(ss.Size.Height * factor.Height))
                Else
                    Dim ls As LineShape = CType(s, LineShape)
                    ls.X1 = CInt(ls.X1 * factor.Width)
                    ls.X2 = CInt(ls.X2 * factor.Width)
                    ls.Y1 = CInt(ls.Y1 * factor.Height)
                    ls.Y2 = CInt(ls.Y2 * factor.Height)
                End If
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            ' Every shape in the collection is drawn, in collection order: this stub has no
            ' Visible property, unlike PowerPacks, whose shapes can be hidden.
            For Each s As Shape In _Shapes
                s.Draw(e.Graphics)
            Next
        End Sub

    End Class

End Namespace
