using System;
using Knx.cEMI;
using Knx.EibnetIp.Types;
using Xunit;

namespace Knx.Tests
{
    public class KnxTests
    {
        // L_Data.ind, no additional info, standard frame, low priority, from 1.1.5 to group 1/1/1,
        // group value write 1.
        private static readonly byte[] LDataInd = { 0x29, 0x00, 0xBC, 0xE0, 0x11, 0x05, 0x09, 0x01, 0x01, 0x00, 0x81 };

        private static byte[] Hex(string s)
        {
            string[] parts = s.Split(' ');
            byte[] bytes = new byte[parts.Length];
            for (int i = 0; i < parts.Length; i++)
                bytes[i] = Convert.ToByte(parts[i], 16);
            return bytes;
        }

        [Fact]
        public void CEmiTelegram_FromBytes_ReadsServiceInformationAndGivesBytesBack()
        {
            var tel = new cEmiTelegram(LDataInd);

            Assert.Equal(cEmiTelegram.cEmiService.LDataInd, tel.Service);
            Assert.Equal(cEmiTelegram.CControlField1.eFrameType.Standard, tel.Ctrl1.FrameType);
            Assert.Equal(cEmiTelegram.CControlField1.ePriority.Low, tel.Ctrl1.Priority);
            Assert.Equal(cEmiTelegram.CControlField2.eAddressType.Group, tel.Ctrl2.AddressType);
            Assert.Equal(6, tel.Ctrl2.HopCount);
            Assert.Equal(0x1105, tel.SA);
            Assert.Equal(0x0901, tel.DA);
            Assert.Equal(1, tel.L);
            Assert.Equal(LDataInd, tel.Data);
        }

        [Fact]
        public void Copy_ReadsAndWritesAtTheGivenIndexes()
        {
            byte[] dst = new byte[7];

            cEmiTelegram.Copy(Hex("00 01 02 03 04 05 06"), 1, dst, 2, 5);

            Assert.Equal(Hex("00 00 01 02 03 04 05"), dst);
        }

        [Fact]
        public void AddWordToAdditionalInfo_ShiftsServiceInformationBehindIt()
        {
            var tel = new cEmiTelegram(LDataInd);

            tel.AddWordToAdditionalInfo(AdditionalInformation.ID.TimestampRelative, 0x1234);

            Assert.Equal(4, tel.AddIL);
            Assert.Equal(new byte[] { 0x12, 0x34 }, AdditionalInformation.GetTimestampRelative(tel.Data));
            Assert.Equal(0x1105, tel.SA);
            Assert.Equal(0x0901, tel.DA);
        }

        [Fact]
        public void Emi2Conversion_GoesToEmi2AndBack()
        {
            var tel = new cEmiTelegram(LDataInd);

            byte[] emi2 = tel.GetEmi2Frame();
            Assert.Equal(Hex("09 29 BC 11 05 09 01 E1 00 81"), emi2);

            var back = new cEmiTelegram();
            back.InitializeFromEmi2Frame(emi2);
            Assert.Equal(LDataInd, back.Data);
        }

        [Fact]
        public void GetEmi2Frame_RejectsUnknownAndUnsupportedMessageCodes()
        {
            var unknown = new cEmiTelegram(LDataInd) { MC = 0x00 };
            Assert.Throws<EnumOutOfRangeException>(() => unknown.GetEmi2Frame());

            var propRead = new cEmiTelegram(LDataInd) { Service = cEmiTelegram.cEmiService.MPropReadReq };
            var ex = Assert.Throws<CEmiConversionException>(() => propRead.GetEmi2Frame());
            Assert.IsType<CEmiConversionException>(ex.InnerException);
        }

        [Fact]
        public void TunnelingRequest_FromBytes_ReadsHeaderAndCEmiAndGivesBytesBack()
        {
            byte[] packet = Hex("06 10 04 20 00 15 04 07 03 00 29 00 BC E0 11 05 09 01 01 00 81");

            var req = new CTunnelingRequest(packet);

            Assert.Equal(SvcType.ServiceTypeTunnelingRequest, req.Header.ServiceType);
            Assert.Equal(21, req.Header.TotalLength);
            Assert.Equal(7, req.Body.ConnectionHeader.CommunicationChannelId);
            Assert.Equal(3, req.Body.ConnectionHeader.SequenceCounter.Value);
            Assert.Equal(LDataInd, req.Body.cEmiData.cEmiTel.Data);
            Assert.Equal(packet, req.ToProtocolRep());
        }

        [Fact]
        public void CompareDataTo_WithAdditionalInfo_SeesTheLastPayloadByte()
        {
            // group value write of two bytes, 12 34
            var tel = new cEmiTelegram(Hex("29 00 BC E0 11 05 09 01 03 00 80 12 34"));
            tel.AddWordToAdditionalInfo(AdditionalInformation.ID.TimestampRelative, 0x1234);
            var other = (cEmiTelegram)tel.Clone();
            other.Data[other.Data.Length - 1] = 0x80;

            Assert.Equal(-1, tel.CompareDataTo(other));
        }

        [Fact]
        public void RoutingLostMessage_BuiltAndFilled_GivesItsBytes()
        {
            var lost = new CRoutingLostMessage();
            lost.Body.LostMessageInfo.LostMessageCount = 5;

            Assert.Equal(Hex("06 10 05 31 00 0A 04 00 00 05"), lost.ToProtocolRep());
        }

        [Fact]
        public void TunnelingRequest_FromOtherGenericMessage_Throws()
        {
            var ack = new CEibnetIpMsg(Hex("06 10 04 21 00 0A 04 07 03 00"));

            Assert.Throws<ApplicationException>(() => new CTunnelingRequest(ack));
        }

        [Theory]
        [InlineData("06 20 04 20 00 0A 04 07 03 00")] // EIBnet/IP version 2.0 is not supported
        [InlineData("06 10 04 99 00 0A 04 07 03 00")] // service type not in SvcType
        [InlineData("06 10 04 20 00 08 04 07")]       // connection header cut short
        public void MsgInitialize_RejectsMalformedPackets(string packet)
        {
            Assert.Throws<ApplicationException>(() => new CEibnetIpMsg(Hex(packet)));
        }

        [Fact]
        public void ServiceFamilyInitialize_RejectsUnknownFamilyId()
        {
            var family = new CServiceFamily();

            var ex = Assert.Throws<EnumOutOfRangeException>(() => family.Initialize(Hex("09 01")));
            Assert.Equal(9, ex.Value);
        }
    }
}
