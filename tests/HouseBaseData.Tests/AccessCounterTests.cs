using System.Collections.Concurrent;
using System.IO;
using InterfacesAndClasses;
using Xunit;

namespace HouseBaseData.Tests
{
    /// <summary>
    /// Reads and writes of each property are counted per property path.
    /// </summary>
    public class AccessCounterTests
    {
        [Fact]
        public void HouseBaseNode_counts_reads_writes_and_status_checks()
        {
            using (var root = new TempRoot())
            {
                var node = new HouseBaseNode(root.Path);
                node.WriteText("Level", "1");
                node.ReadText("Level");
                node.ReadText("Level");
                node.HasFileChanged("Level");

                var entry = (HBNode.AccessCounterEntry)HouseBaseAccess.AccessCounter[Path.Combine(node.HouseBasePath, "Level")];
                Assert.Equal(1, entry.WriteAccess);
                Assert.Equal(2, entry.ReadAccess);
                Assert.Equal(1, entry.StatusAccess);
                Assert.Equal(4, entry.TotalAccess);
            }
        }

        [Fact]
        public void HBNode_counts_only_while_enabled()
        {
            using (var root = new TempRoot())
            {
                var node = new HBNode(root.Path);
                var key = Path.Combine(node.HouseBasePath, "Level");
                node.WriteText("Level", "1");
                Assert.False(HBNode.AccessCounter.ContainsKey(key));

                HBNode.AccessCounterEnabled = true;
                try
                {
                    node.ReadText("Level");
                    node.WriteText("Level", "2");
                }
                finally
                {
                    HBNode.AccessCounterEnabled = false;
                }

                Assert.Equal(1, HBNode.AccessCounter[key].ReadAccess);
                Assert.Equal(1, HBNode.AccessCounter[key].WriteAccess);
            }
        }
    }
}
