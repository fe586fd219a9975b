Public Class StartAndHelpTests

    <Fact>
    Public Sub Form1OpensHelpAndPreview()
        Click(Forms.Form1.Label2)
        Assert.True(Forms.Help.Visible)
        Click(Forms.Form1.Label1)
        Assert.True(Forms.Preview.Visible)
        Forms.Preview.Close()
        Forms.Help.Close()
    End Sub

    <Fact>
    Public Sub HelpShowsItsTextAndCloses()
        Dim help As New Help()
        help.Show()
        Assert.Contains("480(16:9)", help.Label1.Text)
        Click(help.Label2)
        Assert.True(help.IsDisposed)
    End Sub

    <Fact>
    Public Sub DraggingHelpsTextMovesTheWindow()
        Dim help As New Help()
        help.Show()
        Dim start As Point = help.Location
        Cursor.Position = New Point(200, 150)
        Raise(help.Label1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Cursor.Position = New Point(250, 190)
        Raise(help.Label1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 0, 0, 0))
        Assert.Equal(New Point(start.X + 50, start.Y + 40), help.Location)
        help.Close()
    End Sub
End Class
