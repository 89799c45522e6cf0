using EibDevice.Address;
using EibDevice.Helper;
using Xunit;

namespace EibDevice.Tests
{
    /// <summary>
    /// Group and individual addresses are parsed from and written as their text forms.
    /// </summary>
    public class AddressTests
    {
        [Theory]
        [InlineData("1/2/3", 2563, "1/2/3")]
        [InlineData("1_2_3", 2563, "1/2/3")]
        [InlineData("1/10", 2058, "1/10")]
        [InlineData("2563", 2563, "2563")]
        public void Group_address_parses_three_level_two_level_and_free_forms(string text, int raw, string written)
        {
            var address = new EibGroupAddress(text);
            Assert.True(address.Valid);
            Assert.Equal(raw, address.ToInt());
            Assert.Equal(written, address.ToString());
        }

        [Theory]
        [InlineData("32/0/0")]
        [InlineData("1/8/0")]
        [InlineData("1/2/256")]
        [InlineData("65536")]
        [InlineData("a/b/c")]
        public void Group_address_out_of_range_or_garbled_throws(string text)
        {
            Assert.Throws<EibGroupAddressException>(() => new EibGroupAddress(text));
        }

        [Fact]
        public void Group_addresses_of_one_value_are_equal_and_blank_is_invalid()
        {
            Assert.Equal(new EibGroupAddress("1/2/3"), new EibGroupAddress("1/515"));
            Assert.True(new EibGroupAddress("1/2/3") == new EibGroupAddress(2563));
            Assert.Equal("1_2_3", new EibGroupAddress(2563).ToStringAsCompatibleFilename());
            Assert.Equal("1/515", new EibGroupAddress(2563, EibGroupAddress.EGroupAddressType.Short).ToString());

            var blank = new EibGroupAddress("");
            Assert.False(blank.Valid);
            Assert.Equal("", blank.ToString());
            Assert.NotEqual(blank, new EibGroupAddress(""));
        }

        [Fact]
        public void Individual_address_is_area_line_device()
        {
            Assert.IsType<EibIndividualAddress>(EibAddress.Factory("1.1.5"));
            Assert.IsType<EibGroupAddress>(EibAddress.Factory("1/1/5"));
            Assert.Equal("1.1.5", new EibIndividualAddress("1.1.5").ToString());
            Assert.Throws<EibIndividualAddressException>(() => new EibIndividualAddress("16.0.0"));
        }

        [Fact]
        public void Telegram_text_reads_and_writes_type_and_bytes()
        {
            var write = new EibData(new EibGroupAddress("1/1/1"), null, "GVW-(12,0)");
            Assert.Equal(new byte[] { 12, 0 }, write.DataBytes);
            Assert.Equal("GVW-(12,0)", write.EibDptDataToString());

            var read = new EibData(new EibGroupAddress("1/1/1"), null, "GVR-1");
            Assert.Equal(EibData.eDataType.GroupValueRead, read.DataType);
            Assert.True(read.IsBinary);
            Assert.Equal("GVR-1", read.EibDptDataToString());
        }
    }
}
