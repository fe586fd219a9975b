Public Class Form1
    ''' <summary>
    ''' Preview's display mode, "48043", "480169" or "720". Preview sets it and reads it back in
    ''' Preview_Load, so the mode chosen is restored the next time Preview opens.
    ''' </summary>
    Public currentsize As String

    Private Sub Label1_MouseClick(sender As Object, e As MouseEventArgs) Handles Label1.MouseClick
        Preview.Show()
    End Sub

    Private Sub Label2_MouseClick(sender As Object, e As MouseEventArgs) Handles Label2.MouseClick
        Help.Show()
    End Sub
End Class
