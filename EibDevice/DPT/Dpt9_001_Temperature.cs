namespace EibDevice.DPT
{
	/// <summary>
	/// specialized class of Dpt9_2ByteFloat for dpt9 and subtype 1 (temperature)
	/// </summary>
	public sealed class Dpt9_001_Temperature : Dpt9_2ByteFloat
    {
		/// <summary>
		/// Returns a the Sub number value of this Dpt types (1)
		/// </summary>
        public override int DptSubNumber
        {
            // Subtype 1 is the only change from the base subtype 0. Decoding and encoding are
            // inherited from Dpt9_2ByteFloat unchanged.
            get { return 1;  }
        }
		/// <summary>
		/// Return Min value for this Dpt types (-273)
		/// </summary>
        public override object MinValue
        {
			// The bounds match the base class numerically but are returned as boxed int values,
			// not float.
			get { return -273; }
		}
		/// <summary>
		/// Return Max value for this Dpt types (670760)
		/// </summary>
		public override object MaxValue
        {
			get { return 670760; }
		}
		/// <summary>
		/// Return the unit for this Dpt types (°C)
		/// </summary>
		public override string Unit
        {
            // The unit is descriptive only and plays no part in conversion or in range checks.
            get { return "°C" ; }
        }
		/// <summary>
		/// Return Name for this Dpt types (Temperature)
		/// </summary>

		public override string ValueTypeName
        {
            get { return "Temperature"; }
        }
    }
}
