' Shows a preview image made from a bundled .dds texture and refreshes it whenever that file's
' contents change. On load the form sets its window size from Form1.currentsize, converts the .dds
' to PNG with an external nconvert.exe, and shows the PNG. It then records an MD5 of the .dds and
' starts Timer1, which re-hashes the file on each tick and converts again when the hash differs or
' the PNG is gone. The window has no border handling of its own: the form, Panel1 and PictureBox1
' share one cursor offset so a left-drag on any of them moves the window.
Imports System.IO
Imports System.Security.Cryptography

Public Class Preview
    ''' <summary>
    ''' FileHash holds the hash read on the latest tick; CurrentHash holds the hash of the .dds most
    ''' recently converted, and Timer1_Tick compares the two.
    ''' </summary>
    Dim FileHash As String
    Dim CurrentHash As String
    Dim logofileismissing As Boolean = True

    ''' <summary>
    ''' Each size preset makes the window 16 wider and 32 taller than the panel (656x512 around
    ''' 640x480), puts the picture's left edge at half the panel width (640/2 = 320), and writes its
    ''' code back to Form1.currentsize so the next Preview opens at the same size.
    ''' </summary>
    Sub resize48043()
        Me.MaximumSize = New Size(656, 512)
        Me.MinimumSize = New Size(656, 512)
        Me.Size = New Size(656, 512)
        Panel1.Size = New Size(640, 480)
        PictureBox1.Size = New Size(368, 368)
        PictureBox1.Location = New Point(320, 106)
        Form1.currentsize = "48043"
    End Sub

    Sub resize480169()
        Me.MaximumSize = New Size(869, 512)
        Me.MinimumSize = New Size(869, 512)
        Me.Size = New Size(869, 512)
        Panel1.Size = New Size(853, 480)
        PictureBox1.Size = New Size(368, 368)
        ' 853/2 is 426.5, so the picture starts at 427.
        PictureBox1.Location = New Point(427, 106)
        Form1.currentsize = "480169"
    End Sub

    Sub resize720()
        Me.MaximumSize = New Size(1296, 752)
        Me.MinimumSize = New Size(1296, 752)
        Me.Size = New Size(1296, 752)
        Panel1.Size = New Size(1280, 720)
        PictureBox1.Size = New Size(512, 512)
        PictureBox1.Location = New Point(640, 180)
        Form1.currentsize = "720"
    End Sub

    Private Sub Preview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A currentsize that matches none of the three codes skips resizing and keeps the
        ' designer's size.
        If Form1.currentsize = "48043" Then
            resize48043()
        ElseIf Form1.currentsize = "480169" Then
            resize480169()
        ElseIf Form1.currentsize = "720" Then
            resize720()
        End If
        ' The conversion runs before ImageLocation is set, so the picture loads the PNG just
        ' written.
        nconvert()
        Try
            PictureBox1.ImageLocation = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.png")
        Catch ex As Exception
        End Try
        Try
            ' If hashing throws, CurrentHash stays unset, and the first hash that succeeds on a
            ' tick will differ from it and cause another conversion.
            CurrentHash = MD5CalcFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.dds"))
        Catch ex As Exception
        End Try
        logofileismissing = False
        ' The timer starts only after the baseline hash, so its first comparison is against the
        ' file just converted.
        Timer1.Enabled = True
    End Sub

    Public Sub nconvert()
        If Not IO.Directory.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data")) Then
            IO.Directory.CreateDirectory(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data"))
        End If

        If Not IO.Directory.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp")) Then
            IO.Directory.CreateDirectory(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp"))
        End If

        ' The bundled .dds is written only when absent, so a .dds changed on disk is kept; those
        ' changes are what the timer detects.
        If Not (IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.dds"))) Then
            IO.File.WriteAllBytes(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.dds"), My.Resources.AS_main_gtf_1)
        End If

        ' Removing the old PNG before converting means a conversion that fails leaves no PNG
        ' behind instead of a stale one.
        If (IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.png"))) Then
            My.Computer.FileSystem.DeleteFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.png"))
        End If

        If Not (IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.dds"))) Then
            IO.File.WriteAllBytes(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.dds"), My.Resources.AS_main_gtf_1)
        End If

        If Not IO.Directory.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Tools")) Then
            IO.Directory.CreateDirectory(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Tools"))
        End If

        ' The converter is extracted once and reused on later calls.
        If Not (IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Tools\nconvert.exe"))) Then
            IO.File.WriteAllBytes(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Tools\nconvert.exe"), My.Resources.nconvert)
        End If
            
        ' The converter writes AS_main.gtf_1.png next to the .dds, which is the file that is then
        ' displayed.
        ' The converter's path goes apart from its arguments, so a space in the folder's path
        ' cannot start another program.
        Dim Arguments As String = "-out png " & Chr(34) & _
        IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.dds") & Chr(34)
        ' Waiting for the converter to end means the PNG is written before the caller sets
        ' ImageLocation. It blocks the UI thread while the converter runs.
        Process.Start(New ProcessStartInfo(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Tools\nconvert.exe"), Arguments) With {.WindowStyle = ProcessWindowStyle.Hidden}).WaitForExit()
    End Sub
    
    '//Close 
    Private Sub Label4_MouseClick(sender As Object, e As MouseEventArgs) Handles Label4.MouseClick
        Me.Close()

    End Sub

    '//Dragform
    Dim X, Y As Integer
    ''' <summary>
    ''' X and Y hold the cursor's offset from the window's top-left corner at mouse-down, in screen
    ''' coordinates; for a window at (100, 50) pressed at (130, 60) the offset is (30, 10), and
    ''' moving the cursor to (200, 120) places the window at (170, 110).
    ''' </summary>
    Private Point As New Point

    Private Sub Preview_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        X = MousePosition.X - Location.X
        Y = MousePosition.Y - Location.Y
    End Sub

    Private Sub Preview_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        ' The window follows the cursor only while the left button is held.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Point = MousePosition
            Point.X = Point.X - X
            Point.Y = Point.Y - Y
            Location = Point
        End If
    End Sub
    
    ''' <summary>
    ''' The three labels switch presets at any time, and each switch is also stored in
    ''' Form1.currentsize.
    ''' </summary>
    Private Sub Label1_MouseClick(sender As Object, e As MouseEventArgs) Handles Label1.MouseClick
        resize48043()
    End Sub

    Private Sub Label2_MouseClick(sender As Object, e As MouseEventArgs) Handles Label2.MouseClick
        resize480169()
    End Sub

    Private Sub Label3_MouseClick(sender As Object, e As MouseEventArgs) Handles Label3.MouseClick
        resize720()
    End Sub


    ''' <summary>
    ''' Each tick hashes the .dds, reconverts and reloads the picture when the hash changed, then
    ''' reconverts again if the PNG is missing.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            FileHash = MD5CalcFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.dds"))
        Catch ex As Exception
            ' When the .dds cannot be hashed, the bundled bytes are written back; FileHash keeps
            ' its earlier value for this tick, and the restored file is hashed on the next tick.
            Try
                IO.File.WriteAllBytes(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.dds"), My.Resources.AS_main_gtf_1)
            Catch ex2 As Exception

            End Try
        End Try

        If FileHash <> CurrentHash Then
            ' Updating CurrentHash before converting means one change triggers only one conversion
            ' through this branch.
            CurrentHash = FileHash
            nconvert()
            Try
                PictureBox1.ImageLocation = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.png")
            Catch ex As Exception
            End Try
        End If
        ' A missing PNG, for example from a conversion that failed, makes every tick
        ' retry the conversion.
        If Not IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.png")) Then
            nconvert()
            Try
                PictureBox1.ImageLocation = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data\Temp\AS_main.gtf_1.png")
            Catch ex As Exception
            End Try
        End If
    End Sub

    Public Function MD5CalcFile(ByVal filepath As String) As String
        ' FileMode.Open throws when the file is absent, which the callers catch.
        Using reader As New System.IO.FileStream(filepath, IO.FileMode.Open, IO.FileAccess.Read)
            Using md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
                Dim hash() As Byte = md5.ComputeHash(reader)
                Return ByteArrayToString(hash)
            End Using
        End Using
    End Function

    Private Function ByteArrayToString(ByVal arrInput() As Byte) As String
        ' Each byte becomes two hex digits, so a 16-byte MD5 gives 32 characters; a byte 0x0A
        ' becomes "0A" and then "0a" after ToLower.
        Dim sb As New System.Text.StringBuilder(arrInput.Length * 2)
        For i As Integer = 0 To arrInput.Length - 1
            sb.Append(arrInput(i).ToString("X2"))
        Next
        Return sb.ToString().ToLower
    End Function

    '//Copy dragform for panel and picturebox
    Private Sub Panel1_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel1.MouseDown
        ' Panel1 and PictureBox1 cover the form, and their mouse events do not reach the form's
        ' handlers, so they repeat the same offset logic on the shared X, Y and Point.
        X = MousePosition.X - Location.X
        Y = MousePosition.Y - Location.Y
    End Sub

    Private Sub Panel1_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Point = MousePosition
            Point.X = Point.X - X
            Point.Y = Point.Y - Y
            Location = Point
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        X = MousePosition.X - Location.X
        Y = MousePosition.Y - Location.Y
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Point = MousePosition
            Point.X = Point.X - X
            Point.Y = Point.Y - Y
            Location = Point
        End If
    End Sub

End Class
