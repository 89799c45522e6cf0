/*
 * Builds a mobile page that shows each wake-up call as a button. Clicking one of those buttons
 * redirects to WakeUpConfig.aspx with that entry's name as the id, while the separate new button
 * redirects with an empty id. Page_Load checks the alarm-clock right first and removes the new
 * button when the Add right is missing. It then rebuilds the list on every request, including
 * postbacks, so the dynamic buttons exist when their Click events are raised.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;
using System.Collections.Generic;
using HouseBaseData;
using HouseBaseData.Controls;

public class Panels_Mobile_Assistants_WakeUps : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected HtmlGenericControl content;
    protected ASP.usercontrols_button_ascx ButtonNewWakeUp;

    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(HouseBaseData.Enum.Assistants.Alarmclock, true);

        // Removing the button only hides it, so ButtonNewWakeUpClicked checks the Add right again
        // when it is clicked.
        if (!SecurityHelper.HasRight(HouseBaseData.Enum.Assistants.Alarmclock, true, HouseBaseData.Enum.UserRightCategory.Add))
            ButtonNewWakeUp.Parent.Controls.Remove(ButtonNewWakeUp);

        InitWakeUps();
    }

    private void InitWakeUps()
    {
        foreach (HBWakeUpCall wakeUp in HBWakeUpCall.FindAll(null))
        {
            var buttonNewWakeUp = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
            buttonNewWakeUp.Width = 280;
            buttonNewWakeUp.Height = 50;
            buttonNewWakeUp.Text = Visi2Helper.UrlEncode(wakeUp.LocalizedDisplayName);
            // The entry name is stored on the button so that NewButtonOnClick can tell which
            // wake-up call was clicked.
            buttonNewWakeUp.Attributes["data-entryname"] = wakeUp.EntryName;
            buttonNewWakeUp.Click += NewButtonOnClick;
            buttonNewWakeUp.GetImageButton().Attributes["style"] = "padding:2px;";
            content.Controls.Add(buttonNewWakeUp);

            var spacer = new Literal();
            spacer.Text = "<div style='margin-top: 4px' />";
            content.Controls.Add(spacer);
        }
    }

    protected void NewButtonOnClick(object sender, EventArgs eventArgs)
    {
        // The cast expects sender to be a child control whose Parent is the Button user control
        // carrying data-entryname.
        var button = (UserControls_Button)((Control)sender).Parent;
        var wakeUpEntryName = button.Attributes["data-entryname"];

        Response.Redirect("WakeUpConfig.aspx?id=" + Visi2Helper.UrlEncode(wakeUpEntryName));
    }

    protected void ButtonNewWakeUpClicked(object sender, EventArgs e)
    {
        if (SecurityHelper.HasRight(HouseBaseData.Enum.Assistants.Alarmclock, true, HouseBaseData.Enum.UserRightCategory.Add))
        {
            // The id is left empty, unlike the per-entry buttons, which pass an encoded entry
            // name.
            Response.Redirect("WakeUpConfig.aspx?id=");
        }
        else
            ScriptManager.RegisterStartupScript(this, GetType(), "error", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERROR_NOT_ENOUGH_RIGHTS) + "');", true);
    }

    #region Mobil Panel Initialization
    protected new System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
    protected new ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }
    #endregion Mobil Panel Initialization
}
