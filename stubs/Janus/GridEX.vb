' Stand-in for Janus.Windows.GridEX, on a DataGridView.
Namespace Janus.Windows.GridEX
    Public Class GridEX
        Inherits System.Windows.Forms.DataGridView
    End Class
    Public Class UpdatingCellEventArgs
        Inherits EventArgs
    End Class
    Public Class InitCustomEditEventArgs
        Inherits EventArgs
    End Class
    Public Class EndCustomEditEventArgs
        Inherits EventArgs
    End Class
    Public Class EditingCellEventArgs
        Inherits EventArgs
    End Class
    Public Class ColumnActionEventArgs
        Inherits EventArgs
    End Class
End Namespace
