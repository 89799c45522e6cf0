/// <summary>
/// The controls of ~/Panels/Computer/Assistants/AttendSim/AttendSim.aspx (markup written in Site/)
/// that its code-behind (097) uses.
/// </summary>
public partial class Panels_Computer_Assistants_AttendSim_AttendSim
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivShowTitle;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonRec;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonPlay;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonOff;
    protected global::System.Web.UI.WebControls.PlaceHolder DimmerPlaceHolder;
    protected global::System.Web.UI.WebControls.PlaceHolder RelaisPlaceHolder;
    protected global::System.Web.UI.WebControls.PlaceHolder ShutterPlaceHolder;
}
