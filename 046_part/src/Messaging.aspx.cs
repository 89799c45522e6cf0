/*
 * Builds a message inbox page from text files in per-category folders under the house base path,
 * with tab buttons to filter them. On each load, the selected tab is restored from the hidden
 * Current field. Every category folder is then rendered as MessageEntry controls, and the
 * containers are shown or hidden to match the pressed button. A tab click runs after the load,
 * stores its category in Current so it survives the next postback, and reapplies visibility.
 */
using System;
using System.IO;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Messageing_Messaging : Visi2PageBase
{
	protected void Page_Load(object sender, EventArgs e)
	{
		Visi2Helper.SetLastAccessed(Page, Session);
		// Must run before ShowHideMessages, because visibility reads the Pressed flags that are
		// restored here from Current.
		UpdateButtons();
		InitMessages();
		ShowHideMessages();
		ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "updateScrollButtonsTab();", true);
	}

	private void ShowHideMessages()
	{
		// The all tab shows the four categories together but leaves the archive hidden; the
		// archive appears only under its own tab.
		DivMessagesAlert.Attributes["style"] = (ButtonAll.Pressed || ButtonAlerts.Pressed) ? string.Empty : "display:none";
		DivMessagesWarning.Attributes["style"] = (ButtonAll.Pressed || ButtonWarnings.Pressed) ? string.Empty : "display:none";
		DivMessagesInfo.Attributes["style"] = (ButtonAll.Pressed || ButtonInfos.Pressed) ? string.Empty : "display:none";
		DivMessagesMessage.Attributes["style"] = (ButtonAll.Pressed || ButtonMessages.Pressed) ? string.Empty : "display:none";

		DivMessagesArchive.Attributes["style"] = ButtonArchive.Pressed ? string.Empty : "display:none";
	}

	private void InitMessages()
	{
		int countMessages = 0;

		countMessages += LoadMessages(ButtonAlerts, "Alert");
		countMessages += LoadMessages(ButtonWarnings, "Warning");
		countMessages += LoadMessages(ButtonInfos, "Info");
		countMessages += LoadMessages(ButtonMessages, "Message");
		// The archive count goes on its own button and is not added to the total, so the all
		// button sums only alerts, warnings, infos and messages.
		LoadMessages(ButtonArchive, "Archive");

		SetCountOfMessagesToButton(ButtonAll, "Alle", countMessages);
	}

	private int LoadMessages(UserControls_Button button, string type)
	{
		var path = Visi2Helper.HouseBasePath + "/Controls/Messageing/Chanels/Local/In/InBox/" + type;

		if (!Directory.Exists(path))
		{
			HouseBaseData.IOAccess.DirectoryCreate(path);
		}

		// Files ending in .att.txt are excluded from both the list and the count. The rest are
		// sorted newest first by last write time, so the cap below keeps the most recent ones.
		var messages = Directory.GetFiles(path, "*.txt")
			.Where(name => !name.ToLower().EndsWith(".att.txt"))
			.OrderByDescending(d => new FileInfo(d).LastWriteTime)
			.ToArray();
		// This count covers every matching file, not only those that get rendered.
		var countMessages = messages.Length;

		SetCountOfMessagesToButton(button, type, countMessages);

		var messageCount = 0; // Zähler zur Begrenzung der zu ladenden Messages

		foreach (var file in messages)
		{
			var container = GetContainerByMessageType(type);
			if (container != null)
			{
				//Nichr mehr als 100 alerts laden, um das rendern nicht unerträglich lansgam werden zu lassen.
				if (messageCount++ > 100)
					break;

				var message = new MessageEntry(file, type);

				InsertMessage(container, message);
			}
		}

		return countMessages;
	}

	private Control GetContainerByMessageType(string type)
	{
		switch (type)
		{
			case "Alert":   return DivMessagesAlert;
			case "Warning": return DivMessagesWarning;
			case "Info":    return DivMessagesInfo;
			case "Message": return DivMessagesMessage;
			case "Archive": return DivMessagesArchive;
		}
		// An unknown type gets no container, so LoadMessages renders nothing for it but still
		// returns its file count.
		return null;
	}

	private static void SetCountOfMessagesToButton(UserControls_Button button, string type, int count)
	{
		var name = string.Empty;
		switch (type)
		{
			case "Alert":   name = Resources.Resource.BUTTON_ALERT; break;
			case "Warning": name = Resources.Resource.MESSAGING_BUTTON_WARNING; break;
			case "Info":    name = Resources.Resource.INFORMATION; break;
			case "Message": name = Resources.Resource.MESSAGING_BUTTON_MESSAGE; break;
			case "Archive": name = Resources.Resource.MESSAGING_BUTTON_ARCHIVE; break;
			case "Alle":    name = Resources.Resource.BUTTON_ALL; break;
		}

		// With zero messages the button keeps its existing caption instead of showing a count of
		// 0.
		if (count > 0)
		{
			button.Text = name + " (" + count + ")";
		}
	}

	private void InsertMessage(Control control, MessageEntry message)
	{
		var messageEntry = (UserControls_MessageEntry)LoadControl("~/UserControls/MessageEntry.ascx");
		//Hier können weitere Eigenschaften mitgegeben werden!
		messageEntry.MessageEntry = message;

		control.Controls.Add(messageEntry);
	}

	protected void ButtonClicked(object sender, EventArgs e)
	{
		// The click comes from a control nested inside the custom button, so its parent is taken
		// as the clicked button.
		var button = (UserControls_Button)((Control)sender).Parent;

		ButtonAll.Pressed = (ButtonAll == button);
		ButtonAlerts.Pressed = (ButtonAlerts == button);
		ButtonWarnings.Pressed = (ButtonWarnings == button);
		ButtonInfos.Pressed = (ButtonInfos == button);
		ButtonMessages.Pressed = (ButtonMessages == button);
		ButtonArchive.Pressed = (ButtonArchive == button);

		if (ButtonAll.Pressed)
		{
			Current.Value = "All";
		}
		else if (ButtonAlerts.Pressed)
		{
			Current.Value = "Alert";
		}
		else if (ButtonWarnings.Pressed)
		{
			Current.Value = "Warning";
		}
		else if (ButtonInfos.Pressed)
		{
			Current.Value = "Info";
		}
		else if (ButtonMessages.Pressed)
		{
			Current.Value = "Message";
		}
		else if (ButtonArchive.Pressed)
		{
			Current.Value = "Archive";
		}

		ShowHideMessages();
	}

	private void UpdateButtons()
	{
		// A missing or empty Current value, as on a first request, selects the all tab.
		ButtonAll.Pressed = (Current.Value == "All" || string.IsNullOrEmpty(Current.Value));
		ButtonAlerts.Pressed = (Current.Value == "Alert");
		ButtonWarnings.Pressed = (Current.Value == "Warning");
		ButtonInfos.Pressed = (Current.Value == "Info");
		ButtonMessages.Pressed = (Current.Value == "Message");
		ButtonArchive.Pressed = (Current.Value == "Archive");
	}
}
