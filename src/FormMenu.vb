''' <summary>
''' The start form. Each screen is opened through its default instance, which ModuloProblemi1 also
''' writes to, and the screen's Esci shows this form again.
''' </summary>
Public Class FormMenu

    Private Sub ButtonEs01_Click(sender As Object, e As EventArgs) Handles ButtonEs01.Click
        FormEs01.Show()
        Me.Hide()
    End Sub

    Private Sub ButtonEs02_Click(sender As Object, e As EventArgs) Handles ButtonEs02.Click
        FormEs02.Show()
        Me.Hide()
    End Sub

    Private Sub ButtonEsci_Click(sender As Object, e As EventArgs) Handles ButtonEsci.Click
        Me.Close()
    End Sub
End Class
