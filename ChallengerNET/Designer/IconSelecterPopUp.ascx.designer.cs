/// <summary>
/// The controls of ~/UserControls/IconSelecterPopUp.ascx, as its generated class (083) builds them.
/// </summary>
public partial class UserControls_IconSelecterPopUp
{
    protected global::System.Web.UI.WebControls.HiddenField CurrentIconSelector;
    protected global::System.Web.UI.WebControls.Label ConfigTitle;
    protected global::ASP.usercontrols_bootstrapbutton_ascx GeneralBtn;
    protected global::System.Web.UI.WebControls.PlaceHolder GeneralIconPlaceHolder;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ResponsiveButto;
    protected global::System.Web.UI.WebControls.PlaceHolder MeteoPlaceHolder;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ResponsiveButtonMsg;
    protected global::System.Web.UI.WebControls.PlaceHolder MessagePlaceHolder;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ResponsiveButtonScene;
    protected global::System.Web.UI.WebControls.PlaceHolder ScenePlaceHolder;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ResponsiveButtonmedia;
    protected global::System.Web.UI.WebControls.PlaceHolder MediaPlaceHolder;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ResponsiveButton3;
    protected global::System.Web.UI.WebControls.PlaceHolder DimmerPlaceHolder;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ResponsiveButton4;
    protected global::System.Web.UI.WebControls.PlaceHolder AlarmPlaceHolder;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ResponsiveButton1;
    protected global::System.Web.UI.WebControls.PlaceHolder ShutterPlaceHolder;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ResponsiveButton2;
    protected global::System.Web.UI.WebControls.PlaceHolder PowerPlaceHolder;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ResponsiveButton5;
    protected global::System.Web.UI.WebControls.PlaceHolder DirectionPlaceHolder;
    protected global::ASP.usercontrols_bootstrapbutton_ascx ResponsiveButton6;
    protected global::System.Web.UI.WebControls.PlaceHolder DevicePlaceHolder;
}
