/*
 * Renders a map button for a director node and opens a popup for it on click. UpdateData runs on
 * every load and again after a click. It writes the name, encoded path, URL parameters and entry
 * name, and adds the director's process value, slow and fast step sizes, range, active preset and
 * precision as data attributes on the container div. HbDirector must be set before load, since it
 * is read without a null check.
 */
using System;
using HouseBaseData;
using HouseBaseData.Actors;
using ScriptRunner;

public class Mobile_UserControls_MobileMapButtonDirector : System.Web.UI.UserControl
{
    private HBDirector _hbDirector;

    protected System.Web.UI.WebControls.Label LabelInfo;
    protected System.Web.UI.WebControls.Label LabelDescription;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonControlsLeft;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonControlsRight;
    protected System.Web.UI.WebControls.Button ButtonShowPopup;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivButtonContainer;

    protected void Page_Load(object sender, EventArgs e)
    {
        UpdateData();
    }

    public HBDirector HbDirector
    {
        get { return _hbDirector; }
        set { _hbDirector = value; }
    }

    /// <summary>
    /// returns the containing div control
    /// </summary>
    public System.Web.UI.HtmlControls.HtmlControl ContainerHtmlControl { get { return DivButtonContainer; } }

    private void UpdateData()
    {
        LabelDescription.Text = _hbDirector.DisplayName;

        DivButtonContainer.Attributes["hbpath"] = Visi2Helper.UrlEncode(@"\" + _hbDirector.HouseBasePathRelative);
        DivButtonContainer.Attributes["data-subpath"] = DivButtonContainer.Attributes["hbpath"];
        DivButtonContainer.Attributes["data-params"] = SmartIconHelper.CreateUrl(_hbDirector, this.Application);
        // Directors always offer a popup and never a programmed single click, unlike the
        // type-based flags on the generic button.
        DivButtonContainer.Attributes["data-haspopup"] = "true";
        DivButtonContainer.Attributes["data-hasprgsingleclick"] = "false";
        DivButtonContainer.Attributes["data-entryname"] = _hbDirector.EntryName;

		// The step sizes and the min/max range are written as text for client-side use.
		DivButtonContainer.Attributes["data-procvalue"] = _hbDirector.ProcValue.ToString();				
		DivButtonContainer.Attributes["data-slowsteps"] = _hbDirector.SlowSteps.ToString();				
		DivButtonContainer.Attributes["data-faststeps"] = _hbDirector.FastSteps.ToString();		
		DivButtonContainer.Attributes["data-minvalue"] = _hbDirector.MinValue.ToString();		
		DivButtonContainer.Attributes["data-maxvalue"] = _hbDirector.MaxValue.ToString();		

		// A director without an ActPreset entry gets an empty attribute.
		DivButtonContainer.Attributes["data-actpreset"] = _hbDirector.ReadText("ActPreset", string.Empty, false);

		// The precision is fixed at "1" for every director, whatever its range.
		DivButtonContainer.Attributes["data-precision"] = "1";
        
		// When ShortDescription is empty, the info text falls back to the resourced type name.
		var textDirector = _hbDirector.ReadText("ShortDescription", "", false);
        if (string.IsNullOrEmpty(textDirector))
        {
            textDirector = HBNode.GetResourcedType(_hbDirector.HouseBaseType);
        }

		DivButtonContainer.Attributes["data-defaultinfotext"] = textDirector;
	}

    protected void ButtonShowPopup_OnClick(object sender, EventArgs e)
    {
        // This uses the RuleLockSmartIcon property; a non-blank rule that evaluates to true blocks
        // the popup.
        if (!string.IsNullOrWhiteSpace(_hbDirector.RuleLockSmartIcon))
        {
            var ruleResult = ScriptRunnerWrapper.EvalBool(_hbDirector.RuleLockSmartIcon, null, double.MinValue);
            if (ruleResult)
                return;
        }

        var popup = (Mobile_UserControls_MobileMapPopup)LoadControl("~/mobile/UserControls/MobileMapPopup.ascx");
        popup.HbNode = _hbDirector;
        DivButtonContainer.Controls.Add(popup);
        // The attributes are rewritten after the popup is added, although Page_Load has already
        // set them for this request.
        UpdateData();
    }
}
