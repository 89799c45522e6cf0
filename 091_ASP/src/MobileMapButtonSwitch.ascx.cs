/*
 * Code-behind for the switch map button: the assigned HBSwitch drives the description text and the
 * container's data attributes, which UpdateData rewrites on every Page_Load and again after a
 * popup is attached. A click on the hidden button evaluates the switch's lock rule. Only when that
 * rule is blank or evaluates to false does the click load the popup control and attach it to the
 * container.
 */
using System;
using System.Web.UI.HtmlControls;
using HouseBaseData;
using HouseBaseData.Sensors;

public class Mobile_UserControls_MobileMapButtonSwitch : System.Web.UI.UserControl
{
    private HBSwitch _hbSwitch;
    protected System.Web.UI.WebControls.Label LabelInfo;
    protected System.Web.UI.WebControls.Label LabelDescription;
    protected System.Web.UI.WebControls.Button ButtonShowPopup;
    protected HtmlGenericControl DivButtonContainer;

    protected void Page_Load(object sender, EventArgs e)
    {
        // HbSwitch must be set before this runs; with a null switch, UpdateData throws
        // NullReferenceException on its first line.
        UpdateData();
    }

    public HouseBaseData.Sensors.HBSwitch HbSwitch 
    {
        get { return _hbSwitch; }
        set { _hbSwitch = value; }
    }

    public HtmlControl ContainerHtmlControl
    {
        get { return DivButtonContainer; }
    }

    private void UpdateData()
    {
        LabelDescription.Text = _hbSwitch.DisplayName;

        // === Client-to-server.
        // Data attributes:
        // - data-entryname = entry name of switch
        // - data-subpath = subpath of switch

        DivButtonContainer.Attributes["hbpath"] = Visi2Helper.UrlEncode(@"\" + _hbSwitch.HouseBasePathRelative);

        // Copies the already encoded path, so it must follow the hbpath assignment; both
        // attributes end up with the same value.
        DivButtonContainer.Attributes["data-subpath"] = DivButtonContainer.Attributes["hbpath"];

        DivButtonContainer.Attributes["data-params"] = SmartIconHelper.CreateUrl(_hbSwitch, Application);
        DivButtonContainer.Attributes["data-hasprgsingleclick"] = "false";
        DivButtonContainer.Attributes["data-haspopup"] = "false";
        DivButtonContainer.Attributes["data-entryname"] = _hbSwitch.EntryName;

        var hbTypeText = HBNode.GetResourcedType(_hbSwitch.HouseBaseType);
        DivButtonContainer.Attributes["data-defaultinfotext"] = hbTypeText;
    }

    protected void ButtonShowPopup_OnClick(object sender, EventArgs e)
    {
        if (!string.IsNullOrWhiteSpace(_hbSwitch.RuleLockSmartIcon))
        {
            var isLocked = ScriptRunner.ScriptRunnerWrapper.EvalBool(_hbSwitch.RuleLockSmartIcon);
            if (isLocked)
                return;
        }

        var ctrl = ((Mobile_UserControls_MobileMapPopup)
            LoadControl("~/mobile/UserControls/MobileMapPopup.ascx"));

        // The popup receives the same switch and is added inside the container, so it renders
        // within the UpdatePanel's template content.
        ctrl.HbNode = _hbSwitch;
        DivButtonContainer.Controls.Add(ctrl);

        // Need to update again to update attached control.
        UpdateData();
    }


    /// <summary>
    /// Both casts throw InvalidCastException if the context objects are of other types.
    /// </summary>
    protected System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)this.Context.Profile; } }
    protected ASP.global_asax ApplicationInstance{ get { return (ASP.global_asax)this.Context.ApplicationInstance; } }
}
