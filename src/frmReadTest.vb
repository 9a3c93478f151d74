Public Class frmReadTest

    ' Shows the status line of the source test, such as "OK! Time: 3ms".
    Public Sub setText(text As String)
        lblStatus.Text = text
    End Sub

    ' Shows each segment the reader returned, one per line, in place of earlier ones.
    Public Sub fill(items As String())
        lstItems.Items.Clear()
        lstItems.Items.AddRange(items)
    End Sub

End Class
