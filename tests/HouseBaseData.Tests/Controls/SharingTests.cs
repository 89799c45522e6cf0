using System.IO;
using HouseBaseData.Controls.Sharing;
using Xunit;

namespace HouseBaseData.Tests.Controls
{
    [Collection(GlobalRootCollection.Name)]
    public class SharingTests
    {
        [Fact]
        public void A_share_flag_that_cannot_be_stored_is_not_taken_as_saved()
        {
            using (var root = new TempRoot())
            {
                GlobalParameters.HouseBaseRoot = root.Path;
                try
                {
                    var relay = new HBNode(root.Sub("Actors", "Relais", "Porch"));
                    relay.MakePath();
                    // A file stands where the sharing folder would be made.
                    Directory.CreateDirectory(root.Sub("Controls"));
                    File.WriteAllText(root.Sub("Controls", "Sharing"), string.Empty);

                    Assert.Throws<IOException>(() => new HBSharing(new HBRoot(root.Path)).AddOrUpdateElement("Alexa", relay, true));
                }
                finally
                {
                    GlobalParameters.HouseBaseRoot = null;
                }
            }
        }
    }
}
