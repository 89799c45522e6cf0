/*
 * Plain data holder with a flag, an EnumComChannel and command and address strings; JsonProperty
 * fixes each JSON key name and DataMember marks each property for data-contract serialization.
 */
using Newtonsoft.Json;
using System.Runtime.Serialization;

namespace HouseBaseData.Controls.ReadyToAssign
{
	public class DisplayCanIdentifyData
	{
		[JsonProperty(PropertyName = "canIdentify")]
		[DataMember]
		public bool CanIdentify { get; set; }
		[JsonProperty(PropertyName = "comChannel")]
		[DataMember]
		public EnumComChannel ComChannel { get; set; }
		[JsonProperty(PropertyName = "command")]
		[DataMember]
		public string Command { get; set; }
		[JsonProperty(PropertyName = "address")]
		[DataMember]
		public string Address { get; set; }
	}
}
