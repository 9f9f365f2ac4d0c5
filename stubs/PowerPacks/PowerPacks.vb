' Stand-in for Microsoft.VisualBasic.PowerPacks, which cannot be had on this machine. It holds only
' what HomeForm.Designer.vb uses: a ShapeContainer that draws the LineShapes added to it.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
        Inherits UserControl

        Public ReadOnly Property Shapes As New ShapeCollection(Me)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each oShape As Shape In Shapes
                oShape.Draw(e.Graphics)
            Next
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)

        Private ReadOnly oContainer As ShapeContainer

        Public Sub New(ByVal Container As ShapeContainer)
            oContainer = Container
        End Sub

        Public Shadows Sub AddRange(ByVal Shapes As Shape())
            MyBase.AddRange(Shapes)
            oContainer.Invalidate()
        End Sub
    End Class

    Public MustInherit Class Shape
        Public Property Name As String
        Public Property BorderWidth As Integer = 1

        Public MustOverride Sub Draw(ByVal g As Graphics)
    End Class

    Public Class LineShape
        Inherits Shape

        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer

        Public Overrides Sub Draw(ByVal g As Graphics)
            ' Lines are always black here; the PowerPacks LineShape draws in its BorderColor.
            Using oPen As New Pen(Color.Black, BorderWidth)
                g.DrawLine(oPen, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

End Namespace
