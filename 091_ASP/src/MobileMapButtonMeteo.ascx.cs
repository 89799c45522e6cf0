/*
 * Renders a map button for a meteo sensor and opens a popup for it on click. UpdateData writes the
 * name, encoded path, URL parameters and entry name, sets the popup flag on and the single-click
 * flag off, and shows the sensor's value description as info text. HbMeteo must be set before
 * load.
 */
using System;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Sensors;
using ScriptRunner;

public class Mobile_UserControls_MobileMapButtonMeteo : System.Web.UI.UserControl
{
    private HBMeteo _hbMeteo;

    protected System.Web.UI.WebControls.Label LabelInfo;
    protected System.Web.UI.WebControls.Label LabelDescription;
    protected System.Web.UI.WebControls.Button ButtonShowPopup;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonContainer;

    protected void Page_Load(object sender, EventArgs e)
    {
        UpdateData();
    }

    public HBMeteo HbMeteo
    {
        get { return _hbMeteo; }
        set { _hbMeteo = value; }
    }

    /// <summary>
    /// returns the containing div control
    /// </summary>
    public System.Web.UI.HtmlControls.HtmlControl ContainerHtmlControl { get { return DivButtonContainer; } }

    private void UpdateData()
    {
        LabelDescription.Text = _hbMeteo.DisplayName;

        DivButtonContainer.Attributes["hbpath"] = Visi2Helper.UrlEncode(@"\" + _hbMeteo.HouseBasePathRelative);
        DivButtonContainer.Attributes["data-subpath"] = DivButtonContainer.Attributes["hbpath"];
        DivButtonContainer.Attributes["data-params"] = SmartIconHelper.CreateUrl(_hbMeteo, this.Application);
        DivButtonContainer.Attributes["data-hasprgsingleclick"] = "false";
        DivButtonContainer.Attributes["data-haspopup"] = "true";
        DivButtonContainer.Attributes["data-entryname"] = _hbMeteo.EntryName;

        // If ValueDescription is null or empty, the resourced type name is shown instead.
        var value = _hbMeteo.ValueDescription;
        if (string.IsNullOrEmpty(value))
        {
            value = HBNode.GetResourcedType(_hbMeteo.HouseBaseType);
        }

        DivButtonContainer.Attributes["data-defaultinfotext"] = value;
    }

    protected void ButtonShowPopup_OnClick(object sender, EventArgs e)
    {
        // A blank rule never locks the icon. Otherwise, a true result from the rule ends the click
        // without adding the popup.
        if (!string.IsNullOrWhiteSpace(_hbMeteo.RuleLockSmartIcon))
        {
            var ruleResult = ScriptRunnerWrapper.EvalBool(_hbMeteo.RuleLockSmartIcon, null, double.MinValue);
            if (ruleResult)
                return;
        }

        var popup = (Mobile_UserControls_MobileMapPopup)LoadControl("~/mobile/UserControls/MobileMapPopup.ascx");
        popup.HbNode = _hbMeteo;
        DivButtonContainer.Controls.Add(popup);
        // This refreshes the attributes after the popup is added, on top of the earlier refresh in
        // Page_Load.
        UpdateData();
    }
}
