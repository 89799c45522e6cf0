/*
 * Shows whether a non-blank "Password" text exists in the HouseBaseAccess, and opens a
 * change-password popup when Change is clicked. The status is recomputed on every load. The click
 * builds a popup URL carrying the path, an optional title, this control's ClientID and the
 * numbers-only flag, then runs it as a startup script.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;

public partial class UserControls_Config_PasswordControl : System.Web.UI.UserControl
{
    private HouseBaseAccess _hba;
    private string _title;

    protected void Page_Load(object sender, EventArgs e)
    {
        InitPassword();
    }

    private void InitPassword()
    {
        // Red text when a password is set, green when not; the HTML entities make the resource
        // text appear inside angle brackets.
        LiteralDisplayText.Text = IsPasswordSet ? "<span style=\"color:red;font-weight:normal;font-style:italic\">&lt;" + Resources.Resource.MSG_PASSWORD_SET + "&gt;</span>" : "<span style=\"color:green;font-weight:normal;font-style:italic\">&lt;" + Resources.Resource.MSG_PASSWORD_NOT_SET + "&gt;</span>";
    }

    public HouseBaseAccess HouseBaseAccess
    {
        get { return _hba; }
        set { _hba = value; }
    }

    public string Title
    {
        get { return _title; }
        set { _title = value; }
    }

    public bool AllowNumbersOnly { get; set; }

    private bool IsPasswordSet
    {
        get
        {
            // Short-circuits, so a null or missing store, a missing key or a whitespace-only value
            // all count as not set.
            return _hba != null && _hba.Exists() && _hba.ExistsText("Password") &&
                   !String.IsNullOrEmpty(_hba.ReadText("Password", String.Empty).Trim());
        }
    }

    protected void ButtonChangeClicked(object sender, EventArgs e)
    {
        if(_hba==null)
        {
            // Clicking Change without HouseBaseAccess assigned throws.
            throw new ArgumentException("Hba not set!");
        }
        var url = "../../Assistants/Security/PopUpChangePassword.aspx?path=" + Visi2Helper.UrlEncode(_hba.HauseBasePath);
        if (!string.IsNullOrEmpty(_title))
        {
            url += "&title=" + Visi2Helper.UrlEncode(_title + " " + Resources.Resource.CHANGE);
        }
        url += "&controlid=" + ClientID;
        if (AllowNumbersOnly)
        {
            url += "&allownumbersonly=true";
        }
        var script = "showPopUp('" + url + "', 400, 280);";
        // The fixed key "changepassword" identifies the script, so a second registration under it
        // in the same request is ignored.
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "changepassword", script, true);
    }
}
