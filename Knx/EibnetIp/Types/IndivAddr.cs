using System;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// This class models a KNX individual address.
	/// </summary>
	public class IndivAddr : IComparable
	{
		#region Construction
		/// <summary>
		/// Constructs this class.
		/// </summary>
		public IndivAddr ( )
		{
			this.m_nAddress = 0;
		}

		/// <summary>
		/// Constructs this class.
		/// </summary>
		/// <param name="nAddress">The individual address.</param>
		public IndivAddr ( ushort nAddress )
		{
			this.m_nAddress = nAddress;
		}

		/// <summary>
		/// Constructs this class.
		/// </summary>
		/// <param name="nAddress">The individual address.</param>
		public IndivAddr ( int nAddress )
		{
			// Convert.ToUInt16 throws OverflowException for a value below 0 or above 65535, rather
			// than truncating it.
			this.m_nAddress = Convert.ToUInt16 ( nAddress );
		}

		/// <summary>
		/// Constructs this class.
		/// </summary>
		/// <param name="nAddress">The individual address.</param>
		public IndivAddr ( uint nAddress )
		{
			this.m_nAddress = Convert.ToUInt16 ( nAddress );
		}
		#endregion

		#region Member Variables
		private ushort m_nAddress;
		#endregion


		#region Methods
		/// <summary>
		/// The visual (hex) representation of this class.
		/// </summary>
		/// <returns></returns>
		public override string ToString()
		{
			// Unlike ProjInstId, this output is not zero-padded, so 0x0105 prints as "0x105".
			return "0x" + Convert.ToString ( (int) this.m_nAddress , 16);
		}

		/// <summary>
		/// The address value.
		/// </summary>
		public ushort Address
		{
			get
			{
				return this.m_nAddress;
			}

			set
			{
				// value is already a ushort, so this conversion cannot fail.
				this.m_nAddress = Convert.ToUInt16 ( value );
			}
		}

		/// <summary>
		/// Provides the compare operation for the interface implementation.
		/// </summary>
		/// <param name="obj"></param>
		/// <returns></returns>
		public int CompareTo(object obj)
		{
			// The cast throws InvalidCastException if obj is not an IndivAddr. A null obj gets
			// through the cast and then throws NullReferenceException on x.Address.
			IndivAddr x = (IndivAddr) obj;
			// Both operands are in 0..65535, so the difference is an int in -65535..65535 and
			// cannot overflow; its sign gives the ordering.
			int nResult = Convert.ToInt32 ( this.Address ) - Convert.ToInt32 ( x.Address );
			return nResult;
		}
		#endregion
	}
}
