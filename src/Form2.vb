' Update firmware, opened from Form1's Device functions menu. The update itself is Form1's
' Button9_Click, which lies outside Form1's visible area; this form's button runs it.
Public Class Form2

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Form1.Button9.PerformClick()

    End Sub
End Class
