' Stand-in for Microsoft.VisualBasic.PowerPacks (OvalShape, ShapeContainer), which is .NET Framework-only and not on this machine.
' OvalShape is a small control that draws an ellipse outline; ShapeContainer only hands its
' shapes on to its own parent (picMap), so the graph under it stays visible.
Namespace Global.Microsoft.VisualBasic.PowerPacks
    Public Class ShapeContainer
        Inherits System.Windows.Forms.Control
        Public Sub New()
            Visible = False
        End Sub
    End Class
    Public Class OvalShape
        Inherits System.Windows.Forms.Control
        Public Property BorderWidth As Integer = 1
        Protected Overrides Sub OnParentChanged(e As EventArgs)
            If TypeOf Parent Is ShapeContainer Then Parent = Parent.Parent
            MyBase.OnParentChanged(e)
        End Sub
        Protected Overrides Sub OnResize(e As EventArgs)
            Dim Path As New Drawing2D.GraphicsPath
            Path.AddEllipse(0, 0, Width, Height)
            Region = New Region(Path)
            MyBase.OnResize(e)
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using Pen As New Pen(ForeColor, BorderWidth)
                e.Graphics.DrawEllipse(Pen, BorderWidth \ 2, BorderWidth \ 2, Width - BorderWidth, Height - BorderWidth)
            End Using
        End Sub
    End Class
End Namespace
