using System.IO;
using HouseBaseData.Controls.ReadyToAssign;
using HouseBaseData.Enum;
using Xunit;

namespace HouseBaseData.Tests.Controls
{
    [Collection(GlobalRootCollection.Name)]
    public class ReadyToAssignTests
    {
        [Fact]
        public void A_device_is_refused_while_its_interface_is_missing()
        {
            using (var root = new TempRoot())
            {
                GlobalParameters.HouseBaseRoot = root.Path;
                try
                {
                    var queue = new HBReadyToAssignQueue(root.Sub("Controls", "ReadyToAssign"), root.Path, "bus1");
                    var title = new DisplayStringWithResourcesData { Message = "Lamp" };

                    Assert.Throws<DirectoryNotFoundException>(() => queue.CreateOrMergeNewDeviceInQueue(
                        null, "1.2.7", "bus1", title, title, "Eib", "Relais", "", HouseBaseType.Relais, "tmi-relais-on"));
                    Assert.Empty(Directory.GetDirectories(queue.NewDeviceQueuePath));

                    Directory.CreateDirectory(root.Sub("Interface", "bus1"));
                    var device = queue.CreateOrMergeNewDeviceInQueue(
                        null, "1.2.7", "bus1", title, title, "Eib", "Relais", "", HouseBaseType.Relais, "tmi-relais-on");

                    Assert.Equal("bus1", device.Interface);
                    Assert.Single(Directory.GetDirectories(queue.NewDeviceQueuePath));
                }
                finally
                {
                    GlobalParameters.HouseBaseRoot = null;
                }
            }
        }

        [Fact]
        public void A_device_just_queued_counts_as_new_within_a_day()
        {
            using (var root = new TempRoot())
            {
                GlobalParameters.HouseBaseRoot = root.Path;
                try
                {
                    Directory.CreateDirectory(root.Sub("Interface", "bus1"));
                    var queue = new HBReadyToAssignQueue(root.Sub("Controls", "ReadyToAssign"), root.Path, "bus1");
                    var title = new DisplayStringWithResourcesData { Message = "Lamp" };

                    queue.CreateOrMergeNewDeviceInQueue(
                        null, "1.2.7", "bus1", title, title, "Eib", "Relais", "", HouseBaseType.Relais, "tmi-relais-on");

                    Assert.True(queue.HasNewDevices(1));
                }
                finally
                {
                    GlobalParameters.HouseBaseRoot = null;
                }
            }
        }
    }
}
