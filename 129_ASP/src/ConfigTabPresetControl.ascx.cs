/*
 * Shows one director preset as a config tab where the user can edit its value, apply it, delete
 * it, or open the director settings. The host sets HbNodePreset before Page_Init, which finds the
 * director two folders above the preset, reads its range, unit and active preset, and fills the
 * tab and value control. Save clamps the entered value into the director's range and writes it to
 * the preset node. ButtonSetPresetClicked saves, runs the preset script, then raises
 * SetPresetClicked. Deleting removes the preset folder and, once no presets remain, the director's
 * ActPreset, UserMinValue and UserMaxValue entries.
 */
using System;
using System.IO;
using System.Linq;
using System.Web.UI;
using Resources;
using HouseBaseData;
using ScriptRunner;
using HouseBaseData.Actors;

public class Panels_Computer_Assistants_SetDirector_ConfigTabPresetControl : System.Web.UI.UserControl
{
    protected ASP.usercontrols_config_directorcontrol_ascx DirectorValue;
    protected ASP.usercontrols_button_ascx ButtonPresets;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonPresets;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowValue;
    protected ASP.usercontrols_button_ascx ButtonSetPreset;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowSetPreset;
    protected ASP.usercontrols_button_ascx ButtonDeletePreset;
    protected ASP.usercontrols_config_configrowcontrol_ascx ConfigRowDeletePreset;
    protected ASP.usercontrols_config_configtabcontrol_ascx ConfigTab;

    /// <summary>
    /// The host must set this before Page_Init, which uses it without a null check.
    /// </summary>
    private HouseBaseData.HBNode _presetNode = null;
    protected System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
    /// <summary>
    /// Built in Page_Init; Save and every handler read the range, unit and paths from it.
    /// </summary>
    HBDirector _hbaDirector;

    /// <summary>
    /// An unset ActPreset reads as an empty string, so it never matches a named preset.
    /// </summary>
    private bool IsActivePreset
    {
        get
        {
            return _hbaDirector.ReadText("ActPreset", String.Empty, false)
                .Equals(_presetNode.EntryName, StringComparison.CurrentCultureIgnoreCase);
        }
    }

    public HBNode HbNodePreset
    {
        get { return _presetNode; }
        set { _presetNode = value; }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        // The preset sits in the director's Presets folder, which the delete handler lists, so
        // going up twice reaches the director node.
        _hbaDirector = new HBDirector(System.IO.Path.Combine(_presetNode.HouseBasePath, "..", ".."));

        ConfigTab.Tab = HbNodePreset.EntryName;
        ConfigTab.Title = Resource.CONFIG_OPERATION_LEVEL + ": " + HbNodePreset.EntryName;

        if (IsActivePreset)
        {
            ConfigTab.Tab += " (" + Resource.ACTIVE + ")";
            ConfigTab.Title += " (" + Resource.ACTIVE + ")";
        }

        Single minValue = _hbaDirector.MinValue;
        Single maxValue = _hbaDirector.MaxValue;
        // A missing P_ProcValue reads as 0 and is then clamped, so with a range of 10 to 30 the
        // control shows 10.
        Single actValue = _presetNode.ReadFloatText("P_ProcValue", 0);

        if (actValue < minValue) actValue = minValue;
        if (actValue > maxValue) actValue = maxValue;

        string unit = _hbaDirector.Unit;

        ConfigRowValue.Subtitle =
            Resource.CONFIG_OPERATION_LEVEL_ALLOWED_VALUE_MIN + " ( " + minValue + unit + ")</br>" +
            Resource.CONFIG_OPERATION_LEVEL_ALLOWED_VALUE_MAX + " ( " + maxValue + unit + ")</br></br>";
        ConfigRowValue.Subtitle += Resource.CONFIG_OPERATION_LEVEL_MIN_MAX_CAN_BE_SET_IN_DIRECTOR_SETTINGS;

        DirectorValue.Caption = _presetNode.EntryName;
        DirectorValue.SlowSteps = _hbaDirector.SlowSteps;
        DirectorValue.FastSteps = _hbaDirector.FastSteps;
        DirectorValue.Unit = unit;
        DirectorValue.MinValue = minValue;
        DirectorValue.MaxValue = maxValue;
        DirectorValue.Value = actValue + String.Empty;

        // Without the delete right, the delete row is taken out of the control tree, so it is
        // never rendered.
        if (!SecurityHelper.HasRight("DirectorPresets_Delete", null))
            ConfigRowDeletePreset.Parent.Controls.Remove(ConfigRowDeletePreset);
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // The confirm dialog cancels the normal postback; the delete handler only runs if
        // altavioConfirm triggers it after the user agrees.
        ButtonDeletePreset.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.MSG_CONFIRM_DELETE_OPERATION_LEVEL) + "'); return false;";
    }

    public void Save()
    {
        // Without the edit right for this preset, nothing is written, but ButtonSetPresetClicked
        // still runs the script with the stored value.
        if (!SecurityHelper.HasRight("DirectorPresets_Edit", HbNodePreset.EntryName)) return;

        Single minValue = _hbaDirector.MinValue;
        Single maxValue = _hbaDirector.MaxValue;
        Single actValue = Single.Parse(DirectorValue.Value);

        // Keeps the stored value inside the director's range: with a range of 0 to 100, 120 is
        // saved as 100 and -5 as 0.
        if (actValue < minValue) actValue = minValue;
        else if (actValue > maxValue) actValue = maxValue;

        _presetNode.WriteText("P_ProcValue", actValue + String.Empty, false);
    }

    protected void ButtonDeletePresetClicked(object sender, EventArgs e)
    {
        try
        {
            IOAccess.DirectoryDelete(_presetNode.HouseBasePath, true);
            // Lists the preset folders left after the deletion, to decide whether the
            // director-level entries go too.
            string[] directories = Directory.GetDirectories(System.IO.Path.Combine(_hbaDirector.HouseBasePath, "Presets"));
            // if there aren't any presets delete as well ActPreset, UserMinValue, UserMaxValue
            if (!directories.Any())
            {
                if (_hbaDirector.ExistsText("ActPreset"))
                    _hbaDirector.DeleteText("ActPreset");
                if (_hbaDirector.ExistsText("UserMinValue"))
                    _hbaDirector.DeleteText("UserMinValue");
                if (_hbaDirector.ExistsText("UserMaxValue"))
                    _hbaDirector.DeleteText("UserMaxValue");

            }
            // Reloads the same page so the removed tab is gone; a failure in deleting or listing
            // shows the error alert instead.
            Response.Redirect(Request.RawUrl);
        }
        catch
        {
            ScriptManager.RegisterStartupScript(Page, GetType(), "alert", "altavioAlert('" + Visi2Helper.UrlEncode(Resource.MSG_ERROR_OPERATION_LEVEL_CANNOT_BE_DELETED) + "');", true);
        }
    }

    protected void ButtonSetPresetClicked(object sender, EventArgs e)
    {
        Save();
        // Save runs first so the script applies the value just entered, not the earlier stored
        // one.
        ScriptRunnerWrapper.RunScript(new HBNode(_presetNode.HouseBasePath), null, "SetDirectorPreset \"" + _presetNode.EntryName + "\"");
        if (SetPresetClicked != null)
        {
            SetPresetClicked(sender, e);
        }
    }

    protected void ButtonDirectorClicked(object sender, EventArgs e)
    {
        string url = "/Visi2/Panels/Computer/Assistants/SetDirector/ConfigDirector.aspx";
        url += "?entryname=" + Visi2Helper.UrlEncode(_hbaDirector.EntryName);
        // BackAds carries this page's address so the director settings page can link back here.
        url += "&BackAds=" + Visi2Helper.UrlEncode(Request.Url.AbsoluteUri);
        ScriptManager.RegisterStartupScript(Page, GetType(), String.Empty, "top.setUrlOfCurrentIframe('" + url + "');", true);
    }

    /// <summary>
    /// Raised after the preset script runs, with the button's sender and arguments passed through.
    /// </summary>
    public event EventHandler SetPresetClicked;
}
