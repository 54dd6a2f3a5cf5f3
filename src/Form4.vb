''' <summary>
''' Shown on each Form1 timer tick and closed before Form1 closes.
''' </summary>
Public Class Form4
    Dim count As Integer
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
