/*
 * Edits one identity, whose path comes from the "Identity" query string, on a page of on/off hour
 * buttons, weekdays, an active flag, a category and the identity's tokens. Page_Init wires the
 * master's save event, styles the 24 hour buttons and fills the category list. On the first
 * request only, it loads the stored values into these controls. It rebuilds one token entry
 * control per token on every request. Save reads the form back into Identity. The new-token and
 * categories buttons call Save before redirecting, so edits are stored before the page is left.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using System.Web.Profile;
using HouseBaseData;
using HouseBaseData.Controls.Identity;

public partial class Panels_Computer_Assistants_IdentityManagement_ConfigIdentity : Visi2PageBase
{
    public ASP.masterpages_config_master Master
    {
        get
        {
            return (ASP.masterpages_config_master)base.Master;
        }
    }

    /// <summary>
    /// Set in Page_Init from the decoded query-string path on every request; Save, delete and both
    /// redirect handlers read it, so they rely on Page_Init having run first in the same request.
    /// </summary>
    public HBIdentity Identity;

    protected DefaultProfile Profile
    {
        get
        {
            return (DefaultProfile)Context.Profile;
        }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)Context.ApplicationInstance;
        }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        // Subscribing in Page_Init, before postback events are raised, lets a save click on the
        // master reach Save in this same request.
        Master.SaveClicked += MasterOnSaveClicked;
        Master.SetBackAds = "Identities.aspx";
        hour0.BricksIButton.PressTextColor = "ffffff";
        // Every other hour button copies hour0's value, so changing the one literal above restyles
        // all 24 buttons; the PressColor block below follows the same pattern.
        hour1.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour2.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour3.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour4.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour5.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour6.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour7.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour8.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour9.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour10.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour11.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour12.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour13.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour14.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour15.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour16.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour17.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour18.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour19.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour20.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour21.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour22.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;
        hour23.BricksIButton.PressTextColor = hour0.BricksIButton.PressTextColor;

        hour0.PressColor = GlobalParameters.DefaultGreenColorAsHex;
        hour1.PressColor = hour0.PressColor;
        hour2.PressColor = hour0.PressColor;
        hour3.PressColor = hour0.PressColor;
        hour4.PressColor = hour0.PressColor;
        hour5.PressColor = hour0.PressColor;
        hour6.PressColor = hour0.PressColor;
        hour7.PressColor = hour0.PressColor;
        hour8.PressColor = hour0.PressColor;
        hour9.PressColor = hour0.PressColor;
        hour10.PressColor = hour0.PressColor;
        hour11.PressColor = hour0.PressColor;
        hour12.PressColor = hour0.PressColor;
        hour13.PressColor = hour0.PressColor;
        hour14.PressColor = hour0.PressColor;
        hour15.PressColor = hour0.PressColor;
        hour16.PressColor = hour0.PressColor;
        hour17.PressColor = hour0.PressColor;
        hour18.PressColor = hour0.PressColor;
        hour19.PressColor = hour0.PressColor;
        hour20.PressColor = hour0.PressColor;
        hour21.PressColor = hour0.PressColor;
        hour22.PressColor = hour0.PressColor;
        hour23.PressColor = hour0.PressColor;

        // A non-empty RouteToken sends the user to tab 2 through a redirect; Response.Redirect
        // with its default arguments ends the request, so the rest of Page_Init does not run then.
        if (Session["RouteToken"] != null && !string.IsNullOrWhiteSpace(Session["RouteToken"].ToString()))
        {
            SwitchToTab(2);
        }

        // The appended "return false;" stops the button's own click from posting back directly.
        ButtonDelteIdentity.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_IDENTITY_MSG_CONFRIM_DELETE) + "'); return false;";

        if (!string.IsNullOrWhiteSpace(Request.QueryString["Identity"]))
        {
            Identity = new HBIdentity(Visi2Helper.UrlDecode(Request.QueryString["Identity"]));
            EditIdentityTab.Title = Identity.Name + " " + Resources.Resource.EDIT_ITEM;
            EditIdentityTab.Subtitle = Identity.EntryName;
        }
        else
        {
            EditIdentityTab.Tab = "Identity path not given";
        }

        // The blank first item gives an identity with an empty category a matching entry for
        // SetDropdownToValue.
        CategoryDropdown.Items.Add("");
        foreach (KeyValuePair<string, string> category in HBIdentities.Categories)
        {
            // Shows the category's value as text but stores its key as the item value, so
            // Identity.Category and SelectedValue hold keys.
            CategoryDropdown.Items.Add(new System.Web.UI.WebControls.ListItem(category.Value, category.Key));
        }

        // Stored values are loaded only on the first request; on a postback the controls keep what
        // the user posted, which Save then reads.
        if (!IsPostBack)
        {
            TextBoxDescription.Text = Identity.Name;
            Week.Days = Identity.GetActiveDays();
            EntryActive.BoolValue = Identity.Active;

            // For example, stored hours {7, 8, 20} press only hour7, hour8 and hour20.
            List<int> activeHours = Identity.ActiveHours;
            hour0.Pressed = activeHours.Contains(0);
            hour1.Pressed = activeHours.Contains(1);
            hour2.Pressed = activeHours.Contains(2);
            hour3.Pressed = activeHours.Contains(3);
            hour4.Pressed = activeHours.Contains(4);
            hour5.Pressed = activeHours.Contains(5);
            hour6.Pressed = activeHours.Contains(6);
            hour7.Pressed = activeHours.Contains(7);
            hour8.Pressed = activeHours.Contains(8);
            hour9.Pressed = activeHours.Contains(9);
            hour10.Pressed = activeHours.Contains(10);
            hour11.Pressed = activeHours.Contains(11);
            hour12.Pressed = activeHours.Contains(12);
            hour13.Pressed = activeHours.Contains(13);
            hour14.Pressed = activeHours.Contains(14);
            hour15.Pressed = activeHours.Contains(15);
            hour16.Pressed = activeHours.Contains(16);
            hour17.Pressed = activeHours.Contains(17);
            hour18.Pressed = activeHours.Contains(18);
            hour19.Pressed = activeHours.Contains(19);
            hour20.Pressed = activeHours.Contains(20);
            hour21.Pressed = activeHours.Contains(21);
            hour22.Pressed = activeHours.Contains(22);
            hour23.Pressed = activeHours.Contains(23);

            SetDropdownToValue(CategoryDropdown, Identity.Category);
        }

        // The token controls are created in code, so they must be rebuilt on every request,
        // postbacks included, and here in Page_Init, so that their posted state is restored before
        // Save walks TokenPlaceholder.Controls.
        foreach (HBIdentity.Token token in Identity.FindAllTokens())
        {
            var tokenEntryControl = (Panels_Computer_Assistants_IdentityManagement_TokenEntry)LoadControl("~/Panels/Computer/Assistants/IdentityManagement/TokenEntry.ascx");
            tokenEntryControl.Title = string.IsNullOrWhiteSpace(token.Description) ? token.Name : token.Description;
            tokenEntryControl.SubTitle = token.Name;
            tokenEntryControl.Compatability = token.CompatibilityKey;
            tokenEntryControl.Type = token.TypeDescription;
            tokenEntryControl.Token = token;
            tokenEntryControl.IdentityHouseBase = Identity.HouseBasePath;
            TokenPlaceholder.Controls.Add(tokenEntryControl);
        }
    }

    /// <summary>
    /// Compares each item's Value in order and selects the first match; when nothing matches, the
    /// current selection is left as it was.
    /// </summary>
    private static void SetDropdownToValue(System.Web.UI.WebControls.DropDownList dropDownControl, string setValue)
    {
        int index = 0;
        foreach (System.Web.UI.WebControls.ListItem dropDownItem in dropDownControl.Items)
        {
            if (dropDownItem.Value == setValue)
            {
                dropDownControl.SelectedIndex = index;
                break;
            }
            index++;
        }
    }

    private void MasterOnSaveClicked(object sender, EventArgs eventArgs)
    {
        Save();
    }

    public void Save()
    {
        // The weekday control hands back its selection directly; the rest of the form is then
        // copied field by field.
        Identity.SetActiveDays(Week.SaveWithReturn());

        Identity.Name = TextBoxDescription.Text;
        Identity.Active = EntryActive.BoolValue;
        List<int> activeHours = new List<int>();
        // Only direct children of TimeHolder are scanned, and HiddenPressed rather than Pressed
        // gives the state the user set before posting.
        foreach (System.Web.UI.Control control in TimeHolder.Controls)
        {
            if (control is Panels_Computer_Assistants_IdentityManagement_RoundButtonControl)
            {
                var btnHourControl = control as Panels_Computer_Assistants_IdentityManagement_RoundButtonControl;
                if (btnHourControl.HiddenPressed)
                {
                    // The hour comes from the first run of digits in the control ID; for example,
                    // "hour17" gives "17" and then 17.
                    string hour = Regex.Match(btnHourControl.ID, @"\d+").Value;
                    activeHours.Add(int.Parse(hour));
                }
            }
        }
        // The foreach casts each child, so every control in TokenPlaceholder must be a token
        // entry, or an InvalidCastException is thrown.
        foreach (Panels_Computer_Assistants_IdentityManagement_TokenEntry tokenEntry in TokenPlaceholder.Controls)
        {
            tokenEntry.Save();
        }
        // Stored largest first; for example, pressed buttons 7, 20 and 8 give [20, 8, 7].
        Identity.ActiveHours = activeHours.OrderByDescending(p => p).ToList();
        Identity.Category = CategoryDropdown.SelectedValue;
        // The attribute tab saves its own fields, after the category has been set.
        AttributeTab.Save();
    }

    /// <summary>
    /// Deletes without calling Save, so unsaved edits are dropped, and then returns through the
    /// master's back target set in Page_Init.
    /// </summary>
    protected void ButtonDelteIdentity_OnClick(object sender, EventArgs e)
    {
        Identity.Delete();
        Master.Back();
    }

    protected void ButtonNewToken_OnClick(object sender, EventArgs e)
    {
        // Saving first keeps this page's edits, because the redirect below leaves the page.
        Save();
        // The typed token name is URL-encoded, as the BackAds identity path is (a name may hold &, + or
        // #); ConfigToken reads it back decoded.
        string url = "ConfigToken.aspx?Identity=" + Identity.HouseBasePath + "&ID=" + Identity.EntryName + "&Token=new&TokenName=" + Visi2Helper.UrlEncode(NewTokenName.Text) + "&BackAds=ConfigIdentity.aspx?Identity=" + Visi2Helper.UrlEncode(Identity.HouseBasePath);
        Response.Redirect(url);
    }

    protected void ConfigCategories_OnClick(object sender, EventArgs e)
    {
        Save();
        // The Token parameter carries this page's Title. The identity path in BackAds is
        // URL-encoded so that it stays inside that one parameter.
        string url = "ConfigCategories.aspx?Identity=" + Identity.HouseBasePath + "&Token=" + Title + "&BackAds=ConfigIdentity.aspx?Identity=" + Visi2Helper.UrlEncode(Identity.HouseBasePath);
        Response.Redirect(url);
    }

    private void SwitchToTab(int tabIndex)
    {
        // Clearing the token first keeps the redirected request from entering this branch again
        // and redirecting once more.
        Session["RouteToken"] = null;
        // Starts from the current raw URL, so the other query parameters, such as Identity, are
        // carried over with the new selectedTab value.
        string url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", tabIndex.ToString());
        Response.Redirect(url);
    }
}
