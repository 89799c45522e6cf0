public partial class UserControls_Config_PrgEditControl : System.Web.UI.UserControl {
    /// <summary>
    /// UpdateImagePanel clears this placeholder and refills it with the icons and any extra
    /// control.
    /// </summary>
    protected System.Web.UI.WebControls.PlaceHolder FunctionImages;
    protected System.Web.UI.WebControls.Panel ImagePanel;
    protected System.Web.UI.WebControls.Button UpdateOverlayButton;
    protected System.Web.UI.WebControls.TextBox Prg;
    /// <summary>
    /// Button user controls that the code-behind casts to UserControls_Button to set the click
    /// script, caption and color.
    /// </summary>
    protected ASP.usercontrols_button_ascx ButtonAssitant;
    protected ASP.usercontrols_button_ascx ButtonBuy;
    protected ASP.usercontrols_button_ascx ButtonTest;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivTest;
    protected ASP.usercontrols_button_ascx ButtonDefault;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivDefault;
    /// <summary>
    /// Page_Load adds the subscription notice markup to this panel.
    /// </summary>
    protected System.Web.UI.HtmlControls.HtmlGenericControl RightPanel;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivContainer;
}
