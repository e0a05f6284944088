''' <summary>
''' Plays a WAV file through BASS and shows its levels in an LRMeterWindow until Enter is pressed.
''' </summary>
Module Program
    Function Main(ByVal args As String()) As Integer
        If args.Length <> 1 Then
            Console.Error.WriteLine("usage: LRMeterExample <file.wav>")
            Return 2
        End If
        Bass.BASS_Init(-1, 44100, BASSInit.BASS_DEVICE_DEFAULT, IntPtr.Zero)
        Dim stream As Integer = Bass.BASS_StreamCreateFile(args(0), 0, 0, BASSFlag.BASS_DEFAULT)
        If stream = 0 Then
            Console.Error.WriteLine("cannot play " & args(0))
            Return 1
        End If
        Bass.BASS_ChannelPlay(stream, False)

        Dim window As New Privitra.LRMeters.LRMeterWindow()
        window.BassStream = stream
        window.MeterEnabled = True
        window.Show(New Point(100, 100))
        Console.WriteLine("Press Enter to close the meter.")
        Console.ReadLine()
        window.Close()
        Return 0
    End Function
End Module
