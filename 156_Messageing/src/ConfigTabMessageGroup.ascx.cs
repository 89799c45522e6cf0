/*
 * Edits one messaging group on a tab page. The group's name fills the tab, title and subtitle, and
 * each of its members gets its own entry control. Users with the right permissions can add a
 * recipient or delete the group. A row of choice buttons, plus a nested row of local-channel
 * buttons, picks the kind of recipient to add, and that choice is kept across postbacks in a
 * hidden field through ChoosenButton. ButtonClicked records the choice and shows or hides the
 * inputs, Page_PreRender sets the add-row subtitle from it, and the add handler passes it to the
 * group. MessageingGroup and TabIndex must be set before Page_Init, which reads both.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;
using HouseBaseData;
using HouseBaseData.Controls.Messaging;
using Resources;
using ScriptManager = System.Web.UI.ScriptManager;

public partial class Panels_Computer_Assistants_Messageing_ConfigTabMessageGroup : System.Web.UI.UserControl
{
    /// <summary>
    /// Dereferenced in Page_Init without a null check, so the host must assign it before Init.
    /// </summary>
    public HBMessageingGroup MessageingGroup { get; set; }

    /// <summary>
    /// Handed to every entry control and written into the selectedTab query value on redirect, so
    /// the page reopens on this tab.
    /// </summary>
    public int TabIndex { get; set; }

    public string ChoosenButton
    {
        get
        {
            // Null or whitespace-only values become "", so callers never get null; for example "
            // " reads back as "".
            if (String.IsNullOrWhiteSpace(HiddenFieldButtonForNew.Value))
                HiddenFieldButtonForNew.Value = "";
            return HiddenFieldButtonForNew.Value;
        }
        set { HiddenFieldButtonForNew.Value = value; }
    }

    protected void Page_Init(object sender, EventArgs e)
    {

        if (SecurityHelper.HasRight("MessageGroup_Add_Remove"))
        {
            // The message is URL-encoded before it goes inside the single quotes, and the trailing
            // return false stops this click from posting back directly.
            ButtonDeleteMessageGroup.OnClientClick += "altavioConfirm(this, '" +
                                                      Visi2Helper.UrlEncode(
                                                          Resource.CONFIG_MESSAGEING_GROUP_CONFIRM_DELETE) +
                                                      "'); return false;";
        }
        else
        {
            ConfigRowDeleteMessageGroup.Visible = false;
        }

        if (!SecurityHelper.HasRight("MessageGroup_Entry_Edit"))
        {
            newEntryRow.Visible = false;
        }

        ConfigTabMessageGroup.Tab = MessageingGroup.DisplayName;
        ConfigTabMessageGroup.Title = MessageingGroup.DisplayName;
        ConfigTabMessageGroup.Subtitle = MessageingGroup.DisplayName + " " + Resource.EDIT_ITEM;

        // Each pair's key is the message type and its value the member; entries are created in
        // Init so they exist before postback events are handled.
        foreach (var member in this.MessageingGroup.Members)
        {
            var lMessageGroup = (Panels_Computer_Assistants_Messageing_MessageGroupEntry) LoadControl("MessageGroupEntry.ascx");
            lMessageGroup.MessageMember = member.Value;
            lMessageGroup.MessageType = member.Key;
            lMessageGroup.TabIndex = this.TabIndex;
            lMessageGroup.MessageingGroup = this.MessageingGroup;
            this.PlaceHolderMemberEntries.Controls.Add(lMessageGroup);
        }


    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        // Ids not listed here leave the subtitle unchanged; local channel ids are formatted into
        // it with their original casing.
        switch (GetSelectedButton().ToLower())
        {
            case "alert":
            case "warning":
            case "info":
            case "message":
            case "archive":
                newEntryRow.Subtitle = String.Format(Resource.CONFIG_MESSAGEING_GROUP_ADD_LOCAL_RECEPIENT, GetSelectedButton());
                break;
            case "sms":
                newEntryRow.Subtitle = String.Format(Resource.CONFIG_MESSAGEING_GROUP_ADD_RECEPIENT,
                    Resource.CONFIG_MESSAGEING_GROUP_TYPE_SMS);
                break;
            case "mail":
                newEntryRow.Subtitle = String.Format(Resource.CONFIG_MESSAGEING_GROUP_ADD_RECEPIENT,
                    Resource.CONFIG_MESSAGEING_GROUP_TYPE_MAIL);
                break;
            case "local":
                newEntryRow.Subtitle = Resource.CONFIG_MESSAGEING_MSG_CHOOSE_LOCAL_CHANNEL;
                break;
        }

        if (TextBoxNewMessageGroupEntry.Visible)
        {
            // Registration is skipped if ButtonClicked already registered the same type and key in
            // this request, so its BindTextBox() call wins over this one.
            ScriptManager.RegisterStartupScript(this.Page, GetType(), "BindTextBox",
                "BindTextBox(false);", true);
        }
    }

    /// <summary>
    /// Starts from the stored choice, and any pressed button in PanelNewChoices overrides it, the
    /// last one in control order winning. If the result is exactly "local", a pressed local-channel
    /// button replaces it, so "local" with "info" pressed yields "info".
    /// </summary>
    private string GetSelectedButton()
    {
         var pressedButtonName = this.ChoosenButton;
        foreach (Control lButton in this.PanelNewChoices.Controls)
        {
            var button = lButton as UserControls_Button;
            if (button != null && button.Pressed)
            {
                pressedButtonName = button.ID;
            }

        }
        if (pressedButtonName == "local")
        {
            foreach (Control lButton in this.PanelLocalButtons.Controls)
            {
                var button = lButton as UserControls_Button;
                if (button != null && button.Pressed)
                {
                    pressedButtonName = button.ID;
                }

            }
        }
        return pressedButtonName;
    }

    protected void ButtonNewMessageGroupEntry_OnClick(object sender, EventArgs e)
    {
        // The same lookup as GetSelectedButton, but without the local-panel step.
        var pressedButtonName = this.ChoosenButton;
        foreach (Control lButton in this.PanelNewChoices.Controls)
        {
            var button = lButton as UserControls_Button;
            if (button != null && button.Pressed)
            {
                pressedButtonName = button.ID;
            }

        }

        bool lSuccess;
        // Uses Contains, so any id holding "sms" or "mail" adds the typed text.
        if (pressedButtonName.ToLower().Contains("sms") || pressedButtonName.ToLower().Contains("mail"))
        {
            lSuccess = this.MessageingGroup.AddMember(this.TextBoxNewMessageGroupEntry.Text);
        }
        else if (pressedButtonName.ToLower().Contains("phone")
            && HBMessageingGroup.DetermineMessageType(TextBoxNewMessageGroupEntry.Text) ==
            HBMessageingGroup.MessageType.SMS)
        {
                // A phone choice is accepted only when the text classifies as SMS, and it is
                // stored with the button id as its type.
                lSuccess = this.MessageingGroup.AddTypeMember(TextBoxNewMessageGroupEntry.Text, pressedButtonName);
        }
        else
        {
            // Local channels land here, adding the button id itself (e.g. "info") as the member; a
            // phone entry whose text is not SMS also falls through and adds "phone".
            lSuccess = this.MessageingGroup.AddMember(pressedButtonName);
        }

        // Without a redirect, the pressed state is restored so the user's choice stays shown:
        // local channel ids re-press "local", other ids re-press their matching button.
        if (!lSuccess)
        {
            ScriptManager.RegisterStartupScript(this.Page, GetType(), "alert",
                "altavioAlert('" + Visi2Helper.UrlEncode(Resource.CONFIG_MESSAGEING_GROUP_ALERT_CANNOT_ADD) + "');",
                true);

            if (ChoosenButton.Equals("alert", StringComparison.CurrentCultureIgnoreCase) ||
                ChoosenButton.Equals("warning", StringComparison.CurrentCultureIgnoreCase) ||
                ChoosenButton.Equals("info", StringComparison.CurrentCultureIgnoreCase) ||
                ChoosenButton.Equals("message", StringComparison.CurrentCultureIgnoreCase) ||
                ChoosenButton.Equals("archive", StringComparison.CurrentCultureIgnoreCase)
                )
            {
                this.local.Pressed = true;
            }
            else
            {
                foreach (Control lButton in this.PanelNewChoices.Controls)
                {
                    var button = lButton as UserControls_Button;
                    if (button != null && button.ID == this.ChoosenButton)
                    {
                        button.Pressed = true;
                    }
                }
            }
        }
        else
        {
            // On success the text is cleared and the same URL is reloaded with selectedTab set to
            // this tab.
            TextBoxNewMessageGroupEntry.Text = String.Empty;
            var stayThere = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", TabIndex.ToString());
            Response.Redirect(stayThere);
        }
    }

    protected void ButtonClicked(object sender, EventArgs e)
    {
        // The sender sits inside a UserControls_Button, and the cast throws if its parent is
        // another type.
        var lClickedMenuButton = (UserControls_Button) ((Control) sender).Parent;
        lClickedMenuButton.Pressed = true;
        foreach (Control lButton in this.PanelNewChoices.Controls)
        {
            var button = lButton as UserControls_Button;
            // Leaves only the clicked choice button pressed.
            if (button != null && button != lClickedMenuButton)
            {
                button.Pressed = false;
            }
        }

        this.ChoosenButton = lClickedMenuButton.ID;
        // The text box appears only for sms, mail and phone, compared without regard to case.
        TextBoxNewMessageGroupEntry.Visible =
            lClickedMenuButton.ID.Equals("sms", StringComparison.CurrentCultureIgnoreCase) ||
            lClickedMenuButton.ID.Equals("mail", StringComparison.CurrentCultureIgnoreCase) ||
            lClickedMenuButton.ID.Equals("phone", StringComparison.CurrentCultureIgnoreCase);

        // The local panel shows for "local" or any id classified as LOCAL, and the "local" button
        // is then pressed as well so a channel click keeps its parent highlighted.
        this.PanelLocalButtons.Visible = HBMessageingGroup.DetermineMessageType(lClickedMenuButton.ID)==HBMessageingGroup.MessageType.LOCAL ||
            lClickedMenuButton.ID.Equals("local", StringComparison.CurrentCultureIgnoreCase);
        if (TextBoxNewMessageGroupEntry.Visible)
        {
            ScriptManager.RegisterStartupScript(this.Page, GetType(), "BindTextBox",
                "BindTextBox();", true);
        }
        if (PanelLocalButtons.Visible)
        {
            this.local.Pressed = true;
        }

    }

    protected void ButtonDeleteMessageGroup_OnClick(object sender, EventArgs e)
    {
        // Removes the group by EntryName, then reloads the same URL without changing selectedTab.
        this.MessageingGroup.Remove(this.MessageingGroup.EntryName);
    Response.Redirect(Request.RawUrl);
    }

}
