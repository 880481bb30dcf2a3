' Stand-in for MichyPrima.ManilaDotNetSDK.ManilaButton, a button of a control library that is not
' to be had here. It raises Click and honours Enabled as a Button does, and draws its own face so
' that its Text shows in its ForeColor even at a height where Mono's Button draws none.
Public Class ManilaButton
    Inherits Button

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        e.Graphics.Clear(BackColor)
        ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, Border3DStyle.Raised)
        Dim textColor As Color = If(Enabled, ForeColor, SystemColors.GrayText)
        TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, textColor, _
            TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
    End Sub
End Class
