namespace HouseBaseData.Controls.Devices
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;

    using HouseBaseData.Actors;
    using HouseBaseData.Sensors;

    /// <summary>
    /// The hb cloud device.
    /// </summary>
    public class HBCloudDevice : HBNode
    {
        #region Constructors and Destructors

        /// <summary>
        /// The hb cloud device.
        /// </summary>
        /// <param name="houseBasePath">
        /// The house base path.
        /// </param>
        private HBCloudDevice(string houseBasePath)
            : base(houseBasePath)
        {
        }

        /// <summary>
        /// The hb cloud device.
        /// </summary>
        /// <param name="houseBaseRoot">
        /// The house base root.
        /// </param>
        /// <param name="entryName">
        /// The entry name.
        /// </param>
        public HBCloudDevice(string houseBaseRoot, string entryName)
            : this(Path.Combine(houseBaseRoot, "Controls", "Devices", entryName))
        {
        }

        /// <summary>
        /// The find all actors and sensors.
        /// </summary>
        /// <returns>
        /// The <see cref="List{T}"/>.
        /// </returns>
        public List<HBDevice> FindAllActorsAndSensors()
        {
            var result = new List<HBDevice>();

            // Three levels up from Controls/Devices/<entry> is the house base root.
            string houseBaseRoot = Path.Combine(this.HouseBasePath, "..", "..", "..");

            // Actors and sensors belong to this device when their DeviceAddress equals this entry
            // name, using an exact, case-sensitive match. Dimmers and media tubes are not
            // searched.
            result.AddRange(HBRelais.FindAll(houseBaseRoot, string.Empty).Where(device => device.DeviceAddress == this.EntryName));
            result.AddRange(HBDirector.FindAll(houseBaseRoot).Where(device => device.DeviceAddress == this.EntryName));

            result.AddRange(HBShutter.FindAll(houseBaseRoot).Where(device => device.DeviceAddress == this.EntryName));
            result.AddRange(HBSwitch.FindAll(houseBaseRoot).Where(device => device.DeviceAddress == this.EntryName));
            result.AddRange(HBMeteo.FindAll(houseBaseRoot).Where(device => device.DeviceAddress == this.EntryName));

            return result;
        }

        #endregion

        /// <summary>
        /// Gets or sets the description.
        /// </summary>
        public string Description
        {
            get
            {
                return this.ReadText("Description", string.Empty, false);
            }

            set
            {
                this.WriteText("Description", value, false);
            }
        }

        /// <summary>
        /// Gets or sets the device address.
        /// </summary>
        public string DeviceAddress
        {
            get
            {
                return this.ReadText("DeviceAddress", string.Empty, false);
            }

            set
            {
                this.WriteText("DeviceAddress", value, false);
            }
        }

        /// <summary>
        /// Gets or sets the the manufacturer id.
        /// </summary>
        public string ManufacturerId
        {
            get
            {
                return this.ReadText("ManufacturerId", string.Empty, false);
            }

            set
            {
                this.WriteText("ManufacturerId", value, false);
            }
        }

        /// <summary>
        /// Gets or sets the product id.
        /// </summary>
        public string ProductId
        {
            get
            {
                return this.ReadText("ProductId", string.Empty, false);
            }

            set
            {
                this.WriteText("ProductId", value, false);
            }
        }

        /// <summary>
        /// Gets or sets the device id.
        /// </summary>
        public string DeviceId
        {
            get
            {
                return this.ReadText("DeviceId", string.Empty, false);
            }

            set
            {
                this.WriteText("DeviceId", value, false);
            }
        }

        /// <summary>
        /// Gets or sets the last online.
        /// </summary>
        public DateTime LastOnline
        {
            get
            {
                if (this.ExistsText("LastOnline"))
                {
                    // The value is parsed with the fixed format "dd.MM.yyyy HH:mm:ss"; a missing
                    // entry gives DateTime.MinValue.
                    return this.ReadDateTimeText("LastOnline", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss");
                }

                return DateTime.MinValue;
            }

            set
            {
                this.WriteDateTimeText("LastOnline", value, false);
            }
        }

        /// <summary>
        /// The to string.
        /// </summary>
        /// <returns>
        /// The <see cref="string"/>.
        /// </returns>
        public override string ToString()
        {
            // Appends the last four characters of DeviceId, for example "Plug 9f3a"; a shorter id
            // is used whole.
            return this.ProductId + " " + this.DeviceId.Substring(Math.Max(0, this.DeviceId.Length - 4));
        }

        /// <summary>
        /// The find all.
        /// </summary>
        /// <returns>
        /// The <see cref="List"/>.
        /// </returns>
        public static List<HBCloudDevice> FindAll()
        {
            return FindAll(HBNode.HouseBaseRoot);
        }

        /// <summary>
        /// The find all.
        /// </summary>
        /// <param name="houseBaseRoot">
        /// The house base root.
        /// </param>
        /// <returns>
        /// The <see cref="List"/>.
        /// </returns>
        public static List<HBCloudDevice> FindAll(string houseBaseRoot)
        {
            // An empty entry name addresses the Devices folder itself, so each of its subnodes
            // becomes one cloud device.
            return new HBCloudDevice(houseBaseRoot, string.Empty)
                .SubNodes.Select(subNode => new HBCloudDevice(subNode.HouseBasePath)).ToList();
        }
    }
}
