using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Helper;
using System;
using System.Linq;
using System.Runtime.Serialization;

namespace HouseBaseData.Controls
{
    /// <summary>
    /// Every constructor argument is URL-encoded on the way in. The getters therefore return
    /// encoded text, and ToString and ComputeChecksum decode it again.
    /// </summary>
    [Obsolete("Used from iBAS version >= 7.0.8204 (23.09.2016) until 7.0.9084 (20.12.2016)")]
    public class PhoneTaldaNix
    {
        /// <summary>
        /// Leaves every field null, including Checksum, so IsValid depends entirely on what a
        /// caller or deserializer assigns afterwards.
        /// </summary>
        public PhoneTaldaNix() { }

        /// <summary>
        /// Initializes a new instance of the <see cref="PhoneTaldaNix"/> class.
        /// </summary>
        /// <param name="deviceGuid">The device unique identifier.</param>
        /// <param name="localIp">The local ip.</param>
        /// <param name="serial">The serial.</param>
        /// <param name="windowsProductId">The windows product unique identifier.</param>
        /// <param name="owner">The owner.</param>
        /// <param name="ibasVersion">The ibas version</param>
        public PhoneTaldaNix(string deviceGuid, string localIp, string serial, string windowsProductId,
            string owner, string ibasVersion)
        {
            DeviceGuid = HBNode.UrlEncode(deviceGuid);
            LocalIp = HBNode.UrlEncode(localIp);
            Serial = HBNode.UrlEncode(serial);
            WindowsProductId = HBNode.UrlEncode(windowsProductId);
            Owner = HBNode.UrlEncode(owner);
            IBasVersion = HBNode.UrlEncode(ibasVersion);
        }

        /// <summary>
        /// Gets or sets the device unique identifier.
        /// </summary>
        /// <value>
        /// The device unique identifier.
        /// </value>
        public string DeviceGuid { get; set; }

        /// <summary>
        /// Gets or sets the local ip.
        /// </summary>
        /// <value>
        /// The local ip.
        /// </value>
        public string LocalIp { get; set; }

        /// <summary>
        /// Gets or sets the serial.
        /// </summary>
        /// <value>
        /// The serial.
        /// </value>
        public string Serial { get; set; }

        /// <summary>
        /// Gets or sets the windows product unique identifier.
        /// </summary>
        /// <value>
        /// The windows product unique identifier.
        /// </value>
        public string WindowsProductId { get; set; }

        /// <summary>
        /// Gets or sets the owner.
        /// </summary>
        /// <value>
        /// The owner.
        /// </value>          
        public string Owner { get; set; }

        /// <summary>
        /// Gets or sets the iBAS version.
        /// </summary>
        /// <value>
        /// The iBAS version.
        /// </value>          
        public string IBasVersion { get; set; }

        /// <summary>
        /// Gets or sets the checksum.
        /// </summary>
        /// <value>
        /// The checksum.
        /// </value>
        public string Checksum { get; set; }

        /// <summary>
        /// Generates the URL suffix.
        /// </summary>
        /// <returns></returns>
        public string GenerateUrlSuffix()
        {
            // The properties already hold encoded text and are encoded again here. The checksum is
            // computed fresh from the current fields, so the stored Checksum property is never
            // sent.
            return "?deviceguid=" + HBNode.UrlEncode(DeviceGuid)
                   + "&localip=" + HBNode.UrlEncode(LocalIp)
                   + "&serial=" + HBNode.UrlEncode(Serial)
                   + "&windowsproductid=" + HBNode.UrlEncode(WindowsProductId)
                   + "&owner=" + HBNode.UrlEncode(Owner)
                   + "&ibasversion=" + HBNode.UrlEncode(IBasVersion)
                   + "&checksum=" + ComputeChecksum();
        }

        /// <summary>
        /// Returns a <see cref="System.String" /> that represents this instance.
        /// </summary>
        /// <returns>
        /// A <see cref="System.String" /> that represents this instance.
        /// </returns>
        public override string ToString()
        {
            // Values are decoded for display, but Checksum is shown as stored. It stays null
            // unless something assigned it.
            return "DeviceGuid: " + HBNode.UrlDecode(DeviceGuid) + ", LocalIp: " + HBNode.UrlDecode(LocalIp) + ", Serial: " + HBNode.UrlDecode(Serial) +
                    ", WindowsProductId: " + HBNode.UrlDecode(WindowsProductId) + ", Owner: " + HBNode.UrlDecode(Owner) +
                    ", iBASVersion: " + HBNode.UrlDecode(IBasVersion) +
                    ", Checksum: " + Checksum;
        }

        /// <summary>
        /// Determines whether the checksum is valid.
        /// </summary>
        public bool IsValid()
        {
            // Passes only if Checksum was set to the hash of the current fields. Changing any
            // hashed field after that makes this return false.
            return Checksum == ComputeChecksum();
        }

        /// <summary>
        /// Computes the checksum.
        /// </summary>
        /// <returns></returns>
        public string ComputeChecksum()
        {
            var sum = string.Empty;
            if (!string.IsNullOrEmpty(DeviceGuid))
                sum += HBNode.UrlDecode(DeviceGuid) + "*";
            // The order of these fields is part of the checksum. Reordering them changes every
            // hash, so values computed elsewhere would no longer match.
            sum += HBNode.UrlDecode(LocalIp) + "*" + HBNode.UrlDecode(Serial) + "*" + HBNode.UrlDecode(WindowsProductId)
                   + "*" + HBNode.UrlDecode(Owner) + "*" + HBNode.UrlDecode(IBasVersion);
            return Encryption.Sha256(sum);
        }
    }

    /// <summary>
    /// Member names and Order define the serialized form. EmitDefaultValue = false omits null
    /// members entirely rather than writing them as null.
    /// </summary>
    [DataContract]
    public class PhoneTaldaNix2
    {
        /// <summary>
        /// Initializes a new instance of the <see cref="PhoneTaldaNix2" /> class.
        /// </summary>
        public PhoneTaldaNix2(string deviceGuid, string localIp, string serial, string windowsProductId, string owner,
            string email, string location, string locCode, string posLongitude, string posLatitude, string ibasVersion,
            string cloudSyncId = null)
        {
            // Values are stored exactly as given, with no URL encoding, unlike PhoneTaldaNix.
            DeviceGuid = deviceGuid;
            LocalIp = localIp;
            Serial = serial;
            WindowsProductId = windowsProductId;
            Owner = owner;
            Email = email;
            Location = location;
            LocCode = locCode;
            PosLongitude = posLongitude;
            PosLatitude = posLatitude;
            IBasVersion = ibasVersion;
            CloudSyncId = cloudSyncId;
            // Must stay after all assignments, because the hash reads the fields set above.
            // CloudSyncId is not hashed, so changing it later does not affect IsValid.
            Checksum = ComputeChecksum();

        }

        /// <summary>
        /// Gets or sets the device unique identifier.
        /// </summary>
        /// <value>
        /// The device unique identifier.
        /// </value>
        [DataMember(Name = "deviceguid", Order = 0, EmitDefaultValue = false)]
        public string DeviceGuid { get; set; }

        /// <summary>
        /// Gets or sets the local ip.
        /// </summary>
        /// <value>
        /// The local ip.
        /// </value>
        [DataMember(Name = "localip", Order = 1, EmitDefaultValue = false)]
        public string LocalIp { get; set; }

        /// <summary>
        /// Gets or sets the serial.
        /// </summary>
        /// <value>
        /// The serial.
        /// </value>
        [DataMember(Name = "serial", Order = 2, EmitDefaultValue = false)]
        public string Serial { get; set; }

        /// <summary>
        /// Gets or sets the windows product unique identifier.
        /// </summary>
        /// <value>
        /// The windows product unique identifier.
        /// </value>
        [DataMember(Name = "windowsproductid", Order = 3, EmitDefaultValue = false)]
        public string WindowsProductId { get; set; }

        /// <summary>
        /// Gets or sets the owner.
        /// </summary>
        /// <value>
        /// The owner.
        /// </value>          
        [DataMember(Name = "owner", Order = 4, EmitDefaultValue = false)]
        public string Owner { get; set; }

        /// <summary>
        /// Gets or sets the email.
        /// </summary>
        /// <value>
        /// The Email address.
        /// </value>          
        [DataMember(Name = "email", Order = 5, EmitDefaultValue = false)]
        public string Email { get; set; }

        /// <summary>
        /// Gets or sets the location name.
        /// </summary>
        /// <value>
        /// The location.
        /// </value>          
        [DataMember(Name = "location", Order = 6, EmitDefaultValue = false)]
        public string Location { get; set; }

        /// <summary>
        /// Gets or sets the location code.
        /// </summary>
        /// <value>
        /// The loccode.
        /// </value>          
        [DataMember(Name = "loccode", Order = 7, EmitDefaultValue = false)]
        public string LocCode { get; set; }

        /// <summary>
        /// Gets or sets the longitude position.
        /// </summary>
        /// <value>
        /// The position of longitude
        /// </value>          
        [DataMember(Name = "pos_longitude", Order = 8, EmitDefaultValue = false)]
        public string PosLongitude { get; set; }

        /// <summary>
        /// Gets or sets the latitude position.
        /// </summary>
        /// <value>
        /// The position of latitude
        /// </value>          
        [DataMember(Name = "pos_latitude", Order = 9, EmitDefaultValue = false)]
        public string PosLatitude { get; set; }

        /// <summary>
        /// Gets or sets the iBAS version.
        /// </summary>
        /// <value>
        /// The iBAS version.
        /// </value>          
        [DataMember(Name = "ibasversion", Order = 10, EmitDefaultValue = false)]
        public string IBasVersion { get; set; }

        /// <summary>
        /// Gets or sets the checksum.
        /// </summary>
        /// <value>
        /// The checksum.
        /// </value>
        [DataMember(Name = "checksum", Order = 11, EmitDefaultValue = false)]
        public string Checksum { get; set; }

        /// <summary>
        /// Gets or sets the iBAS Cloud id.
        /// </summary>
        /// <value>
        /// The iBAS Cloud id.
        /// </value>
        [DataMember(Name = "cloudsyncid", Order = 12, EmitDefaultValue = false)]
        public string CloudSyncId { get; set; }

        /// <summary>
        /// Returns a <see cref="System.String" /> that represents this instance.
        /// </summary>
        /// <returns>
        /// A <see cref="System.String" /> that represents this instance.
        /// </returns>
        public override string ToString()
        {
            // DeviceGuid is always printed, even when empty. The other fields appear only when
            // they are non-empty.
            var result = "DeviceGuid: " + DeviceGuid;
            if (!string.IsNullOrEmpty(LocalIp)) result += ", LocalIp: " + LocalIp;
            if (!string.IsNullOrEmpty(Serial)) result += ", Serial: " + Serial;
            if (!string.IsNullOrEmpty(WindowsProductId)) result += ", WindowsProductId: " + WindowsProductId;
            if (!string.IsNullOrEmpty(Owner)) result += ", Owner: " + Owner;
            if (!string.IsNullOrEmpty(Email)) result += ", Email: " + Email;
            if (!string.IsNullOrEmpty(Location)) result += ", Location: " + Location;
            if (!string.IsNullOrEmpty(LocCode)) result += ", LocCode: " + LocCode;
            if (!string.IsNullOrEmpty(PosLongitude)) result += ", PosLongitude: " + PosLongitude;
            if (!string.IsNullOrEmpty(PosLatitude)) result += ", PosLatitude: " + PosLatitude;
            if (!string.IsNullOrEmpty(IBasVersion)) result += ", IBasVersion: " + IBasVersion;
            if (!string.IsNullOrEmpty(CloudSyncId)) result += ", CloudSyncId: " + CloudSyncId;
            return result;
        }

        /// <summary>
        /// Computes the checksum.
        /// </summary>
        /// <returns></returns>
        public string ComputeChecksum()
        {
            // Same prefix rule as PhoneTaldaNix: "guid*" only when DeviceGuid is non-empty.
            var sum = string.Empty;
            if (!string.IsNullOrEmpty(DeviceGuid))
                sum += DeviceGuid + "*";
            // IBasVersion gets no trailing "*", so the first optional field is appended directly
            // after it. For example, version "V" and email "e@x" give "...*Ve@x*".
            sum += LocalIp + "*" + Serial + "*" + WindowsProductId + "*" + Owner + "*" + IBasVersion;
            // Each optional field is hashed only when it is non-empty, so null and "" produce the
            // same checksum. Only the order of the fields that are present matters.
            if (!string.IsNullOrEmpty(Email)) sum += Email + "*";
            if (!string.IsNullOrEmpty(Location)) sum += Location + "*";
            if (!string.IsNullOrEmpty(LocCode)) sum += LocCode + "*";
            if (!string.IsNullOrEmpty(PosLongitude)) sum += PosLongitude + "*";
            if (!string.IsNullOrEmpty(PosLatitude)) sum += PosLatitude + "*";
            return Encryption.Sha256(sum);
        }

        /// <summary>
        /// Determines whether the checksum is valid.
        /// </summary>
        public bool IsValid()
        {
            // Null Checksum, or any edit to a hashed field after construction, fails this check
            // unless Checksum is recomputed.
            return Checksum == ComputeChecksum();
        }
    }
}
