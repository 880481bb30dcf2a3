' Stand-in for MichyPrima.ManilaDotNetSDK.ManilaHeader, the title bar of a control library that is
' not to be had here. It shows its Text in bold.

Public Class ManilaHeader
    Inherits Label

    Public Sub New()
        Font = New Font(Font, FontStyle.Bold)
        TextAlign = ContentAlignment.MiddleLeft
    End Sub
End Class
