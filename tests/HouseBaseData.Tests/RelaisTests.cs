using System.Linq;
using HouseBaseData.Actors;
using Xunit;

namespace HouseBaseData.Tests
{
    public class RelaisTests
    {
        [Fact]
        public void A_room_gives_only_the_relays_placed_in_it()
        {
            using (var root = new TempRoot())
            {
                new HBNode(root.Sub("Actors", "Relais", "Lamp")).WriteText("PosRoom", "Kitchen");
                new HBNode(root.Sub("Actors", "Relais", "Fan")).WriteText("PosRoom", "Bath");

                Assert.Equal(new[] { "Lamp" }, HBRelais.FindAll(root.Path, "kitchen").Select(relais => relais.EntryName));
                Assert.Equal(2, HBRelais.FindAll(root.Path).Count);
            }
        }
    }
}
