Public Class frmEncodings

    Private Sub frmEncodings_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ' this is used to set the form text
    ' > it will automatically be displayed to screen!
    Public Sub setText(text As String)
        ' Replaces all previous text; the box is read-only, so users cannot edit it.
        txtBox.Text = text
    End Sub

End Class
