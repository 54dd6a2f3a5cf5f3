Public Class Form3

    ''' <summary>
    ''' Despite its name, Handles MyBase.Load binds this to Form3's load.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
