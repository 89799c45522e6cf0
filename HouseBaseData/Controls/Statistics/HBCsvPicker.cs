/*
 * Manages named CSV picker definitions kept as nodes under Controls/Statistics/CSVPickers. Each
 * picker holds a Files sub-node with .csv files and a Values sub-node whose children describe
 * columns, and its settings are plain text entries on the picker node. The static FindAll,
 * FindByName and CreateNewCsvPicker locate or build pickers; CreateNewCsvPicker creates the Files
 * and Values sub-nodes that the instance members read from.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace HouseBaseData.Controls.Statistics
{
	public class HBCsvPicker : HBNode
	{
		/// <summary>
		/// Static field initializer, so the path is built once from HouseBaseRoot when the type is
		/// first used and does not follow a later change of that root.
		/// </summary>
		public static string RootPath = Path.Combine(HBNode.HouseBaseRoot, "Controls", "Statistics", "CSVPickers");

		public HBCsvPicker(string houseBasePath) : base(houseBasePath)
		{

		}

		public HBCsvPicker(HBNode node) : base(node)
		{

		}

		public List<string> CsvFiles => FileNode.FindAttributesWithExt("csv", true);

		public HBNode FileNode => GetSubNode("Files");
	
		/// <summary>
		/// Builds a fresh list on every access, one HBCsvValue per child of the Values node, so
		/// repeated reads in a loop re-enumerate the node each time.
		/// </summary>
		public List<HBCsvValue> CsvValues => GetSubNode("Values").SubNodes.Select(subNode => new HBCsvValue(subNode.HouseBasePath)).ToList();

		public string Description { get => ReadText("Description", "", false); set => WriteText("Description", value, false); }

		public string LongDescription { get => ReadText("LongDescription", "", false); set => WriteText("LongDescription", value, false); }

		public string Command { get => ReadText("Command", "", false); set => WriteText("Command", value, false); }

		public string FileNameFormat { get => ReadText("FileNameFormat", "", false); set => WriteText("FileNameFormat", value, false); }

		public string LastFile { get => ReadText("LastFile", "", false); set => WriteText("LastFile", value, false); }

		/// <summary>
		/// The stored key is spelled PickIntervallInSec; renaming it would leave existing values
		/// unread and fall back to 10.
		/// </summary>
		public int PickIntervalInSec { get => ReadIntegerText("PickIntervallInSec", 10); set => WriteText("PickIntervallInSec", value.ToString(), false); }

		/// <summary>
		/// With no stored value this reads as now minus one day, one hour, one minute and one
		/// second. The format string is passed to the read only; the write call takes none.
		/// </summary>
		public DateTime LastInterval { get => ReadDateTimeText("LastInterval", DateTime.Now.Subtract(new TimeSpan(1, 1, 1, 1)), "dd.MM.yyyy HH:mm:ss"); set => WriteDateTimeText("LastInterval", value, false); }

		/// <summary>
		/// Returns null instead of adding when any existing value already has the same column
		/// title; only titles are compared here, not names.
		/// </summary>
		public HBCsvValue AddCsvValue(string name, string path, string columntitle, string description = "")
		{
			if(CsvValues.Any(o=>o.ColumnTitle == columntitle))
				return null;

			var hbCsvValue = new HBCsvValue(GetSubNode("Values").CreateSubNode(name, false));
			hbCsvValue.ColumnTitle = columntitle;
			hbCsvValue.HBPath = path;
			hbCsvValue.Description = description;
			return hbCsvValue;
		}

		public void RemoveCsvValue(string name)
		{
			HBCsvValue hbCsvValue = new HBCsvValue(GetSubNode("Values").GetSubNode(name));
			hbCsvValue.Delete();
		}

		public static List<HBCsvPicker> FindAll()
		{
			if (!new HBNode(RootPath).Exists())
				new HBNode(RootPath).MakePath();
		
			return new HBNode(RootPath).SubNodes.Select(subNode => new HBCsvPicker(subNode.HouseBasePath)).ToList();
		}

		public static HBCsvPicker FindByName(string name)
		{

			return new HBCsvPicker(new HBNode(RootPath).GetSubNode(name));
		}

		public static HBCsvPicker CreateNewCsvPicker(string name)
		{
			var csvControl = new HBCsvPicker(new HBNode(RootPath).CreateSubNode(name, true));
			csvControl.CreateSubNode("Files", true);
			csvControl.CreateSubNode("Values", true);
			csvControl.Command = "";
			csvControl.Description = "";
			csvControl.FileNameFormat = "yyyy-MM-dd";
			csvControl.LongDescription = "";
			// Stores 0, so a new picker does not take the read fallback of 10 seconds.
			csvControl.PickIntervalInSec = 0;
			return csvControl;
		}
		/// <summary>
		/// Lösche CSV Datei
		/// </summary>
		/// <param name="fileName">"nur der Dateiname ohne Exension"</param>
		public void DeleteCsvFile(string fileName)
		{
			// Wrapping the Files node in a picker makes deleteCsv resolve HouseBasePath to the
			// Files folder, so fileName "data" removes Files/data.csv.
			HBCsvPicker control = new HBCsvPicker(GetSubNode("Files"));
			control.deleteCsv(fileName);
		}
		/// <summary>
		/// Lösche CSV Value
		/// </summary>
		/// <param name="valueName">"dar Name der Liste x.csv nicht der Value Name "</param>
		public void DeleteCsvValue(string valueName)
		{
			HBCsvPicker control = new HBCsvPicker(GetSubNode("Values"));
			if (control.GetSubNode(valueName).Exists())
				control.GetSubNode(valueName).Delete();

		}
		private void deleteCsv(string propName)
		{
			// Deletes only when the file is there, so a name with no file does nothing.
			if (Existscsv(propName))
				IOAccess.FileDelete(Path.Combine(HouseBasePath, propName + ".csv"));
		}
		public bool Existscsv(string propName)
		{
			return File.Exists(Path.Combine(HouseBasePath, propName + ".csv"));
		}

		/// <summary>
		/// Gibt Wert anhand seines Namens zurück.
		/// </summary>
		/// <param name="name">Der Hasargs Name ist gemeint. Z.B. Schalter1 bzw beim Dimmer Dim</param>
		/// <returns></returns>
		public HBCsvValue GetCsvValueByName(string name)
		{
			if (GetSubNode("Values").GetSubNode(name).Exists())
				return new HBCsvValue(GetSubNode("Values").GetSubNode(name));
			return null;
		}
	}

	public class HBCsvValue : HBNode
	{
		public HBCsvValue(string houseBasePath) : base(houseBasePath)
		{
		}

		public HBCsvValue(HBNode node) : base(node)
		{
		}

		public string Description { get => ReadText("Description", "", false); set => WriteText("Description", value, false); }

		public string ColumnTitle { get => ReadText("ColumnTitle", "", false); set => WriteText("ColumnTitle", value, false); }

		public string HBPath { get => ReadText("HBPath", "", false); set => WriteText("HBPath", value, false); }

		public string Rule { get => ReadText("Rule", "", false); set => WriteText("Rule", value, false); }
	}
}
