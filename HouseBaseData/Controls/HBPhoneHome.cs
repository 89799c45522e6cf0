/*
 * Exposes settings stored as text entries under the fixed Controls/PhoneHome node, and picks a
 * network interface from the stored NIC description. The NIC, LocalIp and Disabled setters read
 * the current value first and write only when it differs. IntervalInMin writes every time and
 * reads back 10 when nothing is stored.
 */
using System.IO;
using HouseBaseData.Network;

namespace HouseBaseData.Controls
{
	public class HBPhoneHome : HBNode
	{
		public HBPhoneHome()
			: base(Path.Combine(GlobalParameters.HouseBaseRoot, "Controls", "PhoneHome"))
		{
		}

		public HBNic GetNetworkInterface() { return GetNetworkInterface(NIC); }

		public HBNic GetNetworkInterface(string nic)
		{
			HBNic selectedNetworkInterface = HBNic.FindByDescription(nic);

			// When no interface matches the description, the first active interface is used, so
			// null comes back only when the lookup fails and no interface is active.
			if (selectedNetworkInterface == null && HBNic.FindAllActive().Count > 0) return HBNic.FindAllActive()[0];

			return selectedNetworkInterface;
		}

		/// <summary>
		/// Gets and sets NetworkInterfaceCard for PhoneHome
		/// </summary>
		public string NIC
		{
			get { return ReadText("NIC", string.Empty, false); }

			set
			{
				if (ReadText("NIC", string.Empty, false) != value) WriteText("NIC", value, false);
			}
		}

		/// <summary>
		/// Gets and sets non "127.*"-Address
		/// </summary>
		public string LocalIp
		{
			get { return ReadText("LocalIp", string.Empty, false); }

			set
			{
				if (ReadText("LocalIp", string.Empty, false) != value) WriteText("LocalIp", value, false);
			}
		}

		public bool Disabled
		{
			get { return ReadBooleanText("Disabled", false); }

			set
			{
				if (ReadBooleanText("Disabled", false) != value) WriteText("Disabled", value.ToString(), false);
			}
		}

		public int IntervalInMin
		{
			get { return ReadIntegerText("IntervalInMin", 10); }

			set { WriteText("IntervalInMin", value.ToString(), false); }
		}
	}
}
