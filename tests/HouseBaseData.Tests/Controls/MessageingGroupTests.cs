using System.Linq;
using HouseBaseData.Controls.Messaging;
using Xunit;

namespace HouseBaseData.Tests.Controls
{
    [Collection(GlobalRootCollection.Name)]
    public class MessageingGroupTests
    {
        [Theory]
        [InlineData("Alert", HBMessageingGroup.MessageType.LOCAL)]
        [InlineData("anna@example.org", HBMessageingGroup.MessageType.MAIL)]
        [InlineData("+49 170 1234567", HBMessageingGroup.MessageType.SMS)]
        [InlineData("anna@example", HBMessageingGroup.MessageType.NONE)]
        [InlineData("", HBMessageingGroup.MessageType.NONE)]
        public void A_recipient_is_classified_by_its_text(string text, HBMessageingGroup.MessageType expected)
        {
            Assert.Equal(expected, HBMessageingGroup.DetermineMessageType(text));
        }

        [Fact]
        public void A_member_is_added_once_and_removed()
        {
            using (var root = new TempRoot())
            {
                GlobalParameters.HouseBaseRoot = root.Path;
                try
                {
                    var group = new HBMessageingGroup().Add("Family & Friends");

                    Assert.Equal("Family_und_Friends", group.EntryName);
                    Assert.True(group.AddMember("anna@example.org"));
                    Assert.False(group.AddMember("ANNA@example.org"));
                    Assert.False(group.AddMember("no address"));
                    Assert.True(group.AddTypeMember("+49 170 1234567", "phone"));
                    group.RemoveMember("anna@example.org");

                    var member = Assert.Single(group.Members);
                    Assert.Equal("phone", member.Key);
                    Assert.Equal("Family & Friends", HBMessageingGroup.FindAll().Single().DisplayName);
                }
                finally
                {
                    GlobalParameters.HouseBaseRoot = null;
                }
            }
        }
    }
}
