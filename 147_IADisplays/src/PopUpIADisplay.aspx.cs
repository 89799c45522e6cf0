/*
 * Code-behind for a popup page. Each request builds a path from the house base path plus the
 * decoded "path" query value, throws HTTP 400 when Visi2Helper.IsPathWithinHouseBasePath rejects
 * it, and wraps the path in a HouseBaseAccess that the config button handler later reads. The
 * referring URL is kept in view state so the config page can link back to it.
 */
using System.IO;
using System;
using System.Web;
using InterfacesAndClasses;

using System.Web.UI.WebControls;
using InterfacesAndClasses2;

public partial class Panels_Computer_Assistants_IADisplays_PopUpIADisplay : Visi2PageBase
{
    private HouseBaseAccess houseBaseAccess;

    private string referer
    {
        // Yields an empty string until a value has been stored.
        get { return ViewState["referer"] as string ?? string.Empty; }
        set { ViewState["referer"] = value; }
    }

    #region Properties
    protected new System.Web.Profile.DefaultProfile Profile { get { return (System.Web.Profile.DefaultProfile)Context.Profile; } }
    protected new ASP.global_asax ApplicationInstance { get { return (ASP.global_asax)Context.ApplicationInstance; } }
    #endregion


    #region Methods
    protected void Page_Load(object sender, EventArgs e)
    {
        string path = Visi2Helper.HouseBasePath + HttpUtility.UrlDecode(Request.QueryString["path"]);
        if (!Visi2Helper.IsPathWithinHouseBasePath(path))
            throw new HttpException(400, "Invalid path.");
        // Rebuilt on every request, postbacks included, because ButtonCfgClicked runs after
        // Page_Load and reads EntryName from it.
        houseBaseAccess = new HouseBaseAccess(path);

        if (!IsPostBack)
        {
            // Set only on the first request, so a postback cannot overwrite the stored referrer.
            referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
        }

        if (File.Exists(Path.Combine(houseBaseAccess.HauseBasePath, "Preview.jpg")))
        {
            DivImagePreview.Attributes["style"] = "display:";
            ImagePreview.Source = Path.Combine(houseBaseAccess.HauseBasePath, "Preview.jpg");
        }
        else if (!IsPostBack)
            ClientScript.RegisterStartupScript(GetType(), string.Empty, ScriptHelper.GetScriptResizeMapPopUp(PopUpInfo.Get(PopUpType.IADisplay).Type.ToString(), 230, 115));

        if (!SecurityHelper.HasRight("SensorSettings_Edit", null))
            ButtonCfg.Visible = false;
    }
    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        string p = PopUpInfo.Get(PopUpType.IADisplay).ConfigPage;
        p += "?entryname=" + Visi2Helper.UrlEncode(houseBaseAccess.EntryName);
        p += "&BackAds=" + Visi2Helper.UrlEncode(referer);
        // Entry name and referer are URL-encoded so they stay separate query values; the parent
        // frame's script performs the navigation.
        ClientScript.RegisterStartupScript(GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + p + "');", true);
    }
    #endregion
}
