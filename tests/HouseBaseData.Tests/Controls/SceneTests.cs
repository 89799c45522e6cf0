using System;
using System.Linq;
using HouseBaseData.Controls;
using Xunit;

namespace HouseBaseData.Tests.Controls
{
    [Collection(GlobalRootCollection.Name)]
    public class SceneTests
    {
        [Fact]
        public void Dimmer_values_list_only_existing_dimmers_clamped_to_255()
        {
            using (var root = new TempRoot())
            {
                GlobalParameters.HouseBaseRoot = root.Path;
                try
                {
                    new HBNode(root.Sub("Actors", "Dimmer", "Lamp")).MakePath();
                    var scene = new HBScene(root.Sub("Controls", "Scenes", "Evening"));
                    scene.WriteText("DimmerValues", "Lamp=300" + Environment.NewLine + "Gone=10");

                    var entry = Assert.Single(scene.DimmerScenes);
                    Assert.Equal("Lamp", entry.Name);
                    Assert.Equal(255, entry.Value);
                }
                finally
                {
                    GlobalParameters.HouseBaseRoot = null;
                }
            }
        }

        [Fact]
        public void Removing_a_dimmer_keeps_a_dimmer_whose_name_ends_alike()
        {
            using (var root = new TempRoot())
            {
                GlobalParameters.HouseBaseRoot = root.Path;
                try
                {
                    var scene = new HBScene(root.Sub("Controls", "Scenes", "Evening"));
                    scene.WriteText("DimmerValues", "BigLamp=100" + Environment.NewLine + "Lamp=100");

                    scene.RemoveDimmerFromScene("Lamp");

                    Assert.Equal("BigLamp=100", scene.ReadText("DimmerValues"));
                }
                finally
                {
                    GlobalParameters.HouseBaseRoot = null;
                }
            }
        }
    }
}
