''' <summary>
''' Shown by Form1 while copying and closed at Form1's first timer tick.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
