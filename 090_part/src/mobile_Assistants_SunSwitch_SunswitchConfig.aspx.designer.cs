using ASP;
using HouseBaseData;
using System.Web;
using System.Web.Profile;
using System.Web.Script.Serialization;
using System.Web.Services;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class mobile_Assistants_SunSwitch_SunswitchConfig : Visi2PageBase, System.Web.SessionState.IRequiresSessionState {
    protected ASP.usercontrols_button_ascx ButtonBackTop;
    protected System.Web.UI.WebControls.HiddenField hiddenFieldEntry;
    protected System.Web.UI.WebControls.HiddenField SunTimesValues;
    protected System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected System.Web.UI.HtmlControls.HtmlGenericControl ConfigRowDescription;
    protected ASP.panels_computer_assistants_timeswitch_weekcontrol_ascx Week;
    protected System.Web.UI.HtmlControls.HtmlGenericControl ConfigRowWeekdays;
    protected System.Web.UI.WebControls.DropDownList MonthFrom;
    protected System.Web.UI.WebControls.DropDownList DayFrom;
    protected System.Web.UI.WebControls.DropDownList MonthTo;
    protected System.Web.UI.WebControls.DropDownList DayTo;
    protected ASP.usercontrols_button_ascx ButtonAlways;
    protected System.Web.UI.HtmlControls.HtmlGenericControl PanelAlways;
    protected System.Web.UI.HtmlControls.HtmlGenericControl ConfigRowDate;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Span1;
    protected System.Web.UI.HtmlControls.HtmlGenericControl Span2;
    protected System.Web.UI.HtmlControls.HtmlGenericControl suns;
    protected System.Web.UI.WebControls.PlaceHolder AssistantPlaceHolder;
    protected ASP.usercontrols_button_ascx ButtonDelete;
    protected ASP.usercontrols_button_ascx ButtonBackBot;
    protected System.Web.UI.UpdatePanel UpdatePanel;
    
    protected global::System.Web.Profile.DefaultProfile Profile {
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    protected global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
}
