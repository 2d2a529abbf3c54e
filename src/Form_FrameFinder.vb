''' <summary>
''' Subscribes an empty handler to the form's Load event, adding no behavior at load time.
''' </summary>
Public Class Form_FrameFinder

    Private Sub Form_FrameFinder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
