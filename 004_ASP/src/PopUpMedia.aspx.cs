/*
 * Drives the media pop-up. Each request resolves a media tube from the "path" query value under
 * the house base path and hands it to the player. The configuration panel is shown only to users
 * with the MediaAudio_Edit right. The two click handlers register startup scripts that move the
 * top window to another page.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public class Panels_Computer_Assistants_SetMedia_PopUpMedia : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected ASP.panels_computer_media_audioplay_ascx PlayArea;
    protected System.Web.UI.WebControls.Button hiddenConfigButton;
    protected System.Web.UI.HtmlControls.HtmlGenericControl ButtonCfg;
    protected System.Web.UI.HtmlControls.HtmlGenericControl CfgPanel;

    /// <summary>
    /// Gives an empty string while nothing has been stored.
    /// </summary>
    private string _referer
    {
        get { return (string)ViewState["Referer"] ?? string.Empty; }
        set { ViewState["Referer"] = value; }
    }

    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)this.Context.ApplicationInstance; }
    }

    private HouseBaseData.Actors.HBMediaTube Tube { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!Page.IsPostBack)
        {
            // Captured only on the first GET, because on a postback the referrer would be this
            // page itself. ViewState keeps the value across postbacks.
            _referer = Request.UrlReferrer == null ? string.Empty : Request.UrlReferrer.ToString();
        }

        // The query value is URL-decoded and appended to the base path. If it is missing,
        // UrlDecode returns null and the result is the base path alone.
        string mediaPath = Visi2Helper.HouseBasePath + HttpUtility.UrlDecode(Request.QueryString["path"]);
        if (!Visi2Helper.IsPathWithinHouseBasePath(mediaPath))
            throw new HttpException(403, "Forbidden");
        Tube = new HouseBaseData.Actors.HBMediaTube(mediaPath);
        PlayArea.Tube = Tube;
        
        // Page_Load runs before click events, so Tube is already set when ButtonCfgClicked or
        // ButtonGotoClicked run.
        CfgPanel.Visible = SecurityHelper.HasRight("MediaAudio_Edit");
    }

    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        String url = PopUpInfo.Get(PopUpType.MediaTubeConf).ConfigPage;
        url += "?entryname=" + Visi2Helper.UrlEncode(Tube.EntryName);
        url += "&BackAds=" + Visi2Helper.UrlEncode(_referer);
        // JavaScriptStringEncode escapes the URL so it fits inside the single-quoted script
        // literal.
        ScriptManager.RegisterStartupScript(this.Page, Page.GetType(), "cfg", "top.setUrlOfCurrentIframe('" + HttpUtility.JavaScriptStringEncode(url) + "');", true);
    }

    private string GetShowMediaUrl()
    {
        String script = "top.setTab('Media'); ";
        script += "top.setTab2('Media', '/Visi2/Panels/Computer/Media/ShowMedia.aspx?mediatube=" + HttpUtility.JavaScriptStringEncode(Visi2Helper.UrlEncode(Tube.EntryName)) + "', '', false);";
        return script;
    }

    protected void ButtonGotoClicked(object sender, EventArgs e)
    {
        ScriptManager.RegisterStartupScript(this, this.GetType(), "GotoMedia", GetShowMediaUrl(), true);
    }
}
