using System;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using Xunit;

namespace GarsaVex.Tests
{
    /// <summary>
    /// The controller's telegrams: a 7-byte header (sync FE FF, type, length over the whole
    /// telegram, number) and the payload, as the gateway writes and reads them.
    /// </summary>
    public class TelegramTests
    {
        [Fact]
        public void Address_text_and_controller_number_convert_both_ways()
        {
            // relay card (R = 8 outputs, card type 0x0d in bits 57-52), card 2, output 3 = device 11
            var address = new GalraTorAddress().Parse("R.02.03");
            Assert.Equal((0x0dUL << 52) | 11, address.GetOblerioAddress());
            Assert.Equal("R.02.03", new GalraTorAddress().Parse(address.GetOblerioAddress()).GetAltaVioAddress());

            address.SetGatewayNumberInOblerioAddress(5);
            Assert.Equal(5u, address.GetGatewayNumber());
            address.RemoveGatewayNumber();
            Assert.Equal(new GalraTorAddress().Parse("R.02.03"), address);
        }

        [Fact]
        public void Sixteen_output_card_numbers_all_its_channels()
        {
            // S = 16 outputs: output 9 of card 1 is device 9, output 1 of card 2 is device 17
            Assert.Equal("S.01.09", new GalraTorAddress().Parse(new GalraTorAddress().Parse("S.01.09").GetOblerioAddress()).GetAltaVioAddress());
            Assert.Equal((0x0eUL << 52) | 17, new GalraTorAddress().Parse("S.02.01").GetOblerioAddress());
        }

        [Fact]
        public void Actor_event_is_written_and_read_back()
        {
            var address = new GalraTorAddress().Parse("R.01.01");
            byte[] bytes = new OblerioActorEvent(address, EFunktionEvent.Toggle, 1).ToByteArray();

            Assert.Equal(new byte[] { 0xFE, 0xFF, (byte)ETypTelegram.AktorenEventFromOblerio, 20, 0 }, new ArraySegment<byte>(bytes, 0, 5));
            Assert.Equal(new byte[] { (byte)EFunktionEvent.Toggle, 1, 0, 0, 0 }, new ArraySegment<byte>(bytes, 15, 5));

            var read = Assert.IsType<OblerioActorEvent>(OblerioDataFactory.CreateTcpData(bytes));
            Assert.Equal(address, read.Address);
            Assert.Equal(EFunktionEvent.Toggle, read.Function);
            Assert.Equal(1, read.EventData1);
        }

        [Fact]
        public void Config_function_word_is_big_endian_with_the_get_flag_on_top()
        {
            var address = new GalraTorAddress().Parse("D.01.01");
            byte[] bytes = new OblerioConfig(address, false, EConfigFunction.ShutterSafetyPosition, 7).ToByteArray();

            Assert.Equal((byte)ETypTelegram.ConfigToOblerio, bytes[2]);
            Assert.Equal(new byte[] { 0x81, 0x36, 7, 0, 0, 0 }, new ArraySegment<byte>(bytes, 15, 6));

            bytes[2] = (byte)ETypTelegram.ConfigFromOblerio;
            var read = Assert.IsType<OblerioConfig>(OblerioDataFactory.CreateTcpData(bytes));
            Assert.True(read.IsGet);
            Assert.Equal(EConfigFunction.ShutterSafetyPosition, read.ConfigFunction);
            Assert.Equal(7, read.EventDataAsInt);
        }

        [Fact]
        public void Debug_message_length_follows_a_changed_text()
        {
            var message = new OblerioDebugMessage(ETypDebComPrio.Error, ETypDebComArea.System, "short");
            Assert.Equal(7 + 5 + 5, message.PacketLength);

            message.DebugMessage = "a longer text";
            byte[] bytes = message.ToByteArray();
            Assert.Equal(bytes.Length, bytes[3]);
            Assert.Equal("a longer text", Assert.IsType<OblerioDebugMessage>(OblerioDataFactory.CreateTcpData(bytes)).DebugMessage);
        }

        [Fact]
        public void Unknown_codes_read_as_Unbekannt_and_a_wrong_length_is_refused()
        {
            byte[] bytes = new OblerioActorEvent(new GalraTorAddress().Parse("R.01.01"), EFunktionEvent.Ein).ToByteArray();
            bytes[15] = 0xEE;
            Assert.Equal(EFunktionEvent.Unbekannt, ((OblerioActorEvent)OblerioDataFactory.CreateTcpData(bytes)).Function);

            bytes[3] = 21;
            Assert.Throws<OblerioException>(() => OblerioDataFactory.CreateTcpData(bytes));
        }
    }
}
