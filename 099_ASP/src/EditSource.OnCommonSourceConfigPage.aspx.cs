/*
 * Backs a page that edits a video source: on load it resolves the source either as a copy built
 * from its parent's config file or as the stored business object, then fills the list of files
 * excluded from backup. Further handlers let the user add or remove exclusion entries. They also
 * let the user walk from a related device to one of its Status or Variable functions and on to a
 * value, showing that value's StateFunctionVideo in the status command box. All device handlers
 * search CSRelatedHardware by the name selected in ListBoxDevices.
 */
using System;
using System.Collections.Generic;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Persistent.Datensicherung;
using HouseBaseData.Persistent.Hardware_Allgemein;
using HouseBaseData.Persistent.Hardware_Allgemein.Source;
using HouseBaseData.Persistent.Hardware_Allgemein.Source.Computer;
using HouseBaseData.Persistent.Hardware_Basis.Multimedia;
using HouseBaseData.Persistent.Hardware_Basis.Netzwerk;
using HouseBaseData.Persistent.Hardware_Basis.Power;
using HouseBaseData.Persistent.Multimediainteraktion;
using HouseBaseData.Persistent.SystemEinstellungen;
using HouseBuildingObjects.Functional;
using HouseBuildingObjects.MMI;
using InterfacesAndClasses;
using UserControls;

public partial class Panels_Computer_Video_EditSource : CommonSourceConfigPage
{
	protected void Page_Load(object sender, EventArgs e)
	{
		// Postbacks raised for a reload, or by a control whose target contains UpdateTarget, skip
		// the whole load; the backup list is only ever appended to, so running it again would list
		// entries twice.
		if (Page.IsPostBack && (Request["__EVENTARGUMENT"] == "ReloadPage" ||
          (Request["__EVENTTARGET"] != null && Request["__EVENTTARGET"].Contains("UpdateTarget"))))
			return;


		BusinessObject ParentBusinessObject;
		Source ConfigHardwareObject;
		if (!WasInitialCalled)
		{
			// InitPage runs only while WasInitialCalled is false; its result holds the source name
			// first and, when two entries come back, the parent name second.
			CSNames = InitPage(Session["Database"].ToString(), Request.QueryString["CSName"]);
			CSName = CSNames[0];
			if (CSNames.Length == 2)
				ParentCSName = CSNames[1];
		}


		if (ParentCSName != "")
		{
			ParentBusinessObject = GetParentBusinessObject(Session["Database"].ToString(), ParentCSName);
			// With a parent, a new Source is created from the config file named by the parent's
			// concrete source, copied against the parent and passed through Business_Objects.Edit
			// under the file name Name + ".xml" before editing.
			ConfigHardwareObject = (Source)ConfigHardware_DataModel.CreateNew(ParentBusinessObject.ConcreteSource.BlueButtonsConfigFile);
			if (ConfigHardwareObject == null)
				return;
			Video_Source ConfigHardwareObject2 = (Video_Source)ConfigHardwareObject.CopyPersistent(ParentBusinessObject);

			EditGroupSource((Video_Source)Business_Objects.Edit(ConfigHardwareObject2, ConfigHardwareObject2.Name + ".xml"));
		}
		else
		{
			BusinessObject = GetBusinessObject(Session["Database"].ToString(), CSName);
			if (BusinessObject == null)
				return;
			EditGroupSource((Video_Source)BusinessObject.ConcreteSource);
		}
	}


	//----------------------------------------------------
	// Video Menü konfigurieren
	//----------------------------------------------------
	private void EditGroupSource(Video_Source VideoSource)
	{
		// Related-hardware checking is skipped when the user's personal parameter
		// SuppressFunctionWarning under Video Sources Config is set.
		if (!GetPersonalParameterFlag(Session["Database"].ToString(), "Video Sources Config", "SuppressFunctionWarning"))
		{
			CheckFunktionRelatedHardware((Source)VideoSource);
		}
		//Datensicherung
		if (VideoSource.persistence)
		{
			// Stored exclusions go in first; entries from the export file are appended after them.
			for (int i = 0; i < VideoSource.filesnotbackup.Count; i++)
			{
				ListBoxFilesNotBackup.Items.Add(VideoSource.filesnotbackup[i].ToString());
			}
			// nur bei den QT-Systemen überhaupt sinnvoll - für Ferrolaufwerk verarbeitet andere Datensicherung
			try
			{
				if (System.IO.File.Exists(Server.MapPath(VideoSource.QTExportPath)))
				{
					System.IO.StreamReader srFunctionsInClass = System.IO.File.OpenText(Server.MapPath(VideoSource.QTExportPath));
					filesnotbackup LstFilesNotBackup  = new filesnotbackup();
					string strLine;
					while ((strLine = srFunctionsInClass.ReadLine()) != null)
					{
						// Each export line loses its first eight characters and its last one: a
						// 20-character line yields characters 8 to 18, 11 in all. A line shorter
						// than nine characters makes Substring throw, and the empty catch then
						// ends the import, keeping items already added.
						LstFilesNotBackup.list.Add(strLine.Substring(8, strLine.Length - 9));
					}
					srFunctionsInClass.Close();
					//- Liste aktualisieren
					var FilesNotBackup = VideoSource.filesnotbackup;
					for (int j = 0; j < LstFilesNotBackup.list.Count; j++)
					{
						// Only names that FindByFileName does not find among the stored exclusions
						// are added, so stored ones are not listed twice.
						if (FilesNotBackup.FindByFileName((string)LstFilesNotBackup.list[j]) == null)
							ListBoxFilesNotBackup.Items.Add(LstFilesNotBackup.list[j].ToString());
					}
				}
			}
			catch
			{
			}
		}
		else
		{
			// Without persistence the exclusion controls are disabled rather than hidden.
			ListBoxFilesNotBackup.Enabled = false;
			ButtonAddFileNotBackup.Enabled = false;
			ButtonDelFileNotBackup.Enabled = false;
			TextBoxFilesNotBackup.Enabled = false;
		}
	}

	/// <summary>
	/// Holder used only as a buffer for the lines read from the export file.
	/// </summary>
	[Serializable()]
	class filesnotbackup
	{
		public List<object> list = new List<object>();
	}



	protected void ButtonAddFileNotBackupClicked(object sender, EventArgs e)
	{
		// The text is added as typed, with no check for empty or duplicate entries.
		ListBoxFilesNotBackup.Items.Add(TextBoxFilesNotBackup.Text);
		TextBoxFilesNotBackup.Text = "";
	}


	protected void ButtonDelFileNotBackupClicked(object sender, EventArgs e)
	{
		// SelectedIndex is -1 when nothing is selected, which this guard turns into a no-op.
		if (ListBoxFilesNotBackup.SelectedIndex >= 0)
		{
			ListBoxFilesNotBackup.Items.RemoveAt(ListBoxFilesNotBackup.SelectedIndex);
		}
	}


	//----------------------------------------------------
	// Abspielliste Devices Status
	//----------------------------------------------------


	protected void ListBoxDevicesSelectedIndexChanged(object sender, EventArgs e)
	{
		ListBoxVar1.Items.Clear();
		ListBoxVar2.Items.Clear();
		// Resets the status and value fields; it runs before the property list is cleared, so it
		// still looks up the previously selected property name on the newly selected device.
		ListBoxPopertiesSelectedIndexChanged(null, null);
		ListBoxDevicesProperties.Items.Clear();
		foreach (Source Device in CSRelatedHardware)
		{
			if (Device.Name == ListBoxDevices.SelectedValue)
			{
				for (int i = 0; i < Device.functions.Count; i++)
				{
					// Only functions of type Status or Variable are offered as properties.
					if ((string)Device.functions[i].FunctionType == "Status" || (string)Device.functions[i].FunctionType == "Variable")
					{
						ListBoxDevicesProperties.Items.Add(Device.functions[i].FunctionName);
					}
				}
			}
		}
	}

	protected void ListBoxPopertiesSelectedIndexChanged(object sender, EventArgs e)
	{
		//falls schon mal ein Status zugewiesen und gespeichert wurde, hier drin...
		TextBoxStatusCommand.Text = "";
		ListBoxValue.Visible = false;
		TextBoxValue.Text = "";
		foreach (Source Device in CSRelatedHardware)
		{
			if (Device.Name == ListBoxDevices.SelectedValue)
			{
				// The selected function's Variable names another entry in functions, and that
				// entry's functionValues supply the values shown.
				dynamic functionOfDevice = Device.functions.GetFunction(ListBoxDevicesProperties.SelectedValue);
				string Variable = functionOfDevice.Variable;
				if (functionOfDevice.FunctionType.ToString() == "Variable")
				{
					ListBoxValue.Items.Clear();
					TextBoxValue.Text = "";
					TextBoxValue.Visible = true;
				}
				else
				{
					TextBoxValue.Visible = false;
				}

				for (int i = 0; i < Device.functions[Variable].functionValues.Count; i++)
				{
					// A Variable function shows only its first value in the text box; a Status
					// function lists every value for selection.
					if (functionOfDevice.FunctionType.ToString() == "Variable")
					{
						TextBoxValue.Text = Device.functions[Variable].functionValues[0].value;
						break;
					}
					else
					{
						ListBoxValue.Visible = true;
						ListBoxValue.Items.Add(Device.functions[Variable].functionValues[i].value);
					}
				}
				// Reads element 0 only when the function has values; otherwise the field stays empty.
				if (Device.functions[Variable].functionValues.Count > 0)
					TextBoxStatusCommand.Text = Device.functions[Variable].functionValues[0].StateFunctionVideo;
			}
		}
	}

	protected void ListBoxValueSelectedIndexChanged(object sender, EventArgs e)
	{
		foreach (Source Device in CSRelatedHardware)
		{
			if (Device.Name == ListBoxDevices.SelectedValue)
			{
				dynamic functionOfDevice = Device.functions.GetFunction(ListBoxDevicesProperties.SelectedValue);
				string Variable = functionOfDevice.Variable;
				for (int i = 0; i < Device.functions[Variable].functionValues.Count; i++)
				{
					// The first value whose text equals the selection supplies the status command.
					if (ListBoxValue.SelectedValue == Device.functions[Variable].functionValues[i].value)
					{
						TextBoxStatusCommand.Text = Device.functions[Variable].functionValues[i].StateFunctionVideo;
						break;
					}
				}
			}
		}
	}
}
