Namespace DragControlDemo
    ''' <summary>
    ''' Holding the left button down on SelectControl and moving the mouse moves the form it sits on.
    ''' </summary>
    Public Class DragControl
        Inherits System.ComponentModel.Component
        Public WithEvents SelectControl As Control
        Private grip As Point?

        Private Sub SelectControl_MouseDown(sender As Object, e As MouseEventArgs) Handles SelectControl.MouseDown
            If e.Button = MouseButtons.Left Then grip = e.Location
        End Sub

        Private Sub SelectControl_MouseMove(sender As Object, e As MouseEventArgs) Handles SelectControl.MouseMove
            If grip.HasValue Then SelectControl.FindForm().Location += New Size(e.X - grip.Value.X, e.Y - grip.Value.Y)
        End Sub

        Private Sub SelectControl_MouseUp(sender As Object, e As MouseEventArgs) Handles SelectControl.MouseUp
            grip = Nothing
        End Sub
    End Class
End Namespace
