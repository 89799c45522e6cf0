// Stands for SpeechLib, the interop of the SAPI 5 text-to-speech COM library (SpVoice, SpFileStream),
// which can't be had here. Only the members VoipManager (233) calls. There is no speech: Speak writes
// silence into the output file stream, about as long as the text would take to say (60 ms a
// character), and Close writes it as a plain PCM WAV file in the stream's format (only
// SAFT22kHz8BitStereo, the one the program asks for).
using System;
using System.IO;
using System.Text;

namespace SpeechLib
{
    public enum SpeechAudioFormatType
    {
        SAFT22kHz8BitStereo = 21
    }

    public enum SpeechStreamFileMode
    {
        SSFMCreateForWrite = 3
    }

    public class SpAudioFormat
    {
        public SpeechAudioFormatType Type { get; set; } = SpeechAudioFormatType.SAFT22kHz8BitStereo;
    }

    public class SpFileStream
    {
        private const int SampleRate = 22050;
        private const int Channels = 2;

        private string fileName;
        private long silentBytes;

        public SpAudioFormat Format { get; set; } = new SpAudioFormat();

        public void Open(string FileName, SpeechStreamFileMode FileMode)
        {
            fileName = FileName;
            silentBytes = 0;
            File.WriteAllBytes(fileName, new byte[0]);
        }

        /// <summary>
        /// Writes the WAV file: 8-bit PCM, where silence is the byte 128.
        /// </summary>
        public void Close()
        {
            if (fileName == null)
            {
                return;
            }
            using (var writer = new BinaryWriter(File.Create(fileName), Encoding.ASCII))
            {
                writer.Write(Encoding.ASCII.GetBytes("RIFF"));
                writer.Write((int)(36 + silentBytes));
                writer.Write(Encoding.ASCII.GetBytes("WAVEfmt "));
                writer.Write(16);
                writer.Write((short)1);
                writer.Write((short)Channels);
                writer.Write(SampleRate);
                writer.Write(SampleRate * Channels);
                writer.Write((short)Channels);
                writer.Write((short)8);
                writer.Write(Encoding.ASCII.GetBytes("data"));
                writer.Write((int)silentBytes);
                var silence = new byte[silentBytes];
                for (var i = 0; i < silence.Length; i++)
                {
                    silence[i] = 128;
                }
                writer.Write(silence);
            }
            fileName = null;
        }

        internal void AddSilence(int milliseconds)
        {
            silentBytes += (long)SampleRate * Channels * milliseconds / 1000;
        }
    }

    public class SpVoice
    {
        public SpFileStream AudioOutputStream { get; set; }

        public int Speak(string Text)
        {
            if (AudioOutputStream != null)
            {
                AudioOutputStream.AddSilence(60 * (Text ?? "").Length);
            }
            return 1;
        }

        /// <summary>
        /// Speak is done at once.
        /// </summary>
        public bool WaitUntilDone(int msTimeout)
        {
            return true;
        }
    }
}
