''' <summary>
''' A form whose load handler is empty, so it adds no behaviour.
''' </summary>
Public Class FormAbout

    Private Sub FormAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
