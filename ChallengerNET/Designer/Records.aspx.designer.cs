/// <summary>
/// The controls of ~/Panels/Computer/Assistants/LogAndRecord/Records.aspx, as its generated class
/// (160_ASP/src/ASP/panels_computer_assistants_logandrecord_records_aspx.cs) builds them.
/// </summary>
public partial class Panels_Computer_Assistants_LogAndRecord_Records
{
    protected global::System.Web.UI.WebControls.HiddenField SelectedInstance;
    protected global::System.Web.UI.WebControls.HiddenField SelectedInstanceDaysContent;
    protected global::System.Web.UI.WebControls.HiddenField SelectedDate;
    protected global::System.Web.UI.WebControls.HiddenField ClickedFile;
    protected global::System.Web.UI.WebControls.Button buttontxt;
    protected global::System.Web.UI.WebControls.Button buttonImage;
    protected global::System.Web.UI.WebControls.Button buttonVideo;
    protected global::System.Web.UI.WebControls.HiddenField topIsVisible;
    protected global::System.Web.UI.WebControls.Calendar SelectDayCalendar;
    protected global::ASP.usercontrols_button_ascx buttonNow;
    protected global::System.Web.UI.WebControls.Button newEditButtonClick;
    protected global::System.Web.UI.WebControls.Panel ConfigRecordContainer;
    protected global::System.Web.UI.WebControls.Panel LeftInstancePanel;
    protected global::System.Web.UI.WebControls.PlaceHolder InstancePlaceholder;
    protected global::System.Web.UI.WebControls.Panel RightInstancePanel;
    protected global::System.Web.UI.WebControls.Panel InctanceChooserPanel;
    protected global::System.Web.UI.WebControls.HiddenField hidScroll;
    protected global::System.Web.UI.WebControls.PlaceHolder HeaderPlaceHolder;
    protected global::System.Web.UI.WebControls.PlaceHolder BodyPlaceHolder;
    protected global::System.Web.UI.WebControls.Panel tableDiv;
    protected global::ASP.panels_computer_assistants_logandrecord_popuprecord_ascx PopUpRecord;
}
