/*
 * Item sensor node that finds an optional picture file in its own directory. Item nodes are listed
 * from the item type node.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace HouseBaseData.Sensors
{
    public class HBItem : HBSensor
    {
        public HBItem(string houseBasePath) : base (houseBasePath)
        {
        }

        public HBItem(HBNode node) : base (node)
        {
        }

        /// <summary>
        /// Uses the static item type node, so its items come from the default root.
        /// </summary>
        public static List<HBItem> FindAll()
        {
            return HBNode.GetNode(Enum.HouseBaseType.Item).SubNodes.Select(subNode => new HBItem(subNode.HouseBasePath)).ToList();
        }

        public bool HasPicture
        {
            get
            {
                // Probes the file system on every call through PicturePath.
                return !string.IsNullOrEmpty(PicturePath);
            }
        }

        public string PicturePath
        {
            get
            {
                // Tries .jpg, then .jpeg, then .png, and returns the first that exists. Example:
                // if both Picture.jpg and Picture.png exist, the .jpg path is returned. Returns
                // null when none exists.
                var picturePath = Path.Combine(HouseBasePath, "Picture.jpg");
                if (File.Exists(picturePath)) return picturePath;
                picturePath = Path.Combine(HouseBasePath, "Picture.jpeg");
                if (File.Exists(picturePath)) return picturePath;
                picturePath = Path.Combine(HouseBasePath, "Picture.png");
                if (File.Exists(picturePath)) return picturePath;
                return null;
            }
        }


    }
}
