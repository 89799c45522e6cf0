using Xunit;

namespace ChallengerNET.Tests
{
    public class Visi2HelperTests
    {
        [Fact]
        public void ControlIdsKeepOnlyLettersAndDigits()
        {
            Assert.Equal("Livingroom1", Visi2Helper.GetStringWithoutSpecialChars("Living room 1"));
        }
    }
}
