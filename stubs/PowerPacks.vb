' Stand-in for Microsoft.VisualBasic.PowerPacks, which no package registry serves: the oval shape
' that frmInOutScan draws as its scan dot, with only the members its designer and handlers use.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Enum BackStyle
        Transparent = 0
        Opaque = 1
    End Enum

    Public MustInherit Class Shape
        Private m_backColor As Color = SystemColors.Control

        Public Property Name As String
        Public Property Location As Point
        Public Property Size As Size
        Public Property BackStyle As BackStyle = BackStyle.Transparent
        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property Parent As ShapeContainer

        Public Property BackColor As Color
            Get
                Return m_backColor
            End Get
            Set(ByVal value As Color)
                m_backColor = value
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property

        Protected Friend MustOverride Sub Draw(ByVal g As Graphics)
    End Class

    Public Class OvalShape
        Inherits Shape

        ''' <summary>
        ''' Always draws a solid one-pixel outline in BorderColor. PowerPacks shapes also have
        ''' BorderWidth and BorderStyle, which this stub lacks, so here the outline cannot be made
        ''' wider or dashed.
        ''' </summary>
        Protected Friend Overrides Sub Draw(ByVal g As Graphics)
            Dim bounds As New Rectangle(Location, Size)
            If BackStyle = BackStyle.Opaque Then
                Using brush As New SolidBrush(BackColor)
                    g.FillEllipse(brush, bounds)
                End Using
            End If
            Using pen As New Pen(BorderColor)
                g.DrawEllipse(pen, bounds)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)
        Private ReadOnly owner As ShapeContainer

        Friend Sub New(ByVal owner As ShapeContainer)
            Me.owner = owner
        End Sub

        Public Shadows Sub AddRange(ByVal shapes() As Shape)
            For Each s As Shape In shapes
                s.Parent = owner
                Add(s)
            Next
            owner.Invalidate()
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
