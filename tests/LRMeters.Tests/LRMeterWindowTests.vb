''' <summary>
''' Drives LRMeterWindow as the example does, on WAV files written here, and reads the bars on the
''' window's own UI thread.
''' </summary>
Public Class LRMeterWindowTests

    ''' <summary>
    ''' Ten seconds of audio keeps the stream playing for the whole test, so the bars are never read
    ''' after the file has ended.
    ''' </summary>
    <Fact>
    Public Sub BarsTakeTheSharesOfTheLeftAndRightLevels()
        Dim window As New LRMeterWindow()
        window.BassStream = PlayWav(16384, 8192, 10)
        window.MeterEnabled = True
        window.Show(Point.Empty)
        Try
            ' At 16-bit full scale of 32768, the level 16384 is a half and 8192 a quarter, so the
            ' test expects widths of half and a quarter of each panel, with integer division; a
            ' panel 201 wide gives 100 on the left.
            Dim expected = OnWindow(Function(f) New Integer() {f.LRMeter.panelLeftMeter.Width \ 2, f.LRMeter.panelRightMeter.Width \ 4})
            ' The meter updates on a timer, so the widths are polled before the assert; WaitFor
            ' gives up quietly, and the assert is what fails.
            WaitFor(Function(f) f.LRMeter.lblLeftMeter.Width = expected(0) AndAlso f.LRMeter.lblRightMeter.Width = expected(1))
            Assert.Equal(expected, BarWidths())
        Finally
            window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NoStreamEndedStreamAndMeterOffLeaveBothBarsEmpty()
        Dim window As New LRMeterWindow()
        window.MeterEnabled = True
        window.Show(Point.Empty)
        Try
            ' With no stream set, BassStream is still 0 here.
            WaitFor(Function(f) f.LRMeter.lblLeftMeter.Width = 0 AndAlso f.LRMeter.lblRightMeter.Width = 0)
            Assert.Equal({0, 0}, BarWidths())

            window.BassStream = PlayWav(16384, 16384, 1)
            ' Waiting first for a non-empty bar proves that the one-second file played; without
            ' it, the empty check after it could pass before playback began.
            WaitFor(Function(f) f.LRMeter.lblLeftMeter.Width > 0)
            WaitFor(Function(f) f.LRMeter.lblLeftMeter.Width = 0 AndAlso f.LRMeter.lblRightMeter.Width = 0)
            Assert.Equal({0, 0}, BarWidths())

            window.BassStream = PlayWav(16384, 16384, 10)
            WaitFor(Function(f) f.LRMeter.lblLeftMeter.Width > 0)
            ' No WaitFor follows, so the bars must be empty as soon as the property set returns.
            window.MeterEnabled = False
            Assert.Equal({0, 0}, BarWidths())
        Finally
            window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ColoursAndSizeSetBeforeShowOrFromAnotherThreadReachTheWindow()
        Dim window As New LRMeterWindow()
        window.BackColor = Color.Red
        window.ForeColor = Color.Lime
        window.Size = New Size(300, 50)
        window.Show(Point.Empty)
        Try
            ' BarColours lists the labels' ForeColor and then their BackColor, so BackColor Red
            ' comes first and ForeColor Lime second.
            Assert.Equal({Color.Red, Color.Red, Color.Lime, Color.Lime}, BarColours())
            Assert.Equal(New Size(300, 50), OnWindow(Function(f) f.Size))

            ' The setter runs on a thread that is neither the test's nor the window's, and it is
            ' joined before the asserts, which do not poll.
            Dim setter As New Thread(Sub()
                                         window.BackColor = Color.Blue
                                         window.ForeColor = Color.Yellow
                                         window.Size = New Size(320, 40)
                                     End Sub)
            setter.Start()
            setter.Join()
            Assert.Equal({Color.Blue, Color.Blue, Color.Yellow, Color.Yellow}, BarColours())
            Assert.Equal(New Size(320, 40), OnWindow(Function(f) f.Size))
        Finally
            window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PanelResizeKeepsTheBarTwoPixelsDownAndFourShorter()
        Dim window As New LRMeterWindow()
        window.Show(Point.Empty)
        Try
            ' Nothing was set before Show, so this is the designer's interval that RunWindow
            ' copied in, not the proxy's 0.
            Assert.Equal(30, OnWindow(Function(f) f.LRMeter.RefreshInterval))
            window.Size = New Size(200, 60)
            Dim layout = OnWindow(Function(f) New Integer() {
                f.LRMeter.lblLeftMeter.Top, f.LRMeter.panelLeftMeter.Height - f.LRMeter.lblLeftMeter.Height,
                f.LRMeter.lblRightMeter.Top, f.LRMeter.panelRightMeter.Height - f.LRMeter.lblRightMeter.Height})
            Assert.Equal({2, 4, 2, 4}, layout)
        Finally
            window.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes a stereo 16-bit WAV of the given length whose samples alternate in sign at the two
    ''' levels, and plays it.
    ''' </summary>
    Private Shared Function PlayWav(ByVal left As Short, ByVal right As Short, ByVal seconds As Integer) As Integer
        Const Rate As Integer = 8000
        ' For 10 seconds, this gives 80000 frames of 4 bytes each (two 16-bit channels): 320000
        ' data bytes and a RIFF size of 36 + 320000.
        Dim Frames As Integer = Rate * seconds
        Dim path = IO.Path.GetTempFileName()
        Using writer As New BinaryWriter(File.Create(path))
            writer.Write("RIFF".ToCharArray())
            writer.Write(36 + Frames * 4)
            writer.Write("WAVEfmt ".ToCharArray())
            ' This writes the PCM fmt chunk: its size 16, format 1, two channels, then the rate,
            ' the byte rate at 4 bytes a frame, the block align of 4 and 16 bits.
            writer.Write(16)
            writer.Write(CShort(1))
            writer.Write(CShort(2))
            writer.Write(Rate)
            writer.Write(Rate * 4)
            writer.Write(CShort(4))
            writer.Write(CShort(16))
            writer.Write("data".ToCharArray())
            writer.Write(Frames * 4)
            For i = 0 To Frames - 1
                ' Alternating the sign makes each channel swing between plus and minus its level
                ' on every frame.
                Dim sign = If(i Mod 2 = 0, 1, -1)
                writer.Write(CShort(sign * left))
                writer.Write(CShort(sign * right))
            Next
        End Using
        Bass.BASS_Init(-1, 44100, BASSInit.BASS_DEVICE_DEFAULT, IntPtr.Zero)
        Dim stream = Bass.BASS_StreamCreateFile(path, 0, 0, BASSFlag.BASS_DEFAULT)
        File.Delete(path)
        Bass.BASS_ChannelPlay(stream, False)
        Return stream
    End Function

    Private Shared Function OnWindow(Of T)(ByVal read As Func(Of HostForm, T)) As T
        ' Single throws unless exactly one HostForm is open, which is why every test closes its
        ' window in Finally.
        Dim form = Application.OpenForms.OfType(Of HostForm)().Single()
        ' Invoke runs read on the form's UI thread with the form as its argument, and it returns
        ' the result boxed.
        Return CType(form.Invoke(read, form), T)
    End Function

    Private Shared Function BarColours() As Color()
        Return OnWindow(Function(f) New Color() {
            f.LRMeter.lblLeftMeter.ForeColor, f.LRMeter.lblRightMeter.ForeColor,
            f.LRMeter.lblLeftMeter.BackColor, f.LRMeter.lblRightMeter.BackColor})
    End Function

    Private Shared Function BarWidths() As Integer()
        Return OnWindow(Function(f) New Integer() {f.LRMeter.lblLeftMeter.Width, f.LRMeter.lblRightMeter.Width})
    End Function

    Private Shared Sub WaitFor(ByVal condition As Func(Of HostForm, Boolean))
        ' Polls every 20 ms for at most five seconds.
        Dim deadline = DateTime.Now.AddSeconds(5)
        While Not OnWindow(condition) AndAlso DateTime.Now < deadline
            Thread.Sleep(20)
        End While
    End Sub
End Class
