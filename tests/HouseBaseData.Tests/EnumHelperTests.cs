using HouseBaseData.Enum;
using Xunit;

namespace HouseBaseData.Tests
{
    /// <summary>
    /// Panel addresses map to a menu category and the named parameter's value.
    /// </summary>
    public class EnumHelperTests
    {
        [Fact]
        public void Panel_parameter_after_another_parameter_gives_only_its_value()
        {
            var parsed = EnumHelper.ParseFromUrl("/visi2/Panels/Computer/Panel/ShowPanel.aspx?mode=1&Panel=Hall&zoom=2");

            Assert.Equal(TopLevelCategories.Panel, parsed.Key);
            Assert.Equal("Hall", parsed.Value);
        }

        [Fact]
        public void Empty_end_gives_the_rest_after_start()
        {
            Assert.Equal("Floor1", EnumHelper.GetBetween("room=Kitchen|map=Floor1", "map=", "", true, true, false));
            Assert.Equal("Kitchen", EnumHelper.GetBetween("room=Kitchen|map=Floor1", "room=", "|", true, true, false));
            Assert.Equal("X", EnumHelper.GetBetween("a&Panel=X", "Panel=", "&"));
        }
    }
}
