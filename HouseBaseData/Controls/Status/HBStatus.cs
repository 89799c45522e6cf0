/*
 * Models status controls kept as nodes under Controls/Status. Each status folder holds text
 * settings such as the active and last states, and each of its sub-folders is one HBChoice with a
 * program, an index and a symbol. Constructing from a path string runs MigrateToNewerVersion,
 * which upgrades stored data in two stages keyed on the HbVersion entry; the HBNode constructor
 * skips it, so FindAll migrates every status it lists, while FindStatusByName and the three
 * fixed-status properties do not. Choice order lives in each choice's Index, which the swap and
 * shift methods rewrite in place, and PrepareStatuses merges the statuses on disk into a list of
 * MemoryStatus entries.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace HouseBaseData.Controls.Status
{
	public class HBStatus : HBNode
	{
		/// <summary>
		/// Chains through the HBRoot constructor to the Controls/Status container, so the container
		/// node itself also goes through the migration check.
		/// </summary>
		public HBStatus() : this(new HBRoot(HouseBaseRoot))
		{
		}

		public HBStatus(HBRoot hbRoot) : this(Path.Combine(hbRoot.HouseBasePath, "Controls", "Status"))
		{
		}

		public HBStatus(string houseBasePath) : base(houseBasePath)
		{
			MigrateToNewerVersion();
		}

		public HBStatus(HBNode node) : base(node)
		{
		}

		public HBStatus(HBRoot hbRoot, string entryName) : this(Path.Combine(hbRoot.HouseBasePath, "Controls", "Status", entryName))
		{
		}

		public HBStatus StatusAttend => new HBStatus(GetSubNode("Anwesenheitsstatus"));
		public HBStatus StatusTimeOfYear => new HBStatus(GetSubNode("Jahreszeit"));
		public HBStatus StatusTimeOfDay => new HBStatus(GetSubNode("Tagesstatus"));
		/// <summary>
		/// The rename target is built from the global HouseBaseRoot, not from the root this status
		/// was loaded from.
		/// </summary>
		public string Name { get => EntryName; set => RenameHouseBaseNode(Path.Combine(HouseBaseRoot, "Controls", "Status", value)); }
		public string Description { get => ReadText("Description", "", false); set => WriteText("Description", value, false); }
		public int Index { get => ReadIntegerText("Index", 0); set => WriteText("Index", value.ToString(), false); }
		public string ActiveState { get => ReadText("ActStatus", "", false); set => WriteText("ActStatus", value, false); }
		public string ProcChoice { get => ReadText("ProcStatus", "", false); set => WriteText("ProcStatus", value, false); }
		public string LastActiveState { get => ReadText("LastStatus", "", false); set => WriteText("LastStatus", value, false); }
		public string LastActiveTime { get => ReadText("LastStatusChg", "", false); set => WriteText("LastStatusChg", value, false); }
		public string TimerTime { get => ReadText("TimerTime", "", false); set => WriteText("TimerTime", value, false); }
		public string TimerStatus { get => ReadText("TimerStatus", "", false); set => WriteText("TimerStatus", value, false); }
		public bool DontShow { get => ReadBooleanText("DontShow", false); set => WriteText("DontShow", value.ToString(), false); }
		/// <summary>
		/// True for the three built-in entries, matched by entry name with case ignored.
		/// </summary>
		public bool IsFixed => (IsDayStatus || IsTimeOfYearStatus || IsAttendStatus);
		public bool IsAttendStatus => EntryName.Equals("Anwesenheitsstatus", StringComparison.CurrentCultureIgnoreCase);
		public bool IsDayStatus => EntryName.Equals("Tagesstatus", StringComparison.CurrentCultureIgnoreCase);
		public bool IsTimeOfYearStatus => EntryName.Equals("Jahreszeit", StringComparison.CurrentCultureIgnoreCase);

		public bool ProMode
		{
			get => ReadBooleanText("ProMode", false);
			set => WriteBooleanText("ProMode", value);
		}

		public bool AutomaticMode
		{
			// Reads false when the node does not exist or ProMode is on; otherwise it returns the
			// stored value, which defaults to true.
			get => Exists() && !ProMode && ReadBooleanText("AutomaticMode", true);
			set => WriteBooleanText("AutomaticMode", value);
		}

		/// <summary>
		/// Held only in memory. GetNextChoiceIndex sets it and SwapNextChoiceIndex compares against
		/// it, so call GetNextChoiceIndex on the same instance before swapping forward.
		/// </summary>
		public int NextChoiceIndex { get; set; }

		public DateTime LastChangeDateTime
		{
			// Uses the folder's last write time as the change time; a folder that does not exist
			// reads as DateTime.MinValue, and Refresh re-reads the file system info before the
			// value is taken.
			get
			{
				var houseBaseStatusControl = new DirectoryInfo(HouseBasePath);

				if (!houseBaseStatusControl.Exists)
				{
					return DateTime.MinValue;
				}

				houseBaseStatusControl.Refresh();
				return houseBaseStatusControl.LastWriteTime;
			}
			// Setting does nothing when the folder does not exist.
			set
			{
				var houseBaseStatusControl = new DirectoryInfo(HouseBasePath);
				if (houseBaseStatusControl.Exists)
					Directory.SetLastWriteTime(HouseBasePath, value);
			}
		}

		/// <summary>
		/// Rebuilt from the sub-folders on every access, so each use sees the current disk state.
		/// </summary>
		public List<HBChoice> Choices => FindAllChoices();

		private List<HBChoice> FindAllChoices()
		{
			return SubNodes.Select(subnode => new HBChoice(subnode)).ToList();
		}

		/// <summary>
		/// hbRoot only decides where the node is created; GetNextIndex scans the statuses under the
		/// global HouseBaseRoot. For example, existing indexes 1 and 4 give the new status index 5.
		/// </summary>
		public static HBStatus CreateNewStatus(string statusName, string description = "", HBRoot hbRoot = null)
		{
			if (hbRoot == null)
				hbRoot = new HBRoot(HouseBaseRoot);

			var statusNode = new HBStatus(hbRoot).CreateSubNode(statusName, false);

			var newStatus = new HBStatus(statusNode)
			{
				Description = description,
				LastActiveState = string.Empty,
				ActiveState = string.Empty,
				ProcChoice = string.Empty,
				TimerStatus = string.Empty,
				TimerTime = 0.ToString(),
				Index = GetNextIndex()
			};
			return newStatus;
		}

		/// <summary>
		/// The new choice becomes ActiveState only when at least one choice already existed, so the
		/// first choice of a status leaves ActiveState unchanged. A non-empty index goes through
		/// int.Parse, so non-numeric text throws FormatException; an empty one takes
		/// GetNextChoiceIndex, which runs after the new folder has been created.
		/// </summary>
		public void CreateNewChoice(string name, string description = "", string program = "", string index = "", string symbol = "", string colorText = "", string colorTextPressed = "", string colorBackground = "", string colorBackgroundPressed = "")
		{
			// latest node becomes active state
			if (Choices.Any())
				ActiveState = name;
			var hbChoice = new HBChoice(CreateSubNode(name, false))
			{
				Description = description,
				Program = program,
				Index = !string.IsNullOrEmpty(index) ? int.Parse(index) : GetNextChoiceIndex(),
				Symbol = symbol,
				ForegroundColor = colorText,
				ForegroundColorPressed = colorTextPressed,
				BackgoundColor = colorBackground,
				BackgoundColorPressed = colorBackgroundPressed,
			};
			// SaveChoice writes the program, the index, a non-empty description and the symbol to
			// the folder again; the color values are set only through the HBChoice setters above.
			SaveChoice(hbChoice);
		}

		public void SaveChoice(HBChoice newChoice, HBChoice oldChoice = null)
		{
			// When an old choice is given and its name differs with case ignored, the folder is
			// moved first so that the writes below land in the renamed folder; a change of case
			// alone is not moved.
			if (oldChoice != null)
			{
				// The name has changed! Rename it!
				if (!oldChoice.EntryName.Equals(newChoice.EntryName, StringComparison.InvariantCultureIgnoreCase))
				{
					IOAccess.DirectoryMove(Path.Combine(HouseBasePath, oldChoice.EntryName), Path.Combine(HouseBasePath, newChoice.EntryName), false);
				}
			}

			var choiceCtl = new HBNode(Path.Combine(HouseBasePath, newChoice.EntryName));
			if (!choiceCtl.Exists())
				choiceCtl.MakePath();

			choiceCtl.WriteText("Prg", newChoice.Program, false);
			choiceCtl.WriteText("Index", !string.IsNullOrEmpty(newChoice.Index.ToString()) ? newChoice.Index.ToString() : GetNextChoiceIndex().ToString(), false);
			// An empty description leaves any stored description untouched.
			if (!string.IsNullOrEmpty(newChoice.Description))
				choiceCtl.WriteText("Description", newChoice.Description, false);
			choiceCtl.WriteText("Symbol", newChoice.Symbol, false);
		}

		public static HBStatus FindStatusByName(string stateName, HBRoot hbRoot = null)
		{
			if (hbRoot == null)
				hbRoot = new HBRoot(HouseBaseRoot);
			
			var path = new HBStatus(hbRoot).GetSubNode(stateName);
			return new HBStatus(path);
		}

		/// <summary>
		/// Returns the highest index of all statuses plus one: with no statuses it returns 1, and
		/// with indexes 1 and 4 it returns 5. FindAll reads from the global root here.
		/// </summary>
		public static int GetNextIndex()
		{
			var indexMax = 0;
			var statuses = FindAll();

			if (statuses != null)
			{
				foreach (var status in statuses)
				{
					var indexValue = status.Index;
					if (indexValue > indexMax)
						indexMax = indexValue;
				}
				indexMax++;
			}

			return indexMax;
		}

		/// <summary>
		/// Starts from 0, so negative indexes never win; indexes 0, 2 and 5 give 6, which is also
		/// stored in NextChoiceIndex.
		/// </summary>
		public int GetNextChoiceIndex()
		{
			var indexMax = 0;

			foreach (var hbChoice in SubNodes.Select(subnode => new HBChoice(subnode)))
			{
				var indexValue = hbChoice.Index;
				if (indexValue > indexMax) indexMax = indexValue;
			}

			NextChoiceIndex = ++indexMax;
			return NextChoiceIndex;
		}

		/// <summary>
		/// Shifts only indexes strictly above startIndex up by one: with startIndex 2, indexes 1,
		/// 2, 3, 4 become 1, 2, 4, 5, leaving 3 free.
		/// </summary>
		public void MoveAllChoiceIndexesForward(int startIndex)
		{
			foreach (var hbChoice in SubNodes.Select(subnode => new HBChoice(subnode)))
			{
				var indexValue = hbChoice.Index;
				if (indexValue > startIndex)
				{
					indexValue++;
					hbChoice.Index = indexValue;
				}
			}
		}

		/// <summary>
		/// Shifts only indexes strictly below startIndex down by one: with startIndex 3, indexes 1,
		/// 2, 3, 4 become 0, 1, 3, 4.
		/// </summary>
		public void MoveAllChoiceIndexesBackward(int startIndex)
		{
			foreach (var hbChoice in SubNodes.Select(subnode => new HBChoice(subnode)))
			{
				var indexValue = hbChoice.Index;
				if (indexValue < startIndex)
				{
					indexValue--;
					hbChoice.Index = indexValue;
				}
			}
		}

		/// <summary>
		/// Swaps the named choice at index with its neighbour at index + 1; when index + 1 equals
		/// NextChoiceIndex, nextIndex falls back to index and nothing moves. The neighbour is moved
		/// first, and the name test in the second check keeps it from matching again at its new
		/// index. For example, with the named choice at 2 and its neighbour at 3, the neighbour
		/// becomes 2 and the named choice 3.
		/// </summary>
		public void SwapNextChoiceIndex(int index, string name)
		{
			var nextIndex = index + 1;
			if (nextIndex == NextChoiceIndex)
				nextIndex = index;


			var foundFirst = false;
			var foundSecond = false;

			foreach (var hbChoice in Choices)
			{
				if (hbChoice.Index == nextIndex)
				{
					hbChoice.Index = index;
					foundFirst = true;
				}

				if (hbChoice.Index == index && hbChoice.EntryName == name)
				{
					hbChoice.Index = nextIndex;
					foundSecond = true;
				}

				if (foundFirst && foundSecond)
				{
					break;
				}
			}
		}

		/// <summary>
		/// previousIndex is taken before index is clamped, and both are floored at 0, so a choice
		/// at index 0 stays where it is. From index 3, the choice at 2 moves to 3 and the named
		/// choice moves to 2.
		/// </summary>
		public void SwapPreviousChoiceIndex(int index, string name)
		{
			int previousIndex = index - 1;
			if (index < 0)
				index = 0;
			if (previousIndex < 0)
				previousIndex = 0;

			var foundFirst = false;
			var foundSecond = false;

			foreach (var hbChoice in Choices)
			{
				if (hbChoice.Index == previousIndex)
				{
					hbChoice.Index = index;
					foundFirst = true;
				}

				if (hbChoice.Index == index && hbChoice.EntryName == name)
				{
					hbChoice.Index = previousIndex;
					foundSecond = true;
				}

				if (foundFirst && foundSecond)
				{
					break;
				}
			}
		}

		/// <summary>
		/// Returns an empty list when the container does not exist; each entry is built from its
		/// path string, so listing a status also runs its migration.
		/// </summary>
		public static List<HBStatus> FindAll(HBRoot hbRoot = null)
		{
			if (hbRoot == null)
				hbRoot = new HBRoot(HouseBaseRoot);

			var lisOfHouseBaseStatus = new List<HBStatus>();

			var allStatusControl = new HBStatus(hbRoot);

			if (allStatusControl.Exists())
			{
				foreach (var statusControl in allStatusControl.SubNodes)
				{
					lisOfHouseBaseStatus.Add(new HBStatus(statusControl.HouseBasePath));
				}
			}
			return lisOfHouseBaseStatus;
		}

		public static List<HBStatus> FindAllSortedByDisplaName(HBRoot hbRoot = null)
		{
			if (hbRoot == null)
				hbRoot = new HBRoot(HouseBaseRoot);

			return FindAll(hbRoot).OrderBy(o => o.DisplayName).ToList();
		}

		/// <summary>
		/// Gets Choice
		/// </summary>
		/// <returns></returns>
		public HBChoice GetActiveChoice()
		{
			// find choice node
			return new HBChoice(GetSubNode(ActiveState));
		}

		/// <summary>
		/// Gets Active Choice Localized
		/// </summary>
		public string GetActiveChoiceLocalized()
		{
			// GetActiveChoice wraps the sub-node named by ActiveState without checking that it
			// exists.
			return GetActiveChoice().LocalizedDisplayName;
		}

		/// <summary>
		/// Gets Proc Choice
		/// </summary>
		public HBChoice GetProcChoice()
		{
			// find choice node
			return new HBChoice(GetSubNode(ProcChoice));
		}

		/// <summary>
		/// Gets Proc Choice Localized
		/// </summary>
		public string GetProcChoiceLocalized()
		{
			return GetProcChoice().LocalizedDisplayName;
		}

		public HBChoice FindChoiceByName(string name)
		{
			// Returns the first match in sub-folder order, comparing the name against both the
			// description and the folder name with case ignored. A tagged description such as
			// "[!DE]Ferien[!EN]..." therefore matches only by its folder name.
			return Choices.FirstOrDefault(c =>
			                              string.Equals(c.Description, name,
			                                            StringComparison.CurrentCultureIgnoreCase)
			                              || string.Equals(c.EntryName, name, StringComparison.CurrentCultureIgnoreCase));
		}

		private void MigrateToNewerVersion()
		{
			if (!Exists())
				return;
			// A missing HbVersion reads as 0. Both stages test this single value, so a node at 0
			// runs stage one and then stage two in the same call.
			var version = ReadFloatText("HbVersion", 0);
			if ((GlobalParameters.CurrentHbVersion >= 7.01) && (version < 7.0f))
			{
				// Stage one splits the old single "choice" text into one folder per entry:
				// "Zuhause;Ferien" gives a folder Zuhause with index 0 and a folder Ferien with
				// index 1, each taking its program from the matching Prg_ text.
				if (ExistsText("choice"))
				{
					var txt = ReadText("choice", "", false);
					var choices = txt.Split(';');
					var index = 0;
					foreach (var choice in choices)
					{
						var subnode = choice.Replace(";", string.Empty);
						var safeEntryName = subnode;

						// Characters not allowed in file names become '_' in the folder name,
						// while Description keeps the raw text.
						foreach (var test in Path.GetInvalidFileNameChars())
							safeEntryName = safeEntryName.Replace(test, '_');

						var currentchoice = new HBChoice(Path.Combine(HouseBasePath, safeEntryName));
						currentchoice.MakePath();
						currentchoice.Description = subnode;
						currentchoice.Program = ReadText("Prg_" + subnode, "", false);
						currentchoice.Index = index++;
					}
				}

				WriteText("HbVersion", "7.01", false);
				WriteEventLog("Converted from older version to 7.01...");
			}

			// Stage two deletes the Prg_ texts and the "choice" text that stage one reads, so
			// stage one has to run before it.
			if ((GlobalParameters.CurrentHbVersion >= 8.0) && (version < 8.0))
			{
				foreach (var file in FindAttributes("Prg_*.txt", true))
					DeleteText(file);

				DeleteText("choice");

				// For the three built-in statuses, known choices get a symbol and a
				// language-tagged description. Descriptions are replaced only when they are empty
				// or still equal the entry name, so edited text is kept.
				if (IsAttendStatus)
				{
					if (string.IsNullOrWhiteSpace(Description) || Description.Equals("Anwesenheit", StringComparison.CurrentCultureIgnoreCase))
					{
						Description = "[!DE]Anwesenheit[!EN]Presence[!FR]Présence";
					}

					foreach (var choice in Choices)
					{
						if (choice.EntryName.Equals("AusserHaus", StringComparison.CurrentCultureIgnoreCase))
						{
							choice.Symbol = "tmi-house-out";
							if (string.IsNullOrWhiteSpace(choice.Description) || choice.Description.Equals(choice.EntryName, StringComparison.CurrentCultureIgnoreCase))
								choice.Description = "[!DE]AusserHaus[!EN]Outside[!FR]À l'extérieur";
						}
						else if (choice.EntryName.Equals("Ferien", StringComparison.CurrentCultureIgnoreCase))
						{
							choice.Symbol = "tmi-suitcase";
							if (string.IsNullOrWhiteSpace(choice.Description) || choice.Description.Equals(choice.EntryName, StringComparison.CurrentCultureIgnoreCase))
								choice.Description = "[!DE]Ferien[!EN]Vecation[!FR]Vacances";
						}
						else if (choice.EntryName.Equals("ImBett", StringComparison.CurrentCultureIgnoreCase))
						{
							choice.Symbol = "tmi-bed";
							if (string.IsNullOrWhiteSpace(choice.Description) || choice.Description.Equals(choice.EntryName, StringComparison.CurrentCultureIgnoreCase))
								choice.Description = "[!DE]Imbett[!EN]In bed[!FR]Au Lit";
						}
						else if (choice.EntryName.Equals("Zuhause", StringComparison.CurrentCultureIgnoreCase))
						{
							choice.Symbol = "tmi-house-in";
							if (string.IsNullOrWhiteSpace(choice.Description) || choice.Description.Equals(choice.EntryName, StringComparison.CurrentCultureIgnoreCase))
								choice.Description = "[!DE]Zuhause[!EN]At Home[!FR]À Domicile";
						}
					}
				}
				else if (IsTimeOfYearStatus)
				{

					if (string.IsNullOrWhiteSpace(Description) || Description.Equals("Jahreszeit", StringComparison.CurrentCultureIgnoreCase))
					{
						Description = "[!DE]Jahreszeit[!EN]Time Of Year[!FR]Période de l'année";
					}

					foreach (var choice in Choices)
					{
						if (choice.EntryName.Equals("Fruehling", StringComparison.CurrentCultureIgnoreCase) || choice.EntryName.Equals("Frühling", StringComparison.CurrentCultureIgnoreCase))
						{
							choice.Symbol = "tmi-flower";
							if (string.IsNullOrWhiteSpace(choice.Description) || choice.Description.Equals(choice.EntryName, StringComparison.CurrentCultureIgnoreCase))
								choice.Description = "[!DE]Frühling[!EN]Spring[!FR]Printemps";
						}
						else if (choice.EntryName.Equals("Herbst", StringComparison.CurrentCultureIgnoreCase))
						{
							choice.Symbol = "tmi-leaf";
							if (string.IsNullOrWhiteSpace(choice.Description) || choice.Description.Equals(choice.EntryName, StringComparison.CurrentCultureIgnoreCase))
								choice.Description = "[!DE]Herbst[!EN]Autumn[!FR]Automne";
						}
						else if (choice.EntryName.Equals("Sommer", StringComparison.CurrentCultureIgnoreCase))
						{
							choice.Symbol = "tmi-sun";
							if (string.IsNullOrWhiteSpace(choice.Description) || choice.Description.Equals(choice.EntryName, StringComparison.CurrentCultureIgnoreCase))
								choice.Description = "[!DE]Sommer[!EN]Summer[!FR]Eté";
						}
						else if (choice.EntryName.Equals("Winter", StringComparison.CurrentCultureIgnoreCase))
						{
							choice.Symbol = "tmi-snow";
							if (string.IsNullOrWhiteSpace(choice.Description) || choice.Description.Equals(choice.EntryName, StringComparison.CurrentCultureIgnoreCase))
								choice.Description = "[!DE]Winter[!EN]Winter[!FR]Hiver";
						}
					}
				}
				else if (IsDayStatus)
				{

					if (string.IsNullOrWhiteSpace(Description) || Description.Equals("Tageszeit", StringComparison.CurrentCultureIgnoreCase))
					{
						Description = "[!DE]Tageszeit[!EN]Time of day[!FR]Journée";
					}

					foreach (var choice in Choices)
					{
						if (choice.EntryName.Equals("Abend", StringComparison.CurrentCultureIgnoreCase))
						{
							choice.Symbol = "tmi-sunset";
							if (string.IsNullOrWhiteSpace(choice.Description) || choice.Description.Equals(choice.EntryName, StringComparison.CurrentCultureIgnoreCase))
								choice.Description = "[!DE]Abend[!EN]Evening[!FR]Soir";
						}
						else if (choice.EntryName.Equals("Morgen", StringComparison.CurrentCultureIgnoreCase))
						{
							choice.Symbol = "tmi-sunrise";
							if (string.IsNullOrWhiteSpace(choice.Description) || choice.Description.Equals(choice.EntryName, StringComparison.CurrentCultureIgnoreCase))
								choice.Description = "[!DE]Morgen[!EN]Morning[!FR]Matin";
						}
						else if (choice.EntryName.Equals("Nachmittag", StringComparison.CurrentCultureIgnoreCase))
						{
							choice.Symbol = "tmi-sun";
							if (string.IsNullOrWhiteSpace(choice.Description) || choice.Description.Equals(choice.EntryName, StringComparison.CurrentCultureIgnoreCase))
								choice.Description = "[!DE]Nachmittag[!EN]Afternoon[!FR]Après-midi";
						}
						else if (choice.EntryName.Equals("Nacht", StringComparison.CurrentCultureIgnoreCase))
						{
							choice.Symbol = "tmi-moon";
							if (string.IsNullOrWhiteSpace(choice.Description) || choice.Description.Equals(choice.EntryName, StringComparison.CurrentCultureIgnoreCase))
								choice.Description = "[!DE]Nacht[!EN]Night[!FR]Nuit";
						}
					}
				}

				WriteText("HbVersion", "8.0", false);
				WriteEventLog("Migrated to 8.0...");
			}
        }


		/// <summary>
		/// Entries already in memoryStatuses are kept as they are, matched by EntryName with case
		/// counted; each new status is added with ActStatus copied from its ActiveState at this
		/// moment.
		/// </summary>
		public static List<MemoryStatus> PrepareStatuses(HBRoot houseBaseRoot = null, List<MemoryStatus> memoryStatuses = null)
		{

			if (memoryStatuses == null)
				memoryStatuses = new List<MemoryStatus>();

			if (houseBaseRoot == null)
				houseBaseRoot = new HBRoot(HouseBaseRoot);

			var statusList = FindAll(houseBaseRoot);
			if (statusList == null)
				return memoryStatuses;

			foreach (var status in statusList)
			{
				// check if exist in memory
				if (memoryStatuses.Any(o => o.EntryName.Equals(status.EntryName)))
					continue;

				var memoryStatus = new MemoryStatus { EntryName = status.EntryName, Status = status, ActStatus = status.ActiveState };

				memoryStatuses.Add(memoryStatus);
			}

			// Pruning runs only when the counts differ: memory A, B, C against disk A, B drops C
			// if its node is gone. Filtering produces a new list, so callers must use the returned
			// list rather than the one they passed in.
			if (memoryStatuses.Count != statusList.Count)
			{
				// delete not exists dynamic status
				memoryStatuses = memoryStatuses.Where(memoryStatus => memoryStatus.Status.Exists()).ToList();
			}

			return memoryStatuses;
		}
	}
}
