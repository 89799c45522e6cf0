using System;
using EibDevice.DPT;
using EibDevice.Helper;
using Xunit;

namespace EibDevice.Tests
{
    /// <summary>
    /// The datapoint types turn values into telegram bytes and back.
    /// </summary>
    public class DptTests
    {
        private static EibData Raw(params byte[] bytes)
        {
            return new EibData { DataBytes = bytes };
        }

        [Fact]
        public void Dpt1_switch_is_one_binary_byte()
        {
            EibData raw = new Dpt1_001_Switch().ToRawData(true);
            Assert.Equal(new byte[] { 1 }, raw.DataBytes);
            Assert.True(raw.IsBinary);
            Assert.Equal(false, new Dpt1_001_Switch().FromRawData(Raw(0)));
            Assert.Throws<EibDptException>(() => new Dpt1_1Bit().FromRawData(Raw(2)));
            Assert.Throws<EibDptException>(() => new Dpt1_1Bit().ToRawData(1));
        }

        [Fact]
        public void Dpt3_keeps_control_bit_and_step_code()
        {
            Assert.Equal(new byte[] { 0x0B }, new Dpt3_4Bit().ToRawData((byte)0x1B).DataBytes);
            Assert.Equal((byte)0x0B, new Dpt3_4Bit().FromRawData(Raw(0x0B)));
        }

        [Fact]
        public void Dpt5_is_one_unsigned_byte_and_percent_and_angle_scale_to_255()
        {
            Assert.Equal(new byte[] { 200 }, new Dpt5_1ByteUnsigned().ToRawData((byte)200).DataBytes);
            Assert.Equal((byte)200, new Dpt5_1ByteUnsigned().FromRawData(Raw(200)));
            Assert.Throws<EibDptException>(() => new Dpt5_1ByteUnsigned().ToRawData(200));

            Assert.Equal(new byte[] { 128 }, new Dpt5_001_Percent().ToRawData(50).DataBytes);
            Assert.Equal((byte)100, new Dpt5_001_Percent().FromRawData(Raw(255)));
            Assert.Equal(50.196f, (float)new Dpt5_001_Percent().FromRawData(Raw(128), 0f), 3);
            Assert.Equal(new byte[] { 128 }, new Dpt5_003_Degree().ToRawData(180).DataBytes);
            Assert.Equal(360, new Dpt5_003_Degree().FromRawData(Raw(255)));
        }

        [Fact]
        public void Dpt7_and_Dpt8_are_two_bytes_high_first()
        {
            Assert.Equal(new byte[] { 0x12, 0x34 }, new Dpt7_2ByteUnsigned().ToRawData(0x1234u).DataBytes);
            Assert.Equal(0x1234u, new Dpt7_2ByteUnsigned().FromRawData(Raw(0x12, 0x34)));
            Assert.Equal(new byte[] { 0xFF, 0xFE }, new Dpt8_2ByteSigned().ToRawData((short)-2).DataBytes);
            Assert.Equal((short)-2, new Dpt8_2ByteSigned().FromRawData(Raw(0xFF, 0xFE)));
        }

        [Theory]
        [InlineData(21.5f, 0x0C, 0x33)]
        [InlineData(-1f, 0x87, 0x9C)]
        public void Dpt9_is_the_two_byte_float(float value, byte high, byte low)
        {
            Assert.Equal(new[] { high, low }, new Dpt9_2ByteFloat().ToRawData(value).DataBytes);
            Assert.Equal(value, new Dpt9_2ByteFloat().FromRawData(Raw(high, low)));
        }

        [Fact]
        public void Dpt9_001_temperature_rejects_values_below_absolute_zero()
        {
            Assert.Throws<EibDptException>(() => new Dpt9_001_Temperature().ToRawData(-300f));
        }

        [Fact]
        public void Dpt10_Dpt12_and_Dpt13_are_big_endian_integers()
        {
            Assert.Equal(new byte[] { 0x12, 0x34, 0x56 }, new Dpt10_3ByteUnsigned().ToRawData(0x123456u).DataBytes);
            Assert.Equal(0x123456u, new Dpt10_3ByteUnsigned().FromRawData(Raw(0x12, 0x34, 0x56)));
            Assert.Equal(new byte[] { 0xDE, 0xAD, 0xBE, 0xEF }, new Dpt12_4ByteUnsigned().ToRawData(0xDEADBEEFu).DataBytes);
            Assert.Equal(0xDEADBEEFu, new Dpt12_4ByteUnsigned().FromRawData(Raw(0xDE, 0xAD, 0xBE, 0xEF)));
            Assert.Equal(new byte[] { 0xFF, 0xFF, 0xFF, 0xFB }, new Dpt13_4ByteSigned().ToRawData(-5).DataBytes);
            Assert.Equal(-5, new Dpt13_4ByteSigned().FromRawData(Raw(0xFF, 0xFF, 0xFF, 0xFB)));
        }

        [Fact]
        public void A_telegram_decodes_the_same_for_a_second_sensor()
        {
            EibData raw = Raw(0x00, 0x00, 0x01, 0x2C);
            Assert.Equal(300u, new Dpt12_4ByteUnsigned().FromRawData(raw));
            Assert.Equal(300u, new Dpt12_4ByteUnsigned().FromRawData(raw));
        }

        [Fact]
        public void Dpt9_writes_a_tiny_negative_value_as_zero()
        {
            EibData raw = new Dpt9_2ByteFloat().ToRawData(-0.005f);
            Assert.Equal(0f, new Dpt9_2ByteFloat().FromRawData(raw));
        }

        [Fact]
        public void Dpt14_is_the_ieee_float_high_byte_first()
        {
            Assert.Equal(new byte[] { 0x3F, 0xC0, 0, 0 }, new Dpt14_4ByteFloat().ToRawData(1.5f).DataBytes);
            Assert.Equal(1.5f, new Dpt14_4ByteFloat().FromRawData(Raw(0x3F, 0xC0, 0, 0)));
        }

        [Fact]
        public void Dpt16_is_ascii_padded_to_14_bytes()
        {
            EibData raw = new Dpt16_14ByteString().ToRawData("Hello");
            Assert.Equal(14, raw.DataBytes.Length);
            Assert.Equal("Hello", new Dpt16_14ByteString().FromRawData(raw));
            Assert.Throws<EibDptException>(() => new Dpt16_14ByteString().ToRawData("fifteen chars!!"));
        }

        [Theory]
        [InlineData("1.001", typeof(Dpt1_001_Switch))]
        [InlineData("1.008", typeof(Dpt1_1Bit))]
        [InlineData("DPST-9-1", typeof(Dpt9_001_Temperature))]
        [InlineData("5.004", typeof(Dpt5_004_PercentU8))]
        [InlineData("9", typeof(Dpt9_2ByteFloat))]
        public void Factory_picks_the_converter_by_main_and_sub_type(string dpt, Type expected)
        {
            Assert.IsType(expected, DptFactory.GetDptClass(dpt));
        }

        [Fact]
        public void Factory_throws_for_an_unknown_main_type()
        {
            Assert.Throws<EibDptException>(() => DptFactory.GetDptClass("7.001"));
        }
    }
}
