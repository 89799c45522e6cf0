using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using HouseBaseData.Enum;

namespace HouseBaseData.Actors
{
	/// <summary>
	/// Class HBDimmer
	/// </summary>
	public class HBDimmer : HBActor
	{
		/// <summary>
		/// Last write times already handled per channel. Starting at MinValue makes every channel
		/// count as changed on the first call.
		/// </summary>
		DateTime _lastChangedR = DateTime.MinValue;
		DateTime _lastChangedG = DateTime.MinValue;
		DateTime _lastChangedB = DateTime.MinValue;
		DateTime _lastChangedValue = DateTime.MinValue;


		#region Constructors

		/// <summary>
		/// Initializes a new instance of the <see cref="HBDimmer"/> class.
		/// </summary>
		public HBDimmer(string houseBasePath) : base(houseBasePath)
		{
		}

		/// <summary>
		/// Initializes a new instance of the <see cref="HBDimmer"/> class.
		/// </summary>
		/// <param name="node">The node.</param>
		public HBDimmer(HBNode node) : base(node)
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
		/// Auto off time, Format: 19.07.2019 16:35:18
		/// </summary>
		public DateTime AutoOffTime
		{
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
		/// Gets or sets the value of the process.
		/// </summary>
		/// <value>The process value.</value>
		public int ProcValue
		{
			get { return ReadIntegerText("ProcValue", 0); }
			// The extra true argument is passed only for the process values and colours; the
			// actual values and limits are written without it.
			set { WriteText("ProcValue", value + string.Empty, true); }
		}

		/// <summary>
		/// Gets or sets the process temperature.
		/// </summary>
		/// <value>The process temperature.</value>
		public int ProcTemperature
		{
			get { return ReadIntegerText("ProcTemperature", 0); }
			set { WriteText("ProcTemperature", value + string.Empty, true); }
		}

		/// <summary>
		/// Gets or sets the actual temperature.
		/// </summary>
		/// <value>The actual temperature.</value>
		public int ActTemperature
		{
			get { return ReadIntegerText("ActTemperature", 0); }
			set { WriteText("ActTemperature", value + string.Empty, true); }
		}

		/// <summary>
		/// Gets or sets the minimum temperature.
		/// </summary>
		/// <value>The minimum temperature.</value>
		public int MinTemperature
		{
			// Defaults of 2700 and 6500 apply only while no entry exists.
			get { return ReadIntegerText("MinTemperature", 2700); }
			set { WriteText("MinTemperature", value + string.Empty); }
		}

		/// <summary>
		/// Gets or sets the maximum temperature.
		/// </summary>
		/// <value>The maximum temperature.</value>
		public int MaxTemperature
		{
			get { return ReadIntegerText("MaxTemperature", 6500); }
			set { WriteText("MaxTemperature", value + string.Empty); }
		}

		/// <summary>
		/// Gets or sets the speed of the process.
		/// </summary>
		/// <value>The process speed.</value>
		public int ProcSpeed
		{
			get { return ReadIntegerText("ProcSpeed", 250); }
			set { WriteText("ProcSpeed", value + string.Empty); }
		}

		/// <summary>
		/// Gets or sets the value of the actuator.
		/// </summary>
		/// <value>The actual value.</value>
		public int ActValue
		{
			get { return ReadIntegerText("ActValue", 0); }
			set { WriteText("ActValue", value + string.Empty); }
		}

		/// <summary>
		/// Gets or sets the value of the last on.
		/// </summary>
		/// <value>The last on value.</value>
		public int LastOnValue
		{
			get { return ReadIntegerText("LastOnValue", 0); }
			set { WriteText("LastOnValue", value + string.Empty); }
		}

		/// <summary>
		/// Gets or sets the value of the red process.
		/// </summary>
		/// <value>The color of the red process.</value>
		public int ProcColorR
		{
			get { return ReadIntegerText("ProcColorR", 255); }
			set
			{
				WriteText("ProcColorR", value + string.Empty, true);
			}
		}

		/// <summary>
		/// Gets or sets the value of the green process.
		/// </summary>
		/// <value>The color of the green process.</value>
		public int ProcColorG
		{
			get { return ReadIntegerText("ProcColorG", 255); }
			set
			{
				WriteText("ProcColorG", value + string.Empty, true);
			}
		}

		/// <summary>
		/// Gets or sets the value of the blue process.
		/// </summary>
		/// <value>The color of the blue process.</value>
		public int ProcColorB
		{
			get { return ReadIntegerText("ProcColorB", 255); }
			set
			{
				WriteText("ProcColorB", value + string.Empty, true);
			}
		}


		/// <summary>
		/// Gets the red process color last write time.
		/// </summary>
		/// <value>The last write time of the red process color.</value>
		public DateTime ProcColorRLastWriteTime
		{
			get { return GetLastWriteTime("ProcColorR", ".txt"); }
		}

		/// <summary>
		/// Gets the green process color last write time.
		/// </summary>
		/// <value>The last write time of the green process color.</value>
		public DateTime ProcColorGLastWriteTime
		{
			get { return GetLastWriteTime("ProcColorG", ".txt"); }
		}

		/// <summary>
		/// Gets the blue process color last write time.
		/// </summary>
		/// <value>The last write time of the blue process color.</value>
		public DateTime ProcColorBLastWriteTime
		{
			get { return GetLastWriteTime("ProcColorB", ".txt"); }
		}

		public DateTime ProcValueLastWriteTime
		{
			get { return GetLastWriteTime("ProcValue", ".txt"); }
		}

		/// <summary>
		/// Gets or sets the value of the red actuator.
		/// </summary>
		/// <value>The actual color of the red.</value>
		public int ActColorR
		{
			get { return ReadIntegerText("ActColorR", 255); }
			set { WriteText("ActColorR", value + string.Empty); }
		}

		/// <summary>
		/// Gets or sets the value of the green actuator.
		/// </summary>
		/// <value>The actual color of the green.</value>
		public int ActColorG
		{
			get { return ReadIntegerText("ActColorG", 255); }
			set { WriteText("ActColorG", value + string.Empty); }
		}

		/// <summary>
		/// Gets or sets the value of the blue actuator.
		/// </summary>
		/// <value>The actual color of the blue.</value>
		public int ActColorB
		{
			get { return ReadIntegerText("ActColorB", 255); }
			set { WriteText("ActColorB", value + string.Empty); }
		}

		/// <summary>
		/// Gets or sets the actual color.
		/// </summary>
		/// <value>The actual color.</value>
		public Color ActColor
		{
			// Alpha is fixed at 255, so any alpha in a colour that is set is dropped.
			get { return Color.FromArgb(255, ActColorR, ActColorG, ActColorB); }
			set
			{
				ActColorR = value.R;
				ActColorG = value.G;
				ActColorB = value.B;
			}
		}

		public Color ProcColor
		{
			get { return Color.FromArgb(255, ProcColorR, ProcColorG, ProcColorB); }
			set
			{
				ProcColorR = value.R;
				ProcColorG = value.G;
				ProcColorB = value.B;
			}
		}

		/// <summary>
		/// Sometimes a color change doesnt arrive in all four values, 
		/// so we have to clean it up here by setting the old color which will overwrite the unwritten part.
		/// </summary>
		/// <param name="onlyTrueIfActProcDiff">if set to <c>true</c> [only true if act proc diff].</param>
		/// <param name="actR">The actual r.</param>
		/// <param name="actG">The actual g.</param>
		/// <param name="actB">The actual b.</param>
		/// <param name="actV">The actual v.</param>
		/// <returns><c>true</c> if any of the four values have changed, <c>false</c> otherwise.</returns>
		public bool HasRGBVChanged(bool onlyTrueIfActProcDiff = false, int actR = -1, int actG = -1, int actB = -1, int actV = -1)
		{
			// Turns on the extra trace lines below; the summary message at the end is written
			// regardless.
			var debug = false;

			if (debug) WriteEventLog($"HasRGBVChanged() LastWriteTime R: {ProcColorRLastWriteTime.ToString("mm:ss.fff")} G: {ProcColorGLastWriteTime.ToString("mm:ss.fff")} B: {ProcColorBLastWriteTime.ToString("mm:ss.fff")} V: {ProcValueLastWriteTime.ToString("mm:ss.fff")}");

			// A channel whose file changed but then stayed unwritten for more than 10 s is treated
			// as an incomplete update. It is reset to the actual value (or to the passed
			// override), and that write is marked as handled.
			if (_lastChangedR != ProcColorRLastWriteTime && DateTime.Now.Subtract(ProcColorRLastWriteTime) > TimeSpan.FromSeconds(10))
			{
				if (debug) WriteEventLog($"_reset red LastWriteTime: {ProcColorRLastWriteTime.ToString()} lastChanged: {_lastChangedR.ToString()} diff now: {DateTime.Now.Subtract(ProcColorRLastWriteTime).ToString()}");
				// -1 means no override was passed, so the stored actual value is used.
				if (actR == -1) actR = ActColorR;
				// This write gives the file a new write time, so on a later call the channel
				// differs from _lastChanged again.
				ProcColorR = actR;
				_lastChangedR = ProcColorRLastWriteTime;
			}
			if (_lastChangedG != ProcColorGLastWriteTime && DateTime.Now.Subtract(ProcColorGLastWriteTime) > TimeSpan.FromSeconds(10))
			{
				if (debug) WriteEventLog($"_reset green LastWriteTime: {ProcColorGLastWriteTime.ToString()} lastChanged: {_lastChangedG.ToString()} diff now: {DateTime.Now.Subtract(ProcColorGLastWriteTime).ToString()}");
				if (actG == -1) actG = ActColorG;
				ProcColorG = actG;
				_lastChangedG = ProcColorGLastWriteTime;
			}
			if (_lastChangedB != ProcColorBLastWriteTime && DateTime.Now.Subtract(ProcColorBLastWriteTime) > TimeSpan.FromSeconds(10))
			{
				if (debug) WriteEventLog($"_reset blue LastWriteTime: {ProcColorBLastWriteTime.ToString()} lastChanged: {_lastChangedB.ToString()} diff now: {DateTime.Now.Subtract(ProcColorBLastWriteTime).ToString()}");
				if (actB == -1) actB = ActColorB;
				ProcColorB = actB;
				_lastChangedB = ProcColorBLastWriteTime;
			}
			if (_lastChangedValue != ProcValueLastWriteTime && DateTime.Now.Subtract(ProcValueLastWriteTime) > TimeSpan.FromSeconds(10))
			{
				if (debug) WriteEventLog($"_reset value LastWriteTime: {ProcValueLastWriteTime.ToString()} lastChanged: {_lastChangedValue.ToString()} diff now: {DateTime.Now.Subtract(ProcValueLastWriteTime).ToString()}");
				if (actV == -1) actV = ActValue;
				ProcValue = actV;
				_lastChangedValue = ProcValueLastWriteTime;
			}

			// Reports a change only when all four channels have new write times since they were
			// last handled. A partial update waits here until it is complete or is reset after 10
			// s.
			if (_lastChangedR != ProcColorRLastWriteTime && _lastChangedG != ProcColorGLastWriteTime && _lastChangedB != ProcColorBLastWriteTime && _lastChangedValue != ProcValueLastWriteTime)
			{
				_lastChangedR = ProcColorRLastWriteTime;
				_lastChangedG = ProcColorGLastWriteTime;
				_lastChangedB = ProcColorBLastWriteTime;
				_lastChangedValue = ProcValueLastWriteTime;

				var r = ProcColorR;
				var g = ProcColorG;
				var b = ProcColorB;
				var v = ProcValue;

				WriteEventLog($"All four color dimmer values changed -> R={r.ToString()}, G={g.ToString()}, B={b.ToString()}, Value={v.ToString()}");
				if (debug) WriteEventLog("*****************************************************************");
				// Without the filter, any complete four-value update counts as a change. With it,
				// the update must differ from the actual values in at least one channel.
				if (!onlyTrueIfActProcDiff) return true;
				if (actR == -1) actR = ActColorR;
				if (actG == -1) actG = ActColorG;
				if (actB == -1) actB = ActColorB;
				if (actV == -1) actV = ActValue;
				if (v != actV || r != actR || g != actG || b != actB)
				{
					return true;
				}
				WriteEventLog("All four color dimmer values changed but all act values are equal to proc values");
			}
			return false;
		}

		/// <summary>
		/// Gets the value with the percent sign as string.
		/// </summary>
		/// <value>The process value as percent string.</value>
		public string ProcValueAsPercentString => (ProcValue / 255F*100).ToString("0") + "%";
		

		/// <summary>
		/// Gets or sets the type of the color changer.
		/// </summary>
		/// <value>The type of the color changer.</value>
		public ColorType ColorChanger
		{
			get
			{
				// Matching ignores case and surrounding spaces. An empty or unknown entry reads as
				// White, and White is written as an empty entry.
				switch (ReadText("ColorChanger", string.Empty).Trim().ToLower())
				{
					case "":
						return ColorType.White;
					case "rgb256":
						return ColorType.ColorRGBV;
					case "tunablewhite":
						return ColorType.TunableWhite;
					case "cct":
						return ColorType.CctDimmer;
					default:
						return ColorType.White;
				}
			}
			set
			{
				switch (value)
				{
					case ColorType.White:
						WriteText("ColorChanger", string.Empty);
						break;
					case ColorType.ColorRGBV:
						WriteText("ColorChanger", "rgb256");
						break;
					case ColorType.TunableWhite:
						WriteText("ColorChanger", "tunablewhite");
						break;
					case ColorType.CctDimmer:
						WriteText("ColorChanger", "cct");
						break;
					default:
						WriteText("ColorChanger", string.Empty);
						break;
				}
			}
		}

		/// <summary>
		/// Gets or sets the color.
		/// </summary>
		/// <value>The color.</value>
		public Color Color
		{
			get { return ProcColor; }
			set
			{
				ProcColor = value;
			}
		}

		/// <summary>
		/// Gets the color as HEX string, example: #ffffff
		/// </summary>
		/// <value>The hexadecimal color.</value>
		public string HexColor
		{
			get
			{
				var color = Color;
				return $"#{color.R.ToString("X2")}{color.G.ToString("X2")}{color.B.ToString("X2")}";
			}
		}

		#endregion

		#region Static FindAll

		/// <summary>
		/// Gets all HBDimmer.
		/// </summary>
		/// <returns>List&lt;HBDimmer&gt;.</returns>
		public static List<HBDimmer> FindAll()
		{
			// HBNode.HouseBaseRoot is wrapped in an HBRoot so its HouseBasePath is passed on.
			return FindAll(new HBRoot(HBNode.HouseBaseRoot));
		}

		/// <summary>
		/// Finds all.
		/// </summary>
		/// <param name="houseBaseRoot">The house base root.</param>
		/// <returns>List&lt;HBDimmer&gt;.</returns>
		public static List<HBDimmer> FindAll(string houseBaseRoot)
		{
			return (from subNode in HBDevice.GetNode(HouseBaseType.Dimmer, houseBaseRoot ?? null).SubNodes
					select new HBDimmer(subNode.HouseBasePath)).ToList();
		}

		/// <summary>
		/// Finds all.
		/// </summary>
		/// <param name="hbRoot">The hb root.</param>
		/// <returns>List&lt;HBDimmer&gt;.</returns>
		public static List<HBDimmer> FindAll(HBRoot hbRoot)
		{
			return (from subNode in HBDevice.GetNode(HouseBaseType.Dimmer, hbRoot?.HouseBasePath).SubNodes
					select new HBDimmer(subNode.HouseBasePath)).ToList();
		}

		/// <summary>
		/// Finds the by name.
		/// </summary>
		/// <param name="dimmerName">Name of the HBDimmer.</param>
		/// <returns>HBDimmer.</returns>
		public static HBDimmer FindByName(string dimmerName)
		{
			return FindByName(dimmerName, HouseBaseRoot);
		}

		/// <summary>
		/// Finds the by name.
		/// </summary>
		/// <param name="dimmerName">Name of the dimmer.</param>
		/// <param name="houseBaseRoot">The house base root.</param>
		/// <returns>HBDimmer.</returns>
		public static HBDimmer FindByName(string dimmerName, string houseBaseRoot)
		{
			// Returns the first match, ignoring case under the current culture, or null if there
			// is none.
			return FindAll(houseBaseRoot).FirstOrDefault(o => o.EntryName.Equals(dimmerName, StringComparison.CurrentCultureIgnoreCase));
		}

		#endregion

		/// <summary>
		/// Color type of the dimmer. The members after CctDimmer are the names the gateways and
		/// pages compare ColorChanger with: most are other names of the four kinds and share their
		/// value (the scene page's CV, RGB and RGBCV keep the same values as HBScene keeps for
		/// TunableWhite, ColorRGBV and CctDimmer; "rgb256" is the 8-bit RGB); RGBW and RGB10Bit
		/// name kinds ColorChanger never reads. The type is never written as text, so the shared
		/// values do not change what is stored.
		/// </summary>
		public enum ColorType
		{
			White,
			ColorRGBV,
			TunableWhite,
			CctDimmer,
			RGBW,
			RGB10Bit,
			Dimmer = White,
			ColorDimmer = ColorRGBV,
			Color = ColorRGBV,
			RGB = ColorRGBV,
			RGB8Bit = ColorRGBV,
			CV = TunableWhite,
			Cct = CctDimmer,
			XyY = CctDimmer,
			RGBCV = CctDimmer
		}
	}
}
