// Stand-in for Bass.Net, the .NET wrapper of the BASS audio library, which no package registry
// here serves. It is a device stand-in: it plays no sound. It reads 16-bit PCM WAV files, runs
// each played stream on a clock, and computes the channel levels from the samples, with only the
// members that PrivitraLRMeters and its example call. Replace it with the real Bass.Net.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Text;

namespace Un4seen.Bass
{
    [Flags]
    public enum BASSInit
    {
        BASS_DEVICE_DEFAULT = 0,
    }

    [Flags]
    public enum BASSFlag
    {
        BASS_DEFAULT = 0,
    }

    public static class BassNet
    {
        /// <summary>
        /// Refuses every key: nothing counts as registered here, and nothing is shown.
        /// </summary>
        public static void Registration(string eMail, string registrationKey)
        {
        }
    }

    public static class Utils
    {
        public static int LowWord32(int dWord)
        {
            return dWord & 0xFFFF;
        }

        public static int HighWord32(int dWord)
        {
            return (int)((uint)dWord >> 16);
        }
    }

    public static class Bass
    {
        private const double LevelWindowSeconds = 0.02;

        private static readonly Dictionary<int, WavStream> streams = new Dictionary<int, WavStream>();
        private static int lastHandle;

        public static bool BASS_Init(int device, int freq, BASSInit flags, IntPtr win)
        {
            return true;
        }

        /// <summary>
        /// Reads a 16-bit PCM WAV file, mono or stereo, from offset for length bytes (0: to the
        /// end) and returns a new stream handle, or 0 when the file can't be read as one.
        /// </summary>
        public static int BASS_StreamCreateFile(string file, long offset, long length, BASSFlag flags)
        {
            WavStream stream;
            try
            {
                byte[] bytes = File.ReadAllBytes(file);
                long count = length == 0 ? bytes.Length - offset : length;
                stream = WavStream.FromWav(new BinaryReader(new MemoryStream(bytes, (int)offset, (int)count)));
            }
            catch (Exception e) when (e is IOException || e is UnauthorizedAccessException || e is ArgumentException)
            {
                return 0;
            }
            if (stream == null)
            {
                return 0;
            }
            lock (streams)
            {
                streams.Add(++lastHandle, stream);
                return lastHandle;
            }
        }

        /// <summary>
        /// Starts the stream's clock; restart, or a stream not played before, starts it from the
        /// beginning.
        /// </summary>
        public static bool BASS_ChannelPlay(int handle, bool restart)
        {
            lock (streams)
            {
                WavStream stream;
                if (!streams.TryGetValue(handle, out stream))
                {
                    return false;
                }
                if (restart || !stream.Clock.IsRunning)
                {
                    stream.Clock.Restart();
                }
                return true;
            }
        }

        /// <summary>
        /// The peak of the last 20 ms before the playing position: left in the low word, right in
        /// the high word, each 0 to 32768; a mono level is in both. -1 for an unknown handle or a
        /// stream that is not playing, also once it has ended.
        /// </summary>
        public static int BASS_ChannelGetLevel(int handle)
        {
            WavStream stream;
            lock (streams)
            {
                if (!streams.TryGetValue(handle, out stream) || !stream.Clock.IsRunning)
                {
                    return -1;
                }
            }
            long position = (long)(stream.Clock.Elapsed.TotalSeconds * stream.SampleRate);
            if (position >= stream.Frames)
            {
                return -1;
            }
            long start = Math.Max(0, position - (long)(LevelWindowSeconds * stream.SampleRate));
            int left = 0, right = 0;
            for (long frame = start; frame < position; frame++)
            {
                left = Math.Max(left, Math.Abs((int)stream.Samples[frame * stream.Channels]));
                right = Math.Max(right, Math.Abs((int)stream.Samples[frame * stream.Channels + stream.Channels - 1]));
            }
            return (right << 16) | left;
        }

        private sealed class WavStream
        {
            public int Channels;
            public int SampleRate;
            public short[] Samples;
            public readonly Stopwatch Clock = new Stopwatch();

            public long Frames
            {
                get { return Samples.Length / Channels; }
            }

            /// <summary>
            /// Walks the RIFF chunks for "fmt " and "data"; null unless the format is 16-bit PCM
            /// with one or two channels.
            /// </summary>
            public static WavStream FromWav(BinaryReader reader)
            {
                string riff = Tag(reader);
                reader.ReadInt32();
                if (riff != "RIFF" || Tag(reader) != "WAVE")
                {
                    return null;
                }
                WavStream stream = new WavStream();
                short format = 0, bits = 0;
                while (reader.BaseStream.Position + 8 <= reader.BaseStream.Length)
                {
                    string tag = Tag(reader);
                    int size = reader.ReadInt32();
                    long next = reader.BaseStream.Position + size + (size & 1);
                    if (tag == "fmt ")
                    {
                        format = reader.ReadInt16();
                        stream.Channels = reader.ReadInt16();
                        stream.SampleRate = reader.ReadInt32();
                        reader.ReadInt32();
                        reader.ReadInt16();
                        bits = reader.ReadInt16();
                    }
                    else if (tag == "data")
                    {
                        int count = (int)Math.Min(size, reader.BaseStream.Length - reader.BaseStream.Position) / 2;
                        stream.Samples = new short[count];
                        Buffer.BlockCopy(reader.ReadBytes(count * 2), 0, stream.Samples, 0, count * 2);
                    }
                    reader.BaseStream.Position = next;
                }
                bool pcm16 = format == 1 && bits == 16 && (stream.Channels == 1 || stream.Channels == 2) && stream.SampleRate > 0;
                return pcm16 && stream.Samples != null ? stream : null;
            }

            private static string Tag(BinaryReader reader)
            {
                return Encoding.ASCII.GetString(reader.ReadBytes(4));
            }
        }
    }
}
