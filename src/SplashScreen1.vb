''' <summary>
''' Splash form: its load handler runs an empty loop of 3000 steps, and its layout panel's paint
''' handler does nothing.
''' </summary>
Public NotInheritable Class SplashScreen1
    Private Sub SplashScreen1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 1 To 3000 Step 1


        Next
    End Sub

    Private Sub MainLayoutPanel_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles MainLayoutPanel.Paint

    End Sub
End Class
