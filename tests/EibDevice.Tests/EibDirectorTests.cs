using System;
using System.IO;
using EibDevice.Address;
using EibDevice.DPT;
using EibDevice.EibActorsAndSensorsElements;
using EibDevice.Helper;
using HouseBaseData;
using HouseBaseData.Log;
using Xunit;

namespace EibDevice.Tests
{
    /// <summary>
    /// A director's set point received from the bus and sent back to it.
    /// </summary>
    [Collection("GlobalParameters.HouseBaseRoot")]
    public class EibDirectorTests : ILog
    {
        public void LogAction(string logText)
        {
        }

        [Fact]
        public void Small_change_from_the_bus_is_not_sent_back()
        {
            string root = Path.Combine(Path.GetTempPath(), "EibDeviceTests_" + Guid.NewGuid().ToString("N"));
            GlobalParameters.HouseBaseRoot = root;
            try
            {
                var director = new EibDirector(Path.Combine(root, "Actors", "Directors", "Living"));
                director.SetLogger(this);
                director.WriteText("Address_Input", "2/1/1");
                director.WriteText("Address_Output", "2/1/2");
                director.WriteText("DataPointType", "9.001");
                director.ActValue = 21f;
                director.ProcValue = 21f;

                EibData telegram = new Dpt9_001_Temperature().ToRawData(21.05f);
                telegram.EibAddressTo = new EibGroupAddress("2/1/1");
                director.ProcessTelegram(telegram);

                Assert.Empty(director.CheckForChanges());
                Assert.Equal(21f, director.ActValue);

                telegram = new Dpt9_001_Temperature().ToRawData(22f);
                telegram.EibAddressTo = new EibGroupAddress("2/1/1");
                director.ProcessTelegram(telegram);

                Assert.Empty(director.CheckForChanges());
                Assert.Equal(22f, director.ActValue);
                Assert.Equal(22f, director.ProcValue);
            }
            finally
            {
                GlobalParameters.HouseBaseRoot = null;
                if (Directory.Exists(root))
                    Directory.Delete(root, true);
            }
        }
    }
}
