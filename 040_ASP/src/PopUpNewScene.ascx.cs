/*
 * Runs a pop-up for creating a scene: a title, a description, a name text box, a drop-down of
 * scenes to copy from and a drop-down of rooms, shown over a content-blocking panel. The protected
 * control fields are assigned by the generated subclass, which builds the markup tree and wires
 * the two buttons to the click handlers here. Page_Init fills both drop-downs on every request.
 * Callers set Title, Description and PopUpVisible, then read TextBoxText and the selected values
 * when EventSaveClicked fires.
 */
using System;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using HouseBaseData.Maps;
using Resources;

public class Panels_Computer_Assistants_Scenes_PopUpNewScene : System.Web.UI.UserControl
{
    protected Panel ContentBlocker;
    protected Label PopUpTitle;
    protected Label DescriptionLabel;
    protected TextBox InputTextbox;
    protected Label Label2;
    protected DropDownList DropDownCreateSceneCopy;
    protected Label Label1;
    protected DropDownList DropDownListRooms;
    protected ASP.usercontrols_button_ascx SaveClicked;
    protected ASP.usercontrols_button_ascx DiscardClicked;
    protected Panel PopUpSimple;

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

    public UserControls_Button SaveControl => SaveClicked;

    /// <summary>
    /// Shows or hides the blocker and the pop-up together. Only showing registers the two client
    /// startup scripts, and because their keys are fixed, setting it twice in one request registers
    /// each script once.
    /// </summary>
    public bool PopUpVisible
    {
        get => PopUpSimple.Visible;
        set
        {
            ContentBlocker.Visible = value;
            PopUpSimple.Visible = value;
            if (!value)
                return;
            ScriptManager.RegisterStartupScript(
              Page,
              GetType(),
              "Bind",
              "BindPopUpTextBox()",
              true);
            ScriptManager.RegisterStartupScript(
              Page,
              GetType(),
              "focus",
              "MoveFocus()",
              true);
        }
    }

    public string OkText
    {
        set => SaveClicked.Text = value;
    }

    public string DiscardText
    {
        set => DiscardClicked.Text = value;
    }

    public string TextBoxText
    {
        get => InputTextbox.Text;
        set => InputTextbox.Text = value;
    }

    /// <summary>
    /// Holds a scene's EntryName, or an empty string when the blank first item is chosen.
    /// </summary>
    public string SelectedDropDownScene => DropDownCreateSceneCopy.SelectedValue;

    /// <summary>
    /// Holds the bare room name, or an empty string for the no-room choice.
    /// </summary>
    public string SelectedDropDownRoom => DropDownListRooms.SelectedValue;

    public string Title
    {
        get => PopUpTitle.Text;
        set => PopUpTitle.Text = value;
    }

    public string Description
    {
        get => DescriptionLabel.Text;
        set => DescriptionLabel.Text = value;
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        // The list is cleared first so it is rebuilt from HBScene.FindAll on each init. The empty
        // first item lets the user choose no source scene.
        DropDownCreateSceneCopy.Items.Clear();
        DropDownCreateSceneCopy.Items.Add("");
        foreach (HBScene allScene in HBScene.FindAll())
        {
            DropDownCreateSceneCopy.Items.Add(new ListItem(allScene.DisplayName, allScene.EntryName));
        }

        ListItem listItem1 = new ListItem(Resource.CONFIG_ROOM_CHOICE_NO_ROOM, "");
        // Room items are not cleared. Each one is added only if no item with the same text and
        // value is already listed, so running this again does not duplicate entries.
        if (!DropDownListRooms.Items.Contains(listItem1))
        {
            DropDownListRooms.Items.Add(listItem1);
        }

        foreach (HBMap allMap in HBMap.FindAll())
        {
            foreach (string str in allMap.Rooms)
            {
                // A room "Kitchen" on a map displayed as "Ground floor" shows as "Kitchen (Ground
                // floor)" with value "Kitchen". The same room name on two maps gives two items
                // that share one value.
                ListItem listItem2 = new ListItem(str + " (" + allMap.LocalizedDisplayName + ")", str);
                if (!DropDownListRooms.Items.Contains(listItem2))
                {
                    DropDownListRooms.Items.Add(listItem2);
                }
            }
        }
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// gets raised when the save button is clicked
    /// </summary>
    public event EventHandler EventSaveClicked;

    /// <summary>
    /// Forwards the click to subscribers with this control as sender. The pop-up stays open, so
    /// closing it is up to the handler.
    /// </summary>
    protected void SaveClicked_OnClick(object sender, EventArgs e)
    {
        if (EventSaveClicked != null)
        {
            EventSaveClicked(this, e);
        }
    }

    protected void DiscardClicked_OnClick(object sender, EventArgs e)
    {
        // The text box is cleared before hiding so old input does not appear the next time the
        // pop-up opens.
        InputTextbox.Text = string.Empty;
        PopUpVisible = false;
    }
}
