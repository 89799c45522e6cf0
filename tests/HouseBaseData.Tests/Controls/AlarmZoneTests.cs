using HouseBaseData.Controls.AlarmZones;
using Xunit;

namespace HouseBaseData.Tests.Controls
{
    [Collection(GlobalRootCollection.Name)]
    public class AlarmZoneTests
    {
        [Fact]
        public void A_section_is_added_once()
        {
            using (var root = new TempRoot())
            {
                GlobalParameters.HouseBaseRoot = root.Path;
                try
                {
                    // A zone as CreateNewAlarmZone leaves it: its folder with an empty Sections folder.
                    var zone = new HBAlarmZone(root.Sub("Controls", "AlarmZones", "House"));
                    zone.MakePath();
                    zone.CreateSubNode("Sections", true);

                    var section = zone.AddAlarmSection("Ground floor");

                    Assert.Equal("Ground floor", section.Description);
                    Assert.Null(zone.AddAlarmSection("Ground floor"));
                    Assert.Single(zone.Sections);
                }
                finally
                {
                    GlobalParameters.HouseBaseRoot = null;
                }
            }
        }
    }
}
