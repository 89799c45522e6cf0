using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// This is manufacturer dependent information about the KNXnet/IP device.
	/// It is possible to have several MFR_DATA DIBs included in the response at
    /// the same time.
	/// </summary>
	public class CExtendedDeviceInfo : CDib
	{
		const int m_ConstStructureLength = 2;

		/// <summary>
		/// ManufacturerCode (Family, mnemonic) is retrieved from KNX via
		/// KNX mechanisms 
		/// </summary>
		protected ushort m_nManufacturerId;

		/// <summary>
		/// Manufacturer optional data
		/// </summary>
		protected ArrayList m_ManufacturerData;


		public CExtendedDeviceInfo()
		{
			// The header (2) plus the manufacturer id (2) gives 4. Data added later is not counted
			// in this field.
			m_nStructureLength = 4;

			// Description Information Block provides Mfr Data DIB.
			m_eDescriptionType = DescType.DescTypeMfrData;

			m_nManufacturerId = 0;

			m_ManufacturerData = new ArrayList();
		}

		/// <summary>
		/// Stores this object in the Packet.
		/// </summary>
		/// <param name="Packet">Packet where this object shall be stored.</param>
		/// <returns>Operation-Result.</returns>
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult eResult = CoreResult.CoreResultNoError;

			// DIB HEADER
			base.ToProtocolRep(ref Packet);

			CProtocolRep.Add(ref Packet, m_nManufacturerId, 2);

			// fill manufacturer optional data
			foreach(byte item in m_ManufacturerData)
			{
				Packet.Add(item);
			}

			return eResult;
		}

		/// <summary>
		/// Set/Get values of this EIBnet/IP object from the Packet.
		/// </summary>
		/// <param name="Packet">Packet containing the data of the EIBnet/IP object.</param>
		/// <returns>Operation Result.</returns>
		public override CoreResult Initialize(ref ArrayList Packet)
		{
			// Nothing is parsed, so the packet is not advanced for this block.
			return CoreResult.CoreResultNoError;
		}

		public override int GetSize(int nDerivedTotalSize)
		{
			int nSize = 0;

			// 2 bytes for manufacturer id plus optional data size
			int dibCount = m_ConstStructureLength + m_ManufacturerData.Count;

			nSize = base.GetSize(nDerivedTotalSize + dibCount);

			return nSize;
		}
	}
}
