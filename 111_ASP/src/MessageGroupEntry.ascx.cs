/*
 * Shows one member of a messaging group as an editable text box, with a popup for editing and a
 * button for removing it. The member text and its type name are kept in ViewState, so they survive
 * postbacks. Page_Load hides the edit and delete buttons for users without the edit right and
 * fills the text box on first load. PreRender classifies the current text to choose a CSS class
 * and subtitle. The delete and save handlers change MessageingGroup, and the delete path reloads
 * the page on the same tab.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Messageing_MessageGroupEntry : System.Web.UI.UserControl
{
    /// <summary>
    /// Not kept in ViewState, so the hosting page must assign it on every request before the delete
    /// or save handlers call RemoveMember, AddMember or AddTypeMember on it.
    /// </summary>
    public HouseBaseData.Controls.Messaging.HBMessageingGroup MessageingGroup { get; set; }
    public int TabIndex { get; set; }

    /// <summary>
    /// Stored in ViewState so the member address survives postbacks. It reads as an empty string
    /// rather than null when never set.
    /// </summary>
    public string MessageMember
    {
        get
        {
            if (ViewState["Member"] != null)
            {
                return (string)ViewState["Member"];
            }
            else
            {
                return "";
            }
        }
        set
        {
            ViewState["Member"] = value;
        }
    }

    /// <summary>
    /// Holds the type as text, either "phone" or the ToString of a MessageType value, and is empty
    /// when unset.
    /// </summary>
    public string MessageType
    {
        get
        {
            if (ViewState["Type"] != null)
            {
                return (string)ViewState["Type"];
            }
            else
            {
                return "";
            }
        }
        set
        {
            ViewState["Type"] = value;
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (SecurityHelper.HasRight("MessageGroup_Entry_Edit", null))
        {
            // The script is appended to any existing OnClientClick. The trailing return false
            // stops the browser's default postback for this click.
            ButtonDeleteMember.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_MESSAGEING_GROUP_ENTRY_CONFIRM_DELETE) + "'); return false;";
        }
        else
        {
            ButtonEditMember.Visible = false;
            ButtonDeleteMember.Visible = false;
        }

        // Filled only on the first load, so that text posted back by the user is not overwritten
        // by the stored value.
        if (!IsPostBack)
        {
            TextBoxMember.Text = MessageMember;
        }

        EntryRow.Subtitle = MessageType;
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        HouseBaseData.Controls.Messaging.HBMessageingGroup.MessageType messageType;
        // A stored phone type overrides detection, because DetermineMessageType may classify the
        // same number differently, for example as SMS.
        if (MessageType.Equals("phone", StringComparison.CurrentCultureIgnoreCase))
        {
            messageType = HouseBaseData.Controls.Messaging.HBMessageingGroup.MessageType.PHONE;
        }
        else
        {
            messageType = HouseBaseData.Controls.Messaging.HBMessageingGroup.DetermineMessageType(TextBoxMember.Text);
        }

        // NONE marks text that could not be classified. The subtitle set below shows the enum name
        // and overrides the one set in Page_Load.
        switch (messageType)
        {
            case HouseBaseData.Controls.Messaging.HBMessageingGroup.MessageType.LOCAL:
                TextBoxMember.CssClass += " entry-local";
                break;
            case HouseBaseData.Controls.Messaging.HBMessageingGroup.MessageType.MAIL:
                TextBoxMember.CssClass += " entry-mail";
                break;
            case HouseBaseData.Controls.Messaging.HBMessageingGroup.MessageType.SMS:
                TextBoxMember.CssClass += " entry-sms";
                break;
            case HouseBaseData.Controls.Messaging.HBMessageingGroup.MessageType.PHONE:
                TextBoxMember.CssClass += " entry-phone";
                break;
            case HouseBaseData.Controls.Messaging.HBMessageingGroup.MessageType.NONE:
                TextBoxMember.CssClass += " entry-error";
                break;
        }

        EntryRow.Subtitle = messageType.ToString();
    }

    protected void ButtonDeleteMember_OnClick(object sender, EventArgs e)
    {
        if (!String.IsNullOrWhiteSpace(MessageMember))
        {
            MessageingGroup.RemoveMember(MessageMember);
        }

        // Reloads with selectedTab set to this control's TabIndex so the page reopens on the same
        // tab.
        string NewRawUrl = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", this.TabIndex.ToString());
        Response.Redirect(NewRawUrl);
    }

    protected void TextBoxMember_OnTextChanged(object sender, EventArgs e)
    {
        // The type is derived from the new text before MessageMember is updated.
        MessageType = HouseBaseData.Controls.Messaging.HBMessageingGroup.DetermineMessageType(TextBoxMember.Text).ToString();
        EntryRow.Subtitle = MessageType;
        MessageMember = TextBoxMember.Text;
    }

    protected void ButtonEditMember_OnClick(object sender, EventArgs e)
    {
        EditPopUp.PopUpVisible = true;
        EditPopUp.TextBoxText = TextBoxMember.Text;
    }

    protected void EditPopUp_OnEventSaveClicked(object sender, EventArgs e)
    {
        // Only changed, non-blank text is applied. Text that classifies as NONE leaves the group
        // untouched and shows an alert instead.
        if (EditPopUp.TextBoxText != TextBoxMember.Text && !String.IsNullOrWhiteSpace(EditPopUp.TextBoxText))
        {
            if (HouseBaseData.Controls.Messaging.HBMessageingGroup.DetermineMessageType(EditPopUp.TextBoxText) != HouseBaseData.Controls.Messaging.HBMessageingGroup.MessageType.NONE)
            {
                // A phone entry whose new text detects as SMS is re-added with the explicit type
                // "phone", so it stays a phone member, and MessageType stays "phone".
                if (MessageType.Equals("phone", StringComparison.CurrentCultureIgnoreCase) && HouseBaseData.Controls.Messaging.HBMessageingGroup.DetermineMessageType(EditPopUp.TextBoxText) == HouseBaseData.Controls.Messaging.HBMessageingGroup.MessageType.SMS)
                {
                    MessageingGroup.AddTypeMember(EditPopUp.TextBoxText, "phone");
                    MessageingGroup.RemoveMember(TextBoxMember.Text);
                }
                else
                {
                    // The new member is added before the old one is removed.
                    MessageingGroup.AddMember(EditPopUp.TextBoxText);
                    MessageingGroup.RemoveMember(TextBoxMember.Text);
                    MessageType = HouseBaseData.Controls.Messaging.HBMessageingGroup.DetermineMessageType(EditPopUp.TextBoxText).ToString();
                }
                TextBoxMember.Text = EditPopUp.TextBoxText;
                MessageMember = TextBoxMember.Text;
            }
            else
            {
                ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_MESSAGEING_GROUP_ALERT_CANNOT_ADD) + "');", true);
            }
        }
        else if (String.IsNullOrWhiteSpace(MessageMember))
        {
            MessageingGroup.RemoveMember(MessageMember);

            string NewRawUrl = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", this.TabIndex.ToString());
            Response.Redirect(NewRawUrl);
        }
        // Closes the popup on every path that does not redirect.
        EditPopUp.PopUpVisible = false;
    }
}
