''' <summary>
''' The webcam window: a capture device is a device, and none is to be had here, so the window only says so and
''' closes.
''' </summary>
Public Class webcam

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

End Class
