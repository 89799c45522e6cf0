using System;
using System.Collections.Generic;
using System.Linq;
using Interface_EnOcean.DataStructure;
using Interface_EnOcean.DataStructure.ADT;
using Interface_EnOcean.DataStructure.Ptm;
using Interface_EnOcean.DataStructure.STM1Byte;
using Interface_EnOcean.DataStructure.STM4Byte;
using Interface_EnOcean.DataStructure.UTE;
using Interface_EnOcean.DataStructure.VLD;
using Xunit;

namespace Interface_EnOcean.Tests
{
    /// <summary>
    /// Packets as the receive path reads them (EnOceanFactory) and as the senders build them
    /// (EnOceanEEP). Frames are written out in hex; their CRC8s were worked out apart from the code.
    /// </summary>
    public class PacketTests
    {
        private const string Esp3Device = "ENOCEAN_3_ESPDEVICE";
        private const string Esp2Device = "ENOCEAN_2_ESPDEVICE";

        private static byte[] Hex(string hex)
        {
            return hex.Split(' ').Select(h => Convert.ToByte(h, 16)).ToArray();
        }

        private static string Hex(byte[] bytes)
        {
            return EnOceanPacketEsp3.ConvertBytesToString(bytes, true);
        }

        [Theory]
        [InlineData("55 00 07 07 01 7A F6 30 01 81 A2 B3 30 01 FF FF FF FF 2D 00 63", typeof(EnOceanSwitchModule))]
        [InlineData("55 00 07 07 01 7A F6 F0 01 81 A2 B3 20 01 FF FF FF FF 2D 00 5E", typeof(EnOceanSecuSignalFenstergriff))]
        [InlineData("55 00 07 07 01 7A D5 09 01 81 A2 B3 00 01 FF FF FF FF 2D 00 4F", typeof(EnOceanSTM1ByteSensor))]
        [InlineData("55 00 0A 07 01 EB A5 08 28 46 80 01 81 A2 B3 00 01 FF FF FF FF 2D 00 98", typeof(EnOceanSTM4ByteSensor))]
        [InlineData("55 00 09 07 01 56 D2 04 60 E4 01 81 A2 B3 00 01 FF FF FF FF 2D 00 9B", typeof(EnOceanVLDTelegram))]
        [InlineData("55 00 0D 07 01 FD D4 91 FF FF 07 01 01 D2 01 81 A2 B3 00 01 FF FF FF FF 2D 00 B1", typeof(EnOceanUTETelegram))]
        [InlineData("55 00 08 07 01 3D A6 D2 01 01 81 A2 B3 00 01 FF FF FF FF 2D 00 32", typeof(EnOceanADTTelegram))]
        [InlineData("55 00 01 00 02 65 00 00", typeof(EnOceanMessageTelegram))]
        public void ReceivedEsp3FramesBecomeTheirTelegramKind(string frame, Type expected)
        {
            EnOceanPacketEsp3 telegram = new EnOceanFactory(Esp3Device).CreateStructure(Hex(frame));

            Assert.IsType(expected, telegram);
            EnOceanRadioTelegram radio = telegram as EnOceanRadioTelegram;
            if (radio != null)
            {
                Assert.Equal("0181A2B3", radio.GetSensorAddress());
                Assert.Equal(45, radio.SignalStrength);
            }
        }

        [Fact]
        public void ReceivedTelegramsCarryTheirValues()
        {
            EnOceanFactory factory = new EnOceanFactory(Esp3Device);

            EnOceanSTM4ByteSensor teachIn = (EnOceanSTM4ByteSensor)factory.CreateStructure(Hex("55 00 0A 07 01 EB A5 08 28 46 80 01 81 A2 B3 00 01 FF FF FF FF 2D 00 98"));
            Assert.True(teachIn.IsTeachInTelegram && teachIn.HasEEP);
            Assert.Equal(new[] { 0x02, 0x05, 0x046 }, new[] { teachIn.EEPFunc, teachIn.EEPType, teachIn.Manufacturer });

            EnOceanSecuSignalFenstergriff handle = (EnOceanSecuSignalFenstergriff)factory.CreateStructure(Hex("55 00 07 07 01 7A F6 F0 01 81 A2 B3 20 01 FF FF FF FF 2D 00 5E"));
            Assert.True(handle.HasNoContact);

            EnOceanMessageTelegram response = (EnOceanMessageTelegram)factory.CreateStructure(Hex("55 00 01 00 02 65 00 00"));
            Assert.True(response.IsSimpleAck);
        }

        [Theory]
        [InlineData("55 00 07 07 01 7B F6 30 01 81 A2 B3 30 01 FF FF FF FF 2D 00 63")]
        [InlineData("55 00 07 07 01 7A F6 30 01 81 A2 B3 30 01 FF FF FF FF 2D 00 64")]
        [InlineData("55 00 07 07 01 7A F6 30 01 81")]
        [InlineData("A5 5A 0B 05 30 00 00 00 01 81 A2 B3 30 48")]
        public void DamagedPacketsAreRefused(string frame)
        {
            EnOceanFactory factory = new EnOceanFactory(frame.StartsWith("55") ? Esp3Device : Esp2Device);

            Assert.Throws<EnOceanException>(() => factory.CreateStructure(Hex(frame)));
        }

        [Fact]
        public void StructureCheckKeepsOnlyPacketStarts()
        {
            EnOceanFactory esp3 = new EnOceanFactory(Esp3Device);
            EnOceanFactory esp2 = new EnOceanFactory(Esp2Device);

            Assert.True(esp3.CheckStructure(new List<byte> { 0x55 }));
            Assert.False(esp3.CheckStructure(new List<byte> { 0xA5 }));
            Assert.True(esp2.CheckStructure(new List<byte> { 0xA5, 0x5A }));
            Assert.True(esp2.CheckStructure(new List<byte> { 0xA5, 0x5B }));
            Assert.False(esp2.CheckStructure(new List<byte> { 0xA5, 0x55 }));
        }

        [Fact]
        public void Esp2FramesAreReadAndWrittenAsEsp2()
        {
            EnOceanPacketEsp3 telegram = new EnOceanFactory(Esp2Device).CreateStructure(Hex("A5 5A 0B 05 30 00 00 00 01 81 A2 B3 30 47"));

            EnOceanSwitchModule rocker = Assert.IsType<EnOceanSwitchModule>(telegram);
            Assert.Equal("0181A2B3", rocker.Address);
            Assert.Equal(0x30, rocker.DataByte3);
            Assert.Equal("A5 5A 6B 05 30 00 00 00 01 81 A2 B3 30 A7", Hex(EnOceanEEP.CreateTelegramSwitching("RPS", "0181A2B3", true).ToByteArray(true)));
        }

        [Fact]
        public void CommandsAreFramedWithBothChecksums()
        {
            Assert.Equal("55 00 01 00 05 70 03 09", Hex(EnOceanCommandTelegram.CreateReadVersion().ToByteArray()));
        }

        [Fact]
        public void SentTelegramsReadBackAsTheirKind()
        {
            EnOceanFactory factory = new EnOceanFactory(Esp3Device);

            EnOceanRadioTelegram rocker = EnOceanEEP.CreateTelegramSwitching("RPS", "0181A2B3", false);
            Assert.Equal("55 00 07 07 01 7A F6 10 01 81 A2 B3 30 03 FF FF FF FF FF 00 B4", Hex(rocker.ToByteArray()));

            EnOceanSTM4ByteSensor dim = (EnOceanSTM4ByteSensor)factory.CreateStructure(EnOceanEEP.CreateTelegramDimming("4BS", "0181A2B3", 80, 125).Single());
            Assert.Equal("02 50 40 0B", dim.DataBytesAsStringWithSpace);

            IList<EnOceanRadioTelegram> vld = EnOceanEEP.CreateTelegramDimming("VLD", "0181A2B3", 60, 125);
            Assert.Equal(new[] { "02 00 00 08", "01 20 3C" }, vld.Select(t => ((EnOceanVLDTelegram)factory.CreateStructure(t)).DataBytesAsStringWithSpace));

            EnOceanUTETelegram teachIn = (EnOceanUTETelegram)factory.CreateStructure(EnOceanEEP.CreateTeachInTelegramShutter("0181A2B3", "UTE"));
            Assert.Equal("80 FF FF 07 00 05 D2", teachIn.DataBytesAsStringWithSpace);
        }
    }
}
