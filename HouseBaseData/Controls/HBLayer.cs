/*
 * Represents a layer node, and builds one from a name by joining the root with Controls, Layers
 * and that name.
 */
using System.Diagnostics.CodeAnalysis;
using System.IO;

namespace HouseBaseData.Controls
{
	public class HBLayer : HBNode
	{
		public HBLayer(string houseBasePath)
			: base(houseBasePath)
		{
		}

		public static HBLayer GetLayerByName(string layerName)
		{
			return new HBLayer(Path.Combine(HouseBaseRoot, "Controls", "Layers", layerName));
		}
	}
}
