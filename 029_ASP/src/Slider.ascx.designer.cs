#pragma warning disable 1591

public partial class UserControls_Slider {

    protected global::System.Web.UI.WebControls.Button ButtonClick;

    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldLeftButtonUrl;

    protected global::System.Web.UI.WebControls.HiddenField HiddenFieldRightButtonUrl;

    protected global::System.Web.UI.WebControls.HiddenField ActValue;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanLeftButtonIcon;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivLeftButton;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivProgress;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivDisplay;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivContainer;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SpanRightButtonIcon;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivRightButton;

    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivSlider;
}
#pragma warning restore 1591
