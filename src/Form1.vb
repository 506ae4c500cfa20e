''' <summary>
''' Main window; the listing and padding are done by Module1 on the default instance.
''' </summary>
Public Class Form1
    Private Sub btnsdir_Click(sender As System.Object, e As System.EventArgs) Handles btnsdir.Click
        Module1.Refresh()
    End Sub

    Private Sub btnpaddir_Click(sender As System.Object, e As System.EventArgs) Handles btnpaddir.Click
        Module1.Refresh2()
    End Sub

    Private Sub btnpad_Click(sender As System.Object, e As System.EventArgs) Handles btnpad.Click
        Module1.padfile()
    End Sub
End Class
