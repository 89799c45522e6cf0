using System;
using Xunit;

namespace Interface_ConradRelay.Tests
{
    public class ConradRelayCardBaseStructureTests
    {
        [Fact]
        public void Packet_BuiltAndReadBack_KeepsCommandAddressDataAndChecksum()
        {
            var sent = new ConradRelayCardBaseStructure { Command = 0x03, Address = 0x01, Data = 0xFF };

            var received = new ConradRelayCardBaseStructure(sent.ToByteArray());

            Assert.Equal(new byte[] { 0x03, 0x01, 0xFF, 0xFD }, received.ToByteArray());
            Assert.Equal("03 01 FF FD", received.ToString());
        }

        [Fact]
        public void Checksum_IsXorOfTheOtherBytes_NotTheByteReceived()
        {
            var packet = new ConradRelayCardBaseStructure(new byte[] { 0x03, 0x01, 0xFF, 0x00 });

            Assert.Equal(0xFD, packet.Checksum);
            byte[] bytes = packet.ToByteArray();
            Assert.Equal(0, bytes[0] ^ bytes[1] ^ bytes[2] ^ bytes[3]);
        }

        [Fact]
        public void Packet_FromFewerThanFourBytes_Throws()
        {
            Assert.Throws<IndexOutOfRangeException>(() => new ConradRelayCardBaseStructure(new byte[] { 0x03, 0x01, 0xFF }));
        }

        [Fact]
        public void ConvertAddress_ReadsEightHexDigitsAsFourBytesInOrder()
        {
            Assert.Equal(new byte[] { 0x00, 0x03, 0x66, 0x89 }, ConradRelayCardBaseStructure.ConvertAddress("00036689"));
        }

        [Fact]
        public void ConvertAddress_BadAddress_GivesZerosForWrongLengthAndThrowsForNonHex()
        {
            Assert.Equal(new byte[4], ConradRelayCardBaseStructure.ConvertAddress("0003668"));
            Assert.Throws<FormatException>(() => ConradRelayCardBaseStructure.ConvertAddress("0003668G"));
        }
    }
}
