''' <summary>
''' Opens fProses2 modally from its first button, blocking this form until that dialog closes;
''' loading and the second button do nothing.
''' </summary>
Public Class fProses1

    Private Sub fProses1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Forms.fProses2.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub
End Class
