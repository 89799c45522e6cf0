/*
 * Renders one map button for a house-base node and opens a popup for it on click. Page_Load and
 * the click handler both call UpdateData, which puts the node's name in the label and writes its
 * encoded path, URL parameters, entry name, default info text and the popup and single-click flags
 * as attributes on the container div. HbNode must be set before the control loads, because
 * UpdateData reads the node without a null check.
 */
using System;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Sensors;
using ScriptRunner;

public class Mobile_UserControls_MobileMapButton : System.Web.UI.UserControl
{
    private HBNode _hbNode;

    protected System.Web.UI.WebControls.Label LabelInfo;
    protected System.Web.UI.WebControls.Label LabelDescription;
    protected System.Web.UI.HtmlControls.HtmlGenericControl IconControlLeft;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonControlsLeft;
    protected System.Web.UI.HtmlControls.HtmlGenericControl IconControlRight;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonControlsRight;
    protected System.Web.UI.WebControls.Button ButtonShowPopup;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonContainer;

    protected void Page_Load(object sender, EventArgs e)
    {
        UpdateData();
    }

    public HBNode HbNode
    {
        get { return _hbNode; }
        set { _hbNode = value; }
    }

    /// <summary>
    /// returns the containing div control
    /// </summary>
    public System.Web.UI.HtmlControls.HtmlControl ContainerHtmlControl { get { return DivButtonContainer; } }

    private void UpdateData()
    {
        LabelDescription.Text = _hbNode.DisplayName;

        // A backslash goes in front of the path before encoding, so the relative path "A\B" is
        // encoded as "\A\B". data-subpath then reuses the same encoded string.
        DivButtonContainer.Attributes["hbpath"] = Visi2Helper.UrlEncode(@"\" + _hbNode.HouseBasePathRelative);
        DivButtonContainer.Attributes["data-subpath"] = DivButtonContainer.Attributes["hbpath"];
        DivButtonContainer.Attributes["data-params"] = SmartIconHelper.CreateUrl(_hbNode, this.Application);
        // This is "true" only for an HBActor whose HasPrgSingleClickAction is set; any other node
        // gets "false".
        DivButtonContainer.Attributes["data-hasprgsingleclick"] = (_hbNode is HBActor && (_hbNode as HBActor).HasPrgSingleClickAction) ? "true" : "false";
        // Media tubes, relais and alarms get "false"; any other type, such as a dimmer, gets
        // "true".
        DivButtonContainer.Attributes["data-haspopup"] = _hbNode is HBMediaTube || _hbNode is HBRelais || _hbNode is HBAlarm ? "false" : "true";
        DivButtonContainer.Attributes["data-entryname"] = _hbNode.EntryName;
        DivButtonContainer.Attributes["data-defaultinfotext"] = HBNode.GetResourcedType(_hbNode.HouseBaseType);

        // Dimmers, media tubes and shutters show both side controls, and only shutters swap the
        // icons to up/down chevrons.
        if (_hbNode is HBDimmer || _hbNode is HBMediaTube || _hbNode is HBShutter)
        {
            DivButtonControlsLeft.Visible = true;
            DivButtonControlsRight.Visible = true;

            if (_hbNode is HBShutter)
            {
                IconControlLeft.Attributes["class"] = "icon tmi-double-chevron-up";
                IconControlRight.Attributes["class"] = "icon tmi-double-chevron-down";
            }
        }
    }

    protected void ButtonShowPopup_OnClick(object sender, EventArgs e)
    {
        // An empty or whitespace rule means the icon is not locked, so no evaluation is done. A
        // rule that evaluates to true cancels the popup.
        if (!string.IsNullOrWhiteSpace(_hbNode.ReadText("Rule_LockSmartIcon", "", false)))
        {
            var ruleResult = ScriptRunnerWrapper.EvalBool(_hbNode.ReadText("Rule_LockSmartIcon", "", false), null, double.MinValue);
            if (ruleResult)
                return;
        }

        var popup = (Mobile_UserControls_MobileMapPopup)LoadControl("~/mobile/UserControls/MobileMapPopup.ascx");
        popup.HbNode = _hbNode;
        DivButtonContainer.Controls.Add(popup);
        // Page_Load has already run UpdateData before this handler, and it runs again after the
        // popup is added.
        UpdateData();
    }
}
