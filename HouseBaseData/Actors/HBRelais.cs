using System;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData.Enum;

namespace HouseBaseData.Actors
{
	/// <summary>
	/// Class HBRelais
	/// </summary>
	public class HBRelais : HBActor
	{
		#region Constructors

		/// <summary>
		/// Initializes a new instance of the <see cref="HBRelais"/> class.
		/// </summary>
		public HBRelais(string houseBasePath) : base(houseBasePath)
		{
		}

		/// <summary>
		/// Initializes a new instance of the <see cref="HBRelais"/> class.
		/// </summary>
		/// <param name="node">The node.</param>
		public HBRelais(HBNode node) : base(node)
		{
		}

		#endregion

		#region Properties

		/// <summary>
		/// Gets or sets the attend sim.
		/// </summary>
		/// <value>The attend sim.</value>
		public bool AttendSim
		{
			get { return ReadBooleanText("AttendSim", false); }
			set { WriteText("AttendSim", value.ToString()); }
		}

		/// <summary>
		/// Date and time until when the relay should switch off, Format: 19.07.2019 16:35:18
		/// </summary>
		public DateTime AutoOffTime
		{
			// Stored as day-first local text. MinValue is written as an empty entry and read back
			// as MinValue.
			get { return ReadDateTimeText("AutoOffTime", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss"); }
			set
			{
				var value1 = string.Empty;
				if (value != DateTime.MinValue)
				{
					value1 = value.ToString("dd.MM.yyyy HH:mm:ss");
				}
				WriteText("AutoOffTime", value1);
			}
		}

		/// <summary>
		/// Gets or sets the program off.
		/// </summary>
		public string Prg_Off
		{
			get { return ReadText("Prg_Off", ""); }
			set { WriteText("Prg_Off", value); }
		}

		/// <summary>
		/// Gets or sets the program on.
		/// </summary>
		public string Prg_On
		{
			get { return ReadText("Prg_On", ""); }
			set { WriteText("Prg_On", value); }
		}

		/// <summary>
		/// Gets or sets the program.
		/// </summary>
		public string Prg
		{
			get { return ReadText("Prg", ""); }
			set { WriteText("Prg", value); }
		}

		/// <summary>
		/// Gets or sets the program SingleClick.
		/// </summary>
		public string Prg_SingleClick
		{
			get { return ReadText("Prg_SingleClick", ""); }
			set { WriteText("Prg_SingleClick", value); }
		}

		/// <summary>
		/// Gets or sets whether to use short click as default for Prg_On and long click as default for Prg_Off. Can be overridden by functions
		/// </summary>
		public bool UseSingleClickDefault
		{
			// Only the exact integer 1 is true; any other value or a missing entry is false.
			get { return ReadIntegerText("UseSingleClickDefault", 0) == 1; }
			set { WriteText("UseSingleClickDefault", value ? "1" : "0"); }
		}

		/// <summary>
		/// Gets or sets the value of a process.
		/// </summary>
		/// <value>The value of the process.</value>
		public bool ProcValue
		{
			// Stored as "1"/"0", not as a bool string like AttendSim.
			get { return ReadIntegerText("ProcValue", 0) == 1; }
			set { WriteText("ProcValue", value ? "1" : "0"); }
		}


		/// <summary>
		/// Gets or sets the actual value of the actuator.
		/// </summary>
		/// <value>The actual value of the actuator.</value>
		public bool ActValue
		{
			get { return ReadIntegerText("ActValue", 0) == 1; }
			set { WriteText("ActValue", value ? "1" : "0"); }
		}

		#endregion

		#region Static FindAll

		/// <summary>
		/// Gets all HBRelais.
		/// </summary>
		/// <returns>are all avail system HBRelais</returns>
		public static List<HBRelais> FindAll(HBRoot hbRoot = null, string room = "")
		{
			// A null root falls back to HBNode.HouseBaseRoot.
			if (hbRoot == null) return FindAll(HBNode.HouseBaseRoot, room);
			return FindAll(hbRoot.HouseBasePath, room);
		}

		/// <summary>
		/// Gets all HBRelais.
		/// </summary>
		/// <param name="houseBaseRoot">The house base root.</param>
		/// <param name="room">The room.</param>
		/// <returns>are all avail system HBRelais</returns>
		public static List<HBRelais> FindAll(string houseBaseRoot, string room = "")
		{
			// An empty room gives every relay under the root; otherwise only those whose PosRoom
			// names that room, ignoring case.
			return (from subNode in HBDevice.GetNode(HouseBaseType.Relais, houseBaseRoot).SubNodes
					let relais = new HBRelais(subNode.HouseBasePath)
					where string.IsNullOrEmpty(room) || relais.PosRoom.Equals(room, StringComparison.CurrentCultureIgnoreCase)
					select relais).ToList();
		}

		/// <summary>
		/// Gets all HBRelais.
		/// </summary>
		/// <param name="room">The room.</param>
		/// <returns>are all avail system HBRelais</returns>
		public static List<HBRelais> FindAllInRoom(string room = "")
		{
			return FindAll(HBNode.HouseBaseRoot, room);
		}

		/// <summary>
		/// Finds the by name.
		/// </summary>
		/// <param name="relaisName">Name of the relais.</param>
		/// <returns>HBRelais.</returns>
		public static HBRelais FindByName(string relaisName)
		{
			return FindByName(relaisName, HouseBaseRoot);
		}

		/// <summary>
		/// Gets the system HBRelais by name.
		/// </summary>
		/// <param name="relaisName">Name of the relais.</param>
		/// <param name="houseBaseRoot">The house base root.</param>
		/// <returns>is the HBRelais with the relaisName else null.</returns>
		public static HBRelais FindByName(string relaisName, string houseBaseRoot)
		{
			// The room filter is not applied here; the first name match, ignoring case, or null is
			// returned.
			return FindAll(houseBaseRoot).FirstOrDefault(o => o.EntryName.Equals(relaisName, StringComparison.CurrentCultureIgnoreCase));
		}

		#endregion
	}
}
