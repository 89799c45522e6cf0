using System;
using System.Net;
using System.Runtime.InteropServices;
using BradeTix;
using Xunit;

namespace BradeTix.Tests
{
    public class SwitchMessageTests
    {
        private static T Decode<T>(byte[] frame) where T : struct
        {
            GCHandle handle = GCHandle.Alloc(frame, GCHandleType.Pinned);
            try
            {
                return (T)Marshal.PtrToStructure(handle.AddrOfPinnedObject(), typeof(T));
            }
            finally
            {
                handle.Free();
            }
        }

        [Fact]
        public void StateFrameDecodesIntoHeaderAndFlags()
        {
            // length 8, message 3, actor 0x0102, flags: display active (bit 2) and temperature valid (bit 24)
            byte[] frame = { 8, 3, 0x02, 0x01, 0x04, 0x00, 0x00, 0x01 };

            ID_STATE state = Decode<ID_STATE>(frame);

            Assert.Equal(8, state.MessageLength);
            Assert.Equal(0x0102, state.ActorID);
            Assert.Equal(ID_STATE_StateFlags.DisplayActive | ID_STATE_StateFlags.I2CTemperatureValid, state.StateFlags);
        }

        [Theory]
        [InlineData(typeof(ID_STATE), 8)]
        [InlineData(typeof(ID_AUDIO_RECORD), 32)]
        [InlineData(typeof(ID_AUDIO_PLAY_LOCAL), 16)]
        [InlineData(typeof(ID_VIDEOSTATE), 16)]
        [InlineData(typeof(XX_AUDIOSTREAM), 22)]
        public void MessagesHaveTheirWireLength(Type message, int length)
        {
            Assert.Equal(length, Marshal.SizeOf(message));
        }

        [Fact]
        public void LedByteHoldsColourLowAndBlinkModeShiftedByFour()
        {
            byte led = (byte)(ID_LED_COLOR_BLINKMODE.Green | ID_LED_COLOR_BLINKMODE.Blink_medium_2Hz);

            Assert.Equal(34, led);
            Assert.Equal(ID_LED_BLINKMODE.Blink_medium_2Hz, (ID_LED_BLINKMODE)((led >> 4) & 7));
            Assert.Equal((byte)ID_LED_COLOR_BLINKMODE.Asym_05_32, (byte)((byte)ID_LED_BLINKMODE.Asym_05_32 << 4));
        }

        [Fact]
        public void DisplayLightValuesAreTheBacklightControlBits()
        {
            Assert.Equal((uint)(ID_CONTROL_ControlFlags.LcdBacklight0 | ID_CONTROL_ControlFlags.LcdBacklight1), (uint)eDisplayLight.AlwaysOff);
            Assert.Equal((uint)ID_CONTROL_ControlFlags.LcdBacklight0, (uint)eDisplayLight.AutomaticNight);
        }

        [Theory]
        [InlineData(1, true)]
        [InlineData(2, false)]
        public void SensorReadingIsValidOnlyForFlagOneAndKeptEitherWay(byte valid, bool expected)
        {
            TemperatureChangedEventArgs e = new TemperatureChangedEventArgs(IPAddress.Loopback, valid, 21.5f);

            Assert.Equal(expected, e.Valid);
            Assert.Equal(21.5f, e.Temperature);
        }
    }
}
