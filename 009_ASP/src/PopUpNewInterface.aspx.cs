/*
 * Handles the new-interface pop-up. On first load it fills the type list from template folders. On
 * a valid postback it copies the chosen template into a new folder under Interface and sends the
 * browser to that entry's configuration page. The validator and the save handler both map the name
 * through MakeCompatibleFileName, so they test the same folder.
 */
using System;
using System.IO;
using System.Web.UI;
using System.Web.UI.WebControls;


public class Panels_Computer_Assistants_Interface_PopUpNewInterface: Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
	protected TextBox TextBoxName;
	protected RequiredFieldValidator reqName;
	protected TextBox TextBoxDescription;
	protected ListBox ListBoxType;
	protected CustomValidator cusCustom;
	protected ASP.usercontrols_button_ascx ButtonSave;
	protected ASP.usercontrols_button_ascx ButtonClose;

	protected System.Web.Profile.DefaultProfile Profile
	{
		get
		{
			return (System.Web.Profile.DefaultProfile)Context.Profile;
		}
	}

	protected ASP.global_asax ApplicationInstance
	{
		get
		{
			return (ASP.global_asax)Context.ApplicationInstance;
		}
	}

	protected void Page_Load(object sender, EventArgs e)
	{
		// The right check runs on every request, postbacks included, so a direct post to the save
		// handler is refused too.
		// Adding an interface: the right the interface list checks before it opens this pop-up.
		SecurityHelper.CheckRight("Interface_Add");

		if (!IsPostBack)
		{
			FillListbox();
		}
	}

	private void FillListbox()
	{
		ListBoxType.Items.Clear();
		// Keeps only folder names that start with the prefix and have no "-Configurator" after it,
		// and shows them without the prefix. For example, InterfaceComputerAssistant-Foo appears
		// as Foo, while InterfaceComputerAssistant-Foo-Configurator is skipped.
		foreach (string path in Directory.GetDirectories(Visi2Helper.TemplatePath))
		{
			string itemvalue = Path.GetFileName(path);
			if (!string.IsNullOrEmpty(itemvalue))
			{
				const string prefix = "InterfaceComputerAssistant-";
				if (itemvalue.StartsWith(prefix) && itemvalue.IndexOf("-Configurator", prefix.Length) == -1)
				{
					ListBoxType.Items.Add(new ListItem(itemvalue.Substring(prefix.Length), itemvalue));
				}
			}
		}

	}

	protected void CustomValidation(object sender, ServerValidateEventArgs e)
	{
        // Valid only when no folder with the converted name exists yet.
        e.IsValid = !Directory.Exists(Path.Combine(Visi2Helper.HouseBasePath, "Interface",
											InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxName.Text)));
	}

	protected void ButtonSaveClicked(object sender, EventArgs e)
	{
		string templatePath = Path.Combine(Visi2Helper.TemplatePath, ListBoxType.SelectedValue);

		string destinationPath = Path.Combine(Visi2Helper.HouseBasePath, "Interface", InterfacesAndClasses.HelperFunctions.MakeCompatibleFileName(TextBoxName.Text));
		InterfacesAndClasses.HouseBaseAccess entry = new InterfacesAndClasses.HouseBaseAccess(destinationPath);

		// Nothing is created when a validator failed or no type is selected.
		if (Page.IsValid && !string.IsNullOrEmpty(ListBoxType.SelectedValue))
		{
			try
			{
				Visi2Helper.InstantiateFromTemplate(templatePath, destinationPath, TextBoxDescription.Text);
				// The redirect is done by startup script, so it runs after the postback response
				// loads.
				ClientScript.RegisterStartupScript(GetType(), string.Empty, "location.href = 'ConfigInterface.aspx?interface=" + Visi2Helper.UrlEncode(entry.EntryName) + "';", true);
			}
			catch (Exception ex)
			{
				// Removes the partly created folder before rethrowing with a German message that
				// means "could not create the new interface".
				Directory.Delete(destinationPath, true);
				throw new Exception("Neues Interface konnte nicht angelegt werden.", ex);
			}
		}
	}
}
