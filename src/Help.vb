''' <summary>
''' Lets the user drag the form by holding the left button on the form or on Label1, and closes it
''' when Label2 is clicked. The mouse-down handlers store the cursor's screen offset from the form's
''' top-left corner in X and Y. The move handlers then place the form at the cursor minus that
''' offset.
''' </summary>
Public Class Help
    Dim Point As New Point
    Dim X As Integer
    Dim Y As Integer
    Private Sub Help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub Help_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        X = MousePosition.X - Me.Location.X
        Y = MousePosition.Y - Me.Location.Y
    End Sub

    Private Sub Help_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' Example: press at screen (300,200) with the form at (250,150), which stores (50,50).
            ' Moving the cursor to (400,260) puts the form at (350,210).
            Point = MousePosition
            Point.X = Point.X - X
            Point.Y = Point.Y - Y
            Me.Location = Point

        End If
    End Sub
    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        ' Uses the same offset as the form's own handler, so a drag started on the label moves the
        ' whole form.
        X = MousePosition.X - Me.Location.X
        Y = MousePosition.Y - Me.Location.Y
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then

            Point = MousePosition
            Point.X = Point.X - X
            Point.Y = Point.Y - Y
            Me.Location = Point

        End If
    End Sub
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Me.Close()
    End Sub
End Class
