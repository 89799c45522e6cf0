using System;
using System.IO;
using EibDevice.Address;
using EibDevice.Helper;
using HouseBaseData;
using HouseBaseData.Log;
using Xunit;

namespace EibDevice.Tests
{
    /// <summary>
    /// The direct gateway passes raw group values between the bus and the interface's scripts.
    /// </summary>
    public class DirectGatewayTests : ILog
    {
        public void LogAction(string logText)
        {
        }

        [Fact]
        public void Queued_command_goes_out_encoded_and_a_two_byte_telegram_comes_in_signed()
        {
            string root = Path.Combine(Path.GetTempPath(), "EibDirectGatewayTests_" + Guid.NewGuid().ToString("N"));
            try
            {
                var eib = new EibInterface(root, "KNX", string.Empty, this);
                Directory.CreateDirectory(eib.HouseBasePath);
                eib.EibDirectGateway.DirectGateway.SendValue("1/2/3", "21.5", "FLO2");

                EibData telegram = Assert.Single(eib.CheckForChanges());
                Assert.Equal(new EibGroupAddress("1/2/3"), telegram.EibAddressTo);
                Assert.Equal(new byte[] { 0x0C, 0x33 }, telegram.DataBytes);

                eib.ProcessTelegram(new EibData(new EibGroupAddress("1/2/3"), null, "GVW-(255,254)"));
                Assert.Equal("-2", new HBNode(Path.Combine(eib.HouseBasePath, "DirectGateway", "Values")).ReadText("1_2_3"));
            }
            finally
            {
                if (Directory.Exists(root)) Directory.Delete(root, true);
            }
        }
    }
}
