#pragma warning disable 1591

/// <summary>
/// The controls of ~/UserControls/NewSlider.ascx (029/newslider.ascx) that its code-behind reads.
/// </summary>
public partial class UserControls_NewSlider
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl leftTextContainer;
    protected global::System.Web.UI.WebControls.Label LeftTxt;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl sliderDiv;
    protected global::System.Web.UI.WebControls.HiddenField HValue;
    protected global::System.Web.UI.WebControls.HiddenField HMin;
    protected global::System.Web.UI.WebControls.HiddenField HMax;
    protected global::System.Web.UI.WebControls.HiddenField HType;
    protected global::System.Web.UI.WebControls.HiddenField HPostBackUrl;
    protected global::System.Web.UI.WebControls.HiddenField HPostbackInterval;
    protected global::System.Web.UI.WebControls.HiddenField HColor;
    protected global::System.Web.UI.WebControls.HiddenField HFunction;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl tooltipText;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl rightTextContainer;
    protected global::System.Web.UI.WebControls.Label RightTxt;
}
