/*
 * Edits one calendar entry held as a semicolon-separated row: date, HH:MM time, a function name
 * taken from the subdirectories of the house data Functions folder, and up to five parameters. The
 * row is assigned through CsvRow before Init, where it is split and spread over the date box, the
 * hour and minute lists, the function list and five hidden fields. The CsvRow getter rebuilds the
 * row from those controls. ReadOnly and RegisterControls keep the enabled states in step, the
 * parameter button opens a popup sized per function, and the delete button is passed on to the
 * host through DeleteClicked.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.IO;
using InterfacesAndClasses;
using ASP;

public partial class Panels_Computer_Assistants_Calendar_CalendarEntryControl : System.Web.UI.UserControl
{
	/// <summary>
	/// Raised with this control as sender, so a host holding several entries can tell which one
	/// asked to be removed.
	/// </summary>
	public event EventHandler DeleteClicked;

	#region event Page_Init
	/// <summary>
	/// Page intialization
	/// </summary>
	/// <param name="sender"></param>
	/// <param name="e"></param>
	protected void Page_Init(object sender, EventArgs e)
	{
		// Read hour parameters
		for (int i = 0; i < 24; i++)
		{
			// Items are 00 to 23 in order, so an item's index equals its hour; the parsing below
			// relies on that when it sets SelectedIndex, and the minute list follows the same
			// rule.
			ListBoxHour.Items.Add(new System.Web.UI.WebControls.ListItem(i.ToString("00")));
		}

		// Read minute parameters
		for (int i = 0; i < 60; i++)
		{
			ListBoxMinute.Items.Add(new System.Web.UI.WebControls.ListItem(i.ToString("00")));
		}

		// Read new scripts
		ReadScipts();

		// CsvFields splits mCsvRow, so CsvRow must have been assigned before Init. For a row such
		// as d;07:30;X;a the second field is split at the colon, giving hour index 7 and minute
		// index 30; a part that does not parse leaves 0 and selects 00.
		if (CsvFields.Length > 1)
		{
			TextBoxDate.Text = CsvFields[0];
			int lHour;
			int.TryParse(CsvFields[1].Substring(0, CsvFields[1].IndexOf(":")), out lHour);
			ListBoxHour.SelectedIndex = lHour;
			int lMinute;
			int.TryParse(CsvFields[1].Substring(CsvFields[1].IndexOf(":") + 1), out lMinute);
			ListBoxMinute.SelectedIndex = lMinute;
		}

		if (CsvFields.Length > 2)
		{
			// The script name is matched case-insensitively and the matching list value is then
			// assigned, so a name that differs only in case is still selected.
			System.Web.UI.WebControls.ListItem lItem = ListBoxFunctions.Items.Cast<System.Web.UI.WebControls.ListItem>().Where( delegate (System.Web.UI.WebControls.ListItem lI)
			{
				return lI.Value.ToLower() == CsvFields[2].Trim().ToLower();
			}).FirstOrDefault();

			// A name with no matching item leaves the list without a matching selection, so the
			// parameter button stays disabled below.
			if (lItem != null)
			{
				ListBoxFunctions.SelectedValue = lItem.Value;
			}
		}

		// Parameters 1 to 5 come from fields 3 to 7; each is stored encoded in its hidden field,
		// and the CsvRow getter decodes it again. A missing field leaves its hidden field
		// unchanged.
		if (CsvFields.Length >= 4)
			HiddenFieldP1.Value = Visi2Helper.UrlEncode(CsvFields[3]);
		if (CsvFields.Length >= 5)
			HiddenFieldP2.Value = Visi2Helper.UrlEncode(CsvFields[4]);
		if (CsvFields.Length >= 6)
			HiddenFieldP3.Value = Visi2Helper.UrlEncode(CsvFields[5]);
		if (CsvFields.Length >= 7)
			HiddenFieldP4.Value = Visi2Helper.UrlEncode(CsvFields[6]);
		if (CsvFields.Length >= 8)
			HiddenFieldP5.Value = Visi2Helper.UrlEncode(CsvFields[7]);

		// Index 0 is the empty or placeholder item added by ReadScipts, so only a real function
		// enables the parameter button.
		ButtonParameter.GetImageButton().Attributes["disabled"] = (ListBoxFunctions.SelectedIndex > 0 ? string.Empty : "disabled");

		// The key includes ClientID so each entry instance registers its own focus script.
		ScriptManager.RegisterStartupScript(this, this.GetType(), "TryToFocus_" + this.ClientID, "tryToFocus('" + TextBoxDate.ClientID + "');", true);
	}
	#endregion

	#region event Page_Load
	/// <summary>
	/// Load this page
	/// </summary>
	/// <param name="sender"></param>
	/// <param name="e"></param>
	protected void Page_Load(object sender, EventArgs e)
	{
		RegisterControls();
	}
	#endregion

	#region method RegisterControls
	/// <summary>
	/// Regiseter all controls
	/// </summary>
	private void RegisterControls()
	{
		// Called from Page_Load and from the ReadOnly setter, so the enabled states follow
		// ReadOnly whenever it changes.
		ListBoxFunctions.Enabled = !ReadOnly;
		TextBoxDate.Enabled = !ReadOnly;
		ListBoxHour.Enabled = !ReadOnly;
		ListBoxMinute.Enabled = !ReadOnly;
		ButtonParameter.GetImageButton().Attributes["disabled"] = (ListBoxFunctions.SelectedIndex > 0 ? string.Empty : "disabled");
		ButtonDelete.GetImageButton().Attributes["disabled"] = (!ReadOnly ? string.Empty : "disabled");
	}
	#endregion

	#region method ReadScipts
	/// <summary>
	/// Read all scripts
	/// </summary>
	private void ReadScipts()
	{
		// Read scripts
		string lScriptsPath = Path.Combine(Visi2Helper.HouseBasePath, global_asax.BaseName, global_asax.DataName, "Functions");

		// Without the folder a single placeholder item is added; since it sits at index 0, no
		// function counts as selected.
		if (!Directory.Exists(lScriptsPath))
		{
			ListBoxFunctions.Items.Add("??? unknown assistants");
			return;
		}
		else
		{
			// Empty ListItem
			ListBoxFunctions.Items.Add(string.Empty);
		}
		// Each subdirectory name becomes one function item after the empty first item.
		foreach (string lDirName in Directory.GetDirectories(lScriptsPath))
		{
			string lName = Path.GetFileName(lDirName);

			if (string.IsNullOrEmpty(lName))
			{
				continue;
			}

			ListBoxFunctions.Items.Add(lName);
		}
	}
	#endregion

	#region property CsvRow
	/// <summary>
	/// Set or get CSV row
	/// </summary>
	public string CsvRow
	{
		get
		{
			// The getter rebuilds the row from the controls, not from mCsvRow. With no function
			// chosen the row ends in date;HH:MM;; and carries no parameters.
			string lResult = TextBoxDate.Text + ";" + 
					ListBoxHour.SelectedValue + ":" + 
					ListBoxMinute.SelectedValue + ";" + 
					ListBoxFunctions.SelectedValue + ";";

			if (ListBoxFunctions.SelectedIndex > 0)
			{
					lResult = lResult + HttpUtility.UrlDecode(HiddenFieldP1.Value) + ";";
					lResult = lResult + HttpUtility.UrlDecode(HiddenFieldP2.Value) + ";";
					lResult = lResult + HttpUtility.UrlDecode(HiddenFieldP3.Value) + ";";
					lResult = lResult + HttpUtility.UrlDecode(HiddenFieldP4.Value) + ";";
					lResult = lResult + HttpUtility.UrlDecode(HiddenFieldP5.Value);
					// Empty trailing parameters are removed: with only P1 set to a, the row
					// d;07:30;X;a;;;; becomes d;07:30;X;a.
					lResult = lResult.TrimEnd(";".ToCharArray());
			}

			return lResult;
		}
		set
		{
			// Only stored here; the controls are filled from it during Page_Init, so a value set
			// after Init does not reach them.
			mCsvRow = value;
		}
	}

	/// <summary>
	/// Csv splitted in fields
	/// </summary>
	private string[] CsvFields
	{
		get
		{
			return mCsvRow.Split(";".ToCharArray());
		}
	}

	/// <summary>
	/// Local Value for CSV row
	/// </summary>
	private string mCsvRow;
	#endregion

	#region property ReadOnly
	/// <summary>
	/// Set or get the control as ReadOnly
	/// </summary>
	public bool ReadOnly
	{
		get
		{
			return mReadOnly;
		}
		set
		{
			mReadOnly = value;
			RegisterControls();
		}
	}

	/// <summary>
	/// Local value for ReadOnly property
	/// </summary>
	private bool mReadOnly = false;
	#endregion

	#region event ButtonParameterClicked
	/// <summary>
	/// Parameter for this script entry were clicked
	/// </summary>
	/// <param name="sender"></param>
	/// <param name="e"></param>
	protected void ButtonParameterClicked(object sender, EventArgs e)
	{
		string lTestLink = "/ComputerAssistants/EditParameter.aspx?P1=" + Visi2Helper.UrlEncode(ListBoxFunctions.SelectedValue);

		string lLink = lTestLink + 
			"&Init=" + Visi2Helper.UrlEncode(TextBoxDate.Text + ";" +
				ListBoxHour.SelectedValue + ";" +
				ListBoxMinute.SelectedValue);
		// Hidden field values are already encoded and are encoded once more here. FP1 to FP5 pass
		// the hidden fields' client IDs, and Init carries date, hour and minute separated by
		// semicolons.
		lLink = lLink + "&P1=" + Visi2Helper.UrlEncode(HiddenFieldP1.Value);
		lLink = lLink + "&P2=" + Visi2Helper.UrlEncode(HiddenFieldP2.Value);
		lLink = lLink + "&P3=" + Visi2Helper.UrlEncode(HiddenFieldP3.Value);
		lLink = lLink + "&P4=" + Visi2Helper.UrlEncode(HiddenFieldP4.Value);
		lLink = lLink + "&P5=" + Visi2Helper.UrlEncode(HiddenFieldP5.Value);
		lLink = lLink + "&FP1=" + HiddenFieldP1.ClientID;
		lLink = lLink + "&FP2=" + HiddenFieldP2.ClientID;
		lLink = lLink + "&FP3=" + HiddenFieldP3.ClientID;
		lLink = lLink + "&FP4=" + HiddenFieldP4.ClientID;
		lLink = lLink + "&FP5=" + HiddenFieldP5.ClientID;
		lLink = lLink + "&RO=" + ReadOnly;

		HouseBaseAccess lItemProperties = new HouseBaseAccess(
			System.IO.Path.Combine(Visi2Helper.HouseBasePath, global_asax.BaseName, global_asax.DataName,
			"Functions", ListBoxFunctions.SelectedValue));

		int lWidth = 530;
		int lHeight = 330;
		// The popup size comes from PopUpWidth and PopUpHeight in the selected function's folder,
		// falling back to 530 by 330 when that data does not exist.
		if (lItemProperties.Exists())
		{
			lWidth = lItemProperties.ReadIntegerText("PopUpWidth", 530);
			lHeight = lItemProperties.ReadIntegerText("PopUpHeight", 330);
		}

		string lLogScript = @"window.open('" + lLink + @"'," + 
										@"'" + "Parameter" + @"'," + 
										lWidth + @", " +
										lHeight + @", false, 'center=on');";
		// Registered on the page under a fixed key, so only one parameter popup script is emitted
		// per request even with several entries.
		ScriptManager.RegisterStartupScript(this.Page, this.Page.GetType(), "CalendarEditParameter", lLogScript, true);
	}
	#endregion

	#region event ListBoxFunctionsIndexChanged
	/// <summary>
	/// Scrip-assistant was changed
	/// </summary>
	/// <param name="sender"></param>
	/// <param name="e"></param>
	protected void ListBoxFunctionsIndexChanged(object sender, EventArgs e)
	{
		ButtonParameter.GetImageButton().Attributes["disabled"] = (ListBoxFunctions.SelectedIndex > 0 ? string.Empty : "disabled");
		RegisterControls();
	}
	#endregion

	#region event ButtonDeleteClicked
	/// <summary>
	/// Raise event DeleteClicked
	/// </summary>
	/// <param name="sender"></param>
	/// <param name="e"></param>
	protected void ButtonDeleteClicked(object sender, EventArgs e)
	{
		// With no subscriber the click is ignored.
		if (DeleteClicked != null)
		{
			DeleteClicked(this, e);
		}
	}
	#endregion
}
