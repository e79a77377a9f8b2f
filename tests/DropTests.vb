' Drops through Form1's own DragDrop handler. The runner starts in the output folder, which holds
' both helpers as the program's folder does.
Public Class DropTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh instance and so its own random folder, which Dispose deletes.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly fws As String = Path.Combine(folder, "clip.swf")
    Private ReadOnly cws As String = Path.Combine(folder, "comp.flv")
    Private ReadOnly form As New Form1()

    ' Makes an FWS file with MP3 sound, and the same file compressed as CWS (zlib body).
    Public Sub New()
        Directory.CreateDirectory(folder)
        ' A 2-second 440 Hz tone and a 64x48 blue picture become an SWF with MP3 sound;
        ' WaitForExit lets the file finish before reading.
        Process.Start(New ProcessStartInfo("ffmpeg", "-loglevel error -f lavfi -i sine=frequency=440:duration=2 -f lavfi -i color=c=blue:s=64x48:d=2 -c:a libmp3lame -ar 22050 -c:v flv -f swf " & fws) With {.UseShellExecute = False}).WaitForExit()
        Dim data As Byte() = File.ReadAllBytes(fws)
        ' Adler-32 of the body after the 8-byte header, as zlib appends it to the deflate data.
        Dim a As Integer = 1, b As Integer = 0
        For i As Integer = 8 To data.Length - 1
            a = (a + data(i)) Mod 65521
            b = (b + a) Mod 65521
        Next
        Using output As FileStream = File.Create(cws)
            output.Write(Text.Encoding.ASCII.GetBytes("CWS"), 0, 3)
            ' Version byte and uncompressed length are copied unchanged after the signature.
            output.Write(data, 3, 5)
            output.Write(New Byte() {&H78, &H9C}, 0, 2)
            ' leaveOpen lets the checksum follow once disposing the deflate stream has flushed it.
            Using body As New DeflateStream(output, CompressionMode.Compress, True)
                body.Write(data, 8, data.Length - 8)
            End Using
            ' Adler-32 trailer, big-endian, b before a.
            output.Write(New Byte() {CByte(b >> 8), CByte(b And 255), CByte(a >> 8), CByte(a And 255)}, 0, 4)
        End Using
        ' Output suffix: comp.flv becomes comp_out.flv.
        form.TextBox2.Text = "_out"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' Moves out of the folder, which one test makes the working directory, so that the folder
        ' can be deleted.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Directory.Delete(folder, True)
    End Sub

    Private Sub Drop(ByVal file As String)
        ' Fires OnDragDrop on the drop box with a one-file FileDrop.
        StartTests.Drag(form.TextBox1, "OnDragDrop", New DataObject(DataFormats.FileDrop, New String() {file}))
    End Sub

    <Fact>
    Public Sub CwsToFlvIsDecompressed()
        form.RadioButton5.Checked = True
        Drop(cws)
        ' comp.flv holds CWS data; its output must equal the FWS bytes, a full round trip.
        Assert.Equal("CWS", form.TextBox6.Text)
        Assert.Equal(File.ReadAllBytes(fws), File.ReadAllBytes(Path.Combine(folder, "comp_out.flv")))
    End Sub

    <Fact>
    Public Sub FwsToFlvIsCopiedUnchanged()
        form.RadioButton5.Checked = True
        Drop(fws)
        Assert.Equal("FLV", form.TextBox6.Text)
        Assert.Equal(File.ReadAllBytes(fws), File.ReadAllBytes(Path.Combine(folder, "clip_out.flv")))
    End Sub

    ' Clicks away each message box that the action shows, as a user would, and counts them.
    Private Function Boxes(ByVal action As Action) As Integer
        Dim count As Integer = 0
        ' The timer ticks on the UI thread while a modal box's loop runs, so each box closes
        ' within about 100 ms.
        Using closer As New Timer With {.Interval = 100, .Enabled = True}
            AddHandler closer.Tick, Sub(sender, e)
                                        ' ToList copies first, since closing changes OpenForms.
                                        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                            count += 1
                                            box.Close()
                                        Next
                                    End Sub
            action()
        End Using
        Return count
    End Function

    <Fact>
    Public Sub Mp3IsTheDefaultAndHoldsTheSound()
        ' A temp.mp3 left by an earlier run, and options typed without the trailing space.
        File.WriteAllText(Path.Combine(Path.GetTempPath(), "temp.mp3"), "stale")
        form.TextBox3.Text = "-acodec copy"
        ' No box may appear despite the stale file and the missing space.
        Assert.Equal(0, Boxes(Sub() Drop(cws)))
        Dim probe As Process = Process.Start(New ProcessStartInfo("ffprobe", "-v error -show_entries stream=codec_name,duration -of csv=p=0 " & Path.Combine(folder, "comp_out.mp3")) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim streams As String = probe.StandardOutput.ReadToEnd().Trim()
        probe.WaitForExit()
        ' The sound must be MP3 lasting the generated 2 seconds.
        Assert.StartsWith("mp3,2.0", streams)
    End Sub

    <Fact>
    Public Sub MissingHelpersAreWarnedAndBlockTheDrop()
        Environment.CurrentDirectory = folder
        ' Without the helpers in the working folder, showing and dropping each warn twice, and
        ' nothing is written.
        Assert.Equal(2, Boxes(AddressOf form.Show))
        Assert.Equal(2, Boxes(Sub() Drop(cws)))
        Assert.Equal(New String() {"clip.swf", "comp.flv"}, Directory.GetFiles(folder).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub FailedMp3IsWarnedAndWritesNothing()
        ' A download cut short after the header: ffmpeg finds no sound in it.
        File.WriteAllBytes(Path.Combine(folder, "cut.flv"), File.ReadAllBytes(fws).Take(20).ToArray())
        ' The 20-byte file gets one warning and no MP3.
        Assert.Equal(1, Boxes(Sub() Drop(Path.Combine(folder, "cut.flv"))))
        Assert.False(File.Exists(Path.Combine(folder, "cut_out.mp3")))
    End Sub
End Class
