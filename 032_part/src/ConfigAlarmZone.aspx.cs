/*
 * Backs a web page that edits one alarm zone, which is named by the URL-decoded "AlarmZone" query
 * value. Page_Init builds the zone and checks the code stored in session under "Code" plus the
 * zone's entry name against the zone's access key path. It then fills the time selectors and the
 * building-section list, and adds one AlarmSectionEntry control per section. The master page's
 * save event copies the form back onto the zone and has each section control save itself. The
 * delete and add-section handlers repeat the access check through HasValidAccessCode, and the
 * popup's save creates a section and reloads the page with selectedTab set to 1.
 */
using System;
using System.Collections.Generic;
using System.Web.UI;
using HouseBaseData;
using HouseBaseData.Controls.AlarmZones;
using HouseBaseData.Maps;
using Resources;

public class Panels_Computer_Assistants_Alarm_ConfigAlarmZone : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected System.Web.UI.WebControls.Label IDNameLabel;
    protected ASP.usercontrols_config_configrowcontrol_ascx AlarmName;
    protected System.Web.UI.WebControls.TextBox DescriptionTextBox;
    protected ASP.usercontrols_config_configrowcontrol_ascx AlarmBeschreibung;
    protected System.Web.UI.WebControls.DropDownList DropBoxBuildingSection;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowBuildingSection;
    protected ASP.usercontrols_animatedlistelements_ascx SelectionAlarmDelay;
    protected ASP.usercontrols_config_configrowcontrol_ascx AlarmDelay;
    protected ASP.usercontrols_animatedlistelements_ascx SelectionAlarmMaxDur;
    protected ASP.usercontrols_config_configrowcontrol_ascx AlarmMaxDur;
    protected ASP.usercontrols_animatedlistelements_ascx SelectionAlarmArmDelay;
    protected ASP.usercontrols_config_configrowcontrol_ascx AlarmArmDelay;
    protected ASP.usercontrols_button_ascx DeleteButton;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDelete;
    protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTabConfig;
    protected ASP.panels_computer_popups_popuponetextbox_ascx PopUpNew;
    protected System.Web.UI.WebControls.Panel NoELementPanel;
    protected System.Web.UI.WebControls.Panel LabelContainer1;
    protected System.Web.UI.WebControls.Panel LabelContainer2;
    protected System.Web.UI.WebControls.Panel LabelContainer3;
    protected System.Web.UI.WebControls.Panel LabelContainer4;
    protected System.Web.UI.WebControls.Panel LabelContainer6;
    protected System.Web.UI.WebControls.Panel LabelContainer5;
    protected System.Web.UI.WebControls.Panel LabelContainer7;
    protected System.Web.UI.WebControls.Panel LabelContainer8;
    protected System.Web.UI.WebControls.Panel LabelMainPanel;
    protected System.Web.UI.WebControls.Panel VerticalLabelsPanel;
    protected System.Web.UI.WebControls.PlaceHolder PlaceHolderSections;
    protected ASP.usercontrols_button_ascx AddNewSectionButton;
    protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTabSections;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgAlarm;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgPreAlarm;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgTechAlarm;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgDeaktivate;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgAktivate;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgAlarmOff;
    protected ASP.usercontrols_config_prgeditcontrol_ascx PrgReset;
    protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTabAlarmPrg;

    #region Properties

    protected global::System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return (global::System.Web.Profile.DefaultProfile)Context.Profile;
        }
    }
    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)Context.ApplicationInstance;
        }
    }
    /// <summary>
    /// Hides the base Master so the page can subscribe to the config master page's SaveClicked
    /// event without casting at each use.
    /// </summary>
    public new ASP.masterpages_config_master Master
    {
        get
        {
            return (ASP.masterpages_config_master)base.Master;
        }
    }

    /// <summary>
    /// Stays null when the query value is missing, so the handlers that use it first go through
    /// HasValidAccessCode, which returns false for null.
    /// </summary>
    public HBAlarmZone AlarmZone { get; set; }

    #endregion Properties

    #region events

    /// <summary>
    /// All setup runs in Init rather than Load, so the dynamically loaded section controls exist on
    /// every request before view state and postback events are processed.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        if (!String.IsNullOrWhiteSpace(Request.QueryString["AlarmZone"]))
        {
            AlarmZone = new HBAlarmZone(Visi2Helper.UrlDecode(Request.QueryString["AlarmZone"]));
            ConfigTabConfig.Title = AlarmZone.DisplayName + " " + Resource.EDIT_ITEM;
        }
        else
        {
            // Returning here leaves AlarmZone null and skips all later setup, including hooking
            // the save handlers.
            ConfigTabConfig.Tab = "Alarm path not given";
            return;
        }

        //Security of code
        //Session Code
        if (Session["Code" + AlarmZone.EntryName] != null)
        {
            //Wrong code
            if (!SecurityHelper.ComparePasswords(AlarmZone.AccessKeyPath, Session["Code" + AlarmZone.EntryName]
                                                                             .ToString()))
            {
                // On a wrong code the browser shows the alert and is sent back to the alarm list;
                // the return after this call skips wiring the popup, the save handler and the
                // section controls for this request.
                ScriptManager.RegisterStartupScript(Page,
                                                    GetType(),
                                                    "codeError",
                                                    "altavioAlert('" +
                                                    Visi2Helper.UrlEncode(Resource.CONFIG_ALARM_ERROR_WRONG_CODE) +
                                                    "');window.location.href = 'ConfigAlarms.aspx';",
                                                    true);
                return;
            }
        }
        else
        {
            // Same redirect as for a wrong code, but for a session that holds no code for this
            // zone at all.
            ScriptManager.RegisterStartupScript(Page,
                                                GetType(),
                                                "sessionError",
                                                "altavioAlert('" +
                                                Visi2Helper.UrlEncode(Resource.CONFIG_ALARM_ERROR_MISSING_SESSION) +
                                                "');window.location.href = 'ConfigAlarms.aspx';",
                                                true);
            return;
        }


        //PopUpNew init
        PopUpNew.Title       = Resource.CONFIG_ALARM_SECTION_NEW;
        PopUpNew.Description = Resource.CONFIG_ALARM_SECTION_NEW_NAME;
        // The popup's save event is hooked on every request, because event handlers are not kept
        // between postbacks.
        PopUpNew.EventSaveClicked += PopUpNewOnEventSaveClicked;

        // Builds 145 entries, from 0 to 720 seconds in steps of 5; for i = 35 the shown text is
        // "35s" and the ControlID is "35", which is the string that Master_SaveClicked later
        // parses back to an int.
        List<UserControls_AnimatedListElements.ControlELement> elemtent = new List<UserControls_AnimatedListElements.ControlELement>();
        for (int i = 0; i <= 720; i += 5)
        {
            var elem = new UserControls_AnimatedListElements.ControlELement()
                       {
                           Text      = i + "s",
                           ControlID = i.ToString()
                       };

            elemtent.Add(elem);
        }

        // All three selectors receive the same list instance, so they all offer the same 0 to 720
        // second range.
        SelectionAlarmDelay.Elements    = elemtent;
        SelectionAlarmMaxDur.Elements   = elemtent;
        SelectionAlarmArmDelay.Elements = elemtent;

        // Appends to any existing client script; the trailing "return false" stops the direct
        // postback, leaving altavioConfirm to decide what happens next.
        DeleteButton.OnClientClick += "altavioConfirm(this, '" +
                                      Visi2Helper.UrlEncode(Resource.CONFIG_ALARM_MSG_CONFIRM_DELETE) +
                                      "'); return false;";
        Master.SaveClicked               += Master_SaveClicked;
        IDNameLabel.Text                 = AlarmZone.EntryName;
        DropBoxBuildingSection.Items.Add(new System.Web.UI.WebControls.ListItem(Resource.CONFIG_ALARM_BUILDING_SECTION_NO_LIMITATION,
                                                                                ""));
        DropBoxBuildingSection.Items.Add(new System.Web.UI.WebControls.ListItem("", ""));

        // Each map's entry name is the item value, so the zone's BuildingSection must be empty or
        // one of these names for the SelectedValue assignment below to match an item.
        foreach (HBMap map in HBMap.FindAll())
        {
            DropBoxBuildingSection.Items.Add(new System.Web.UI.WebControls.ListItem(map.LocalizedDescription,
                                                                                    map.EntryName));
        }

        //Kein Postback
        if (!IsPostBack)
        {
            // Runs only on the first request, so on postbacks the values the user entered,
            // restored from the posted form, are not overwritten by the stored zone values.
            SelectionAlarmArmDelay.SetSelected(AlarmZone.ArmDelayInSec.ToString());
            SelectionAlarmDelay.SetSelected(AlarmZone.PreAlarmTime);
            SelectionAlarmMaxDur.SetSelected(AlarmZone.AlarmMaxTime.ToString());
            DescriptionTextBox.Text     = AlarmZone.Description;
            PrgAlarm.Program            = AlarmZone.Prg_Alarm;
            PrgAktivate.Program         = AlarmZone.Prg_Activate;
            PrgAlarmOff.Program         = AlarmZone.Prg_Off;
            PrgPreAlarm.Program         = AlarmZone.Prg_PreAlarm;
            PrgReset.Program            = AlarmZone.Prg_Reset;
            PrgTechAlarm.Program        = AlarmZone.Prg_TechAlarm;
            PrgDeaktivate.Program       = AlarmZone.Prg_Deactivate;
            // ASP.NET throws when SelectedValue matches no item, so this relies on the items added
            // above.
            DropBoxBuildingSection.SelectedValue = AlarmZone.BuildingSection;
        }

        // Runs on postbacks too: the dynamically added controls must be recreated on each request,
        // otherwise Master_SaveClicked would find no entries to save.
        foreach (HBSection section in AlarmZone.Sections)
        {
            var edit = (Panels_Computer_Assistants_Alarm_AlarmSectionEntry)LoadControl("AlarmSectionEntry.ascx");
            edit.Section          = section;
            PlaceHolderSections.Controls.Add(edit);
        }

        // With no sections, the placeholder message is shown in place of the column labels.
        if (PlaceHolderSections.Controls.Count == 0)
        {
            NoELementPanel.Visible             = true;
            VerticalLabelsPanel.Visible        = false;
        }

    }

    /// <summary>
    /// Writes every form value back onto the zone; the two int.Parse calls depend on the selectors
    /// returning the numeric ControlIDs built in Page_Init.
    /// </summary>
    private void Master_SaveClicked(object sender, EventArgs e)
    {
        AlarmZone.BuildingSection   = DropBoxBuildingSection.SelectedValue;
        AlarmZone.PreAlarmTime      = SelectionAlarmDelay.GetSelectedElement();
        AlarmZone.ArmDelayInSec     = int.Parse(SelectionAlarmArmDelay.GetSelectedElement());
        AlarmZone.AlarmMaxTime      = int.Parse(SelectionAlarmMaxDur.GetSelectedElement());
        AlarmZone.Description       = DescriptionTextBox.Text;
        AlarmZone.Prg_Alarm         = PrgAlarm.Program;
        AlarmZone.Prg_Activate      = PrgAktivate.Program;
        AlarmZone.Prg_Off           = PrgAlarmOff.Program;
        AlarmZone.Prg_PreAlarm      = PrgPreAlarm.Program;
        AlarmZone.Prg_Reset         = PrgReset.Program;
        AlarmZone.Prg_TechAlarm     = PrgTechAlarm.Program;
        AlarmZone.Prg_Deactivate    = PrgDeaktivate.Program;

        // The cast holds because Page_Init adds only AlarmSectionEntry controls to this
        // placeholder.
        foreach (Panels_Computer_Assistants_Alarm_AlarmSectionEntry entry in PlaceHolderSections.Controls)
        {
            entry.Save();
        }
    }

    /// <summary>
    /// After the command is set, the session code for the zone is cleared and Session["Clear"] is
    /// set before the browser is sent to the alarm list.
    /// </summary>
    protected void DeleteButton_OnClick(object sender, EventArgs e)
    {
        if (!HasValidAccessCode())
        {
            return;
        }

        // The deletion is requested by assigning the command string to the zone, not by a direct
        // delete call.
        AlarmZone.Command = "Delete";

        //Wait 1,1 sek so that edit close is getting delete on the same time
        System.Threading.Thread.Sleep(1100);

        Session["Code" + AlarmZone.EntryName] = null;
        Session["Clear"] = true;
        ScriptManager.RegisterStartupScript(Page,
                                            GetType(),
                                            "Deleted",
                                            "window.location.href = 'ConfigAlarms.aspx?clear=true';",
                                            true);
    }

    /// <summary>
    /// Only opens the popup; the section itself is created in PopUpNewOnEventSaveClicked.
    /// </summary>
    protected void AddNewSectionButton_OnClick(object sender, EventArgs e)
    {
        if (!HasValidAccessCode())
        {
            return;
        }

        PopUpNew.PopUpVisible = true;
    }

    /// <summary>
    /// Repeats the Page_Init check for the event handlers: it is true only when a zone exists, the
    /// session holds a code for it, and that code matches the zone's access key path.
    /// </summary>
    private bool HasValidAccessCode()
    {
        if (AlarmZone == null)
        {
            return false;
        }

        object code = Session["Code" + AlarmZone.EntryName];
        return code != null && SecurityHelper.ComparePasswords(AlarmZone.AccessKeyPath, code.ToString());
    }

    /// <summary>
    /// A null result from AddAlarmSection leaves the popup open with the typed name, so the user
    /// can change it and save again.
    /// </summary>
    private void PopUpNewOnEventSaveClicked(object sender, EventArgs eventArgs)
    {
        if (AlarmZone.AddAlarmSection(PopUpNew.TextBoxText) != null)
        {
            PopUpNew.TextBoxText = "";
            PopUpNew.PopUpVisible = false;

            // Redirects to the same URL with selectedTab replaced by 1; the fresh request runs
            // Page_Init again, which loads the new section into the list.
            string url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "selectedTab", "1");
            Response.Redirect(url);
        }        
    }

    #endregion events
}
