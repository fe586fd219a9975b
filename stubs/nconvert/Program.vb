' Stand-in for the outside Windows converter nconvert.exe, which Preview writes to Data\Tools
' and runs as `nconvert.exe -out png "<file>.dds"`. It decodes the DDS file with Pfim and writes
' <file>.png beside it, alpha kept. Pfim travels inside this .exe as a resource, because the
' program runs it alone from Data\Tools.
Module Program

    Function Main(ByVal args() As String) As Integer
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf LoadPfim
        If args.Length <> 3 OrElse args(0) <> "-out" OrElse args(1) <> "png" Then
            Console.Error.WriteLine("usage: nconvert -out png <file.dds>")
            Return 1
        End If
        Try
            ConvertToPng(args(2))
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
        Return 0
    End Function

    Private Function LoadPfim(ByVal sender As Object, ByVal e As ResolveEventArgs) As Assembly
        If New AssemblyName(e.Name).Name <> "Pfim" Then Return Nothing
        Using dll As Stream = GetType(Program).Assembly.GetManifestResourceStream("Pfim.dll"), bytes As New MemoryStream
            dll.CopyTo(bytes)
            Return Assembly.Load(bytes.ToArray())
        End Using
    End Function

    ' Kept apart from Main, so that Pfim is first needed after the resolver is in place.
    Private Sub ConvertToPng(ByVal file As String)
        Using dds As Pfim.IImage = Pfim.Pfim.FromFile(file)
            ' Every pixel becomes 32-bit BGRA: libgdiplus saves 24-bit data with wrong pixels.
            Dim depth As Integer
            Select Case dds.Format
                Case Pfim.ImageFormat.Rgba32 : depth = 4
                Case Pfim.ImageFormat.Rgb24 : depth = 3
                Case Else : Throw New NotSupportedException("DDS pixel format " & dds.Format.ToString() & " is not supported")
            End Select
            Dim bgra(dds.Width * dds.Height * 4 - 1) As Byte
            For y As Integer = 0 To dds.Height - 1
                For x As Integer = 0 To dds.Width - 1
                    Dim target As Integer = (y * dds.Width + x) * 4
                    Array.Copy(dds.Data, y * dds.Stride + x * depth, bgra, target, depth)
                    If depth = 3 Then bgra(target + 3) = 255
                Next
            Next
            Using picture As New Bitmap(dds.Width, dds.Height, PixelFormat.Format32bppArgb), png As New MemoryStream
                Dim bits As BitmapData = picture.LockBits(New Rectangle(0, 0, dds.Width, dds.Height), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
                Runtime.InteropServices.Marshal.Copy(bgra, 0, bits.Scan0, bgra.Length)
                picture.UnlockBits(bits)
                ' Saved through a stream and written whole: libgdiplus does not map backslashes in
                ' a path, and Preview may look for the file at any moment.
                picture.Save(png, ImageFormat.Png)
                IO.File.WriteAllBytes(Path.ChangeExtension(file, ".png"), png.ToArray())
            End Using
        End Using
    End Sub
End Module
