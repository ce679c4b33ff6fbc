''' <summary>
''' Progress form with no behaviour of its own beyond disposing itself once it has closed.
''' </summary>
Public Class fUpdateProgress

    Private Sub fUpdateProgress_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub fUpdateProgress_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()

    End Sub

End Class
