' Stand-in for Microsoft.VisualBasic.PowerPacks (OvalShape, ShapeContainer), which is .NET Framework-only and not on this machine.
Namespace Global.Microsoft.VisualBasic.PowerPacks
    Public Class ShapeContainer
        Inherits System.Windows.Forms.Control
    End Class
    Public Class OvalShape
        Inherits System.Windows.Forms.Control
        Public Property BorderWidth As Integer = 1
    End Class
End Namespace
