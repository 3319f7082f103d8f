''' <summary>
''' On load, centres TextBox1 horizontally 100 pixels from the top and clears its selection,
''' ignoring any error.
''' </summary>
Public Class EndOfLife11

    Private Sub EndOfLife11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            TextBox1.Left = Me.Width / 2 - TextBox1.Width / 2
            TextBox1.Top = 100
            TextBox1.Select(0, 0)
        Catch ex As Exception

        End Try
    End Sub
End Class
