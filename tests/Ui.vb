' The forms share one display and the program's default instances, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Ui
    ''' <summary>The program's default form instances, as Form1 and Preview reach them.</summary>
    Public ReadOnly Property Forms As My.MyProject.MyForms
        Get
            Return My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Raises one of the control's events as Windows Forms does, through its On method.</summary>
    Public Sub Raise(ByVal control As Control, ByVal onEvent As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub

    ''' <summary>Raises what a left click on the control raises: Click, then MouseClick.</summary>
    Public Sub Click(ByVal control As Control)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
        Raise(control, "OnClick", e)
        Raise(control, "OnMouseClick", e)
    End Sub

    ''' <summary>Pumps the message loop until the condition holds, for 20 seconds at most.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until condition()
            If watch.Elapsed.TotalSeconds > 20 Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return True
    End Function
End Module
