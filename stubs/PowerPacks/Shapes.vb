' Stand-in for Microsoft.VisualBasic.PowerPacks shapes.
Namespace Microsoft.VisualBasic.PowerPacks
    Public Class ShapeContainer
        Inherits System.Windows.Forms.UserControl
    End Class
    Public MustInherit Class Shape
        Inherits System.ComponentModel.Component
    End Class
    Public Class RectangleShape
        Inherits Shape
    End Class
End Namespace
