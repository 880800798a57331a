' The program's pictures: the splash background and the find button's icon. The original art is
' not in the project; each is a blank placeholder image of the size it is shown at.
Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Friend ReadOnly Property Splash() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(500, 300)
            End Get
        End Property

        Friend ReadOnly Property interact1() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property
    End Module
End Namespace
