/*
 * Builds the alarm configuration page. On every load it adds one tab control per alarm zone to a
 * placeholder and fills a building-section drop-down. When the query string names an alarm zone,
 * it redirects to the same URL with that zone's tab index in "selectedTab". Creating a zone
 * redirects back with the new zone's path in "AlarmZone", so the next load selects its tab.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Controls.AlarmZones;
using HouseBaseData.Maps;

public partial class Panels_Computer_Assistants_Alarm_ConfigAlarms : Visi2PageBase
{	
    protected void Page_Load(object sender, EventArgs e)
    {
        foreach (HBAlarmZone alarmZone in HBAlarmZone.FindAll(true))
        {
            Panels_Computer_Assistants_Alarm_ConfigTabAlarmZone configAlarmZone = (Panels_Computer_Assistants_Alarm_ConfigTabAlarmZone)LoadControl("ConfigTabAlarmZone.ascx");
            configAlarmZone.AlarmZone = alarmZone;

            // On a first request every zone is marked not new; on a postback, a zone still flagged
            // new is cleared and the page reloads its own URL.
            if (!IsPostBack)
                alarmZone.IsNew = false;
            else if (alarmZone.IsNew)
            {
                alarmZone.IsNew = false;
                Response.Redirect(Request.RawUrl);
            }

            PlaceHolderAlarmTabs.Controls.Add(configAlarmZone);
        }

        DropBoxBuildingSection.Items.Add(new ListItem(Resources.Resource.CONFIG_ALARM_BUILDING_SECTION_NO_LIMITATION, ""));
        // Both leading items have an empty value, so choosing either leaves the new zone's
        // building section unset.
        DropBoxBuildingSection.Items.Add(new ListItem("", ""));
        foreach (HBMap buildingSection in HBMap.FindAll())
            DropBoxBuildingSection.Items.Add(new ListItem(buildingSection.LocalizedDescription, buildingSection.EntryName));

        if (!string.IsNullOrWhiteSpace(Request.QueryString["AlarmZone"]))
        {
            HBAlarmZone selectedAlarmZone = new HBAlarmZone(Visi2Helper.UrlDecode(Request.QueryString["AlarmZone"]));
            
            // The index follows the order in which tabs were added. For example, a match on the
            // third tab gives index 2.
            int selectedIndex = 0;
            foreach (Panels_Computer_Assistants_Alarm_ConfigTabAlarmZone tab in PlaceHolderAlarmTabs.Controls)
            {
                if (Equals(tab.AlarmZone, selectedAlarmZone))
                {
                    this.SwitchToTab(selectedIndex);
                    break;
                }

                selectedIndex++;
            }
        }
    }

    protected void ButtonCreatAlarmZone_OnClick(object sender, EventArgs e)
    {
        HBAlarmZone newAlarmZone = HBAlarmZone.CreateNewAlarmZone(TextBoxName.Text, TextBoxDescription.Text);
        // A null result shows the "already exists" alert and calls BindNewTextBox instead of
        // redirecting.
        if (newAlarmZone != null)
        {
            newAlarmZone.IsNew = false;

            if (!string.IsNullOrWhiteSpace(DropBoxBuildingSection.SelectedValue))
                newAlarmZone.BuildingSection = DropBoxBuildingSection.SelectedValue;
            
            string redirectUrl = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "AlarmZone", Visi2Helper.UrlEncode(newAlarmZone.HouseBasePath));
            Response.Redirect(redirectUrl);
        }
        else
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_ALARM_MSG_ERROR_COULD_NOT_CREATE_ALARM_ZONE_ALREADY_EXISTS) + "');BindNewTextBox();", true);
        }
    }
	
	private void SwitchToTab(int tabIndex)
	{
		string redirectUrl = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", tabIndex.ToString());
        // Clearing "AlarmZone" keeps the next load from matching the zone and redirecting again.
        redirectUrl = Visi2Helper.ReplaceQueryStringValue(redirectUrl, "AlarmZone", "");
        
        Response.Redirect(redirectUrl);
	}
}
