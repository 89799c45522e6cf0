/*
 * Lists, for a mobile page, the video media consumers the current user may open and shows the
 * chosen one's video panel in an iframe. Page_Init registers the client script and sends users
 * without the Video show right to Default.aspx. For everyone else it collects every permitted,
 * enabled consumer, and Page_Load marks the Video tab in a cookie and calls InitMediaConsumers.
 * The first request picks the consumer from the consumer query value, then the Visi2MobileTabVideo
 * cookie, then the first entry. The hidden field keeps that choice across postbacks, and the check
 * that follows screens it.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using ASP;
using HouseBaseData;
using HouseBaseData.Actors;

public partial class Panels_Mobile_ShowVideo : Visi2PageBase
{
    #region Fields

    /// <summary>
    /// Filled in Page_Init; its order decides each menu entry's data-menuindex and the default
    /// choice.
    /// </summary>
    private List<HBMediaConsumer> _hbMediaConsumers = new List<HBMediaConsumer>();

    #endregion Fields

    #region Properties

    protected new DefaultProfile Profile
    {
        get { return (DefaultProfile)base.Context.Profile; }
    }

    protected new global_asax ApplicationInstance
    {
        get { return (global_asax)base.Context.ApplicationInstance; }
    }

    public new masterpages_mobile_master Master
    {
        get { return (masterpages_mobile_master)base.Master; }
    }

    #endregion Properties

    #region Methods

    protected void Page_Init(object sender, EventArgs e)
    {
        // GetCurrent returns null when the page has no ScriptManager, so one must exist, for
        // example in the master page.
        ScriptManager scriptManager = ScriptManager.GetCurrent(Page);
        ScriptReference sr = new ScriptReference("~/mobile/scripts/mobile-video.js?rev16382");
        if (!scriptManager.Scripts.Contains(sr))
        {
            scriptManager.Scripts.Add(sr);
        }
        if (!SecurityHelper.HasRight(HouseBaseData.Enum.TopLevelCategories.Video, HouseBaseData.Enum.UserRightCategory.Show))
        {
            // Response.Redirect(string) ends the response here, before the list is built and
            // before Page_Load writes the tab cookie.
            Response.Redirect("Default.aspx");
        }
        foreach (HBMediaConsumer hbMediaConsumer in HBMediaConsumer.FindAll())
        {
            if (SecurityHelper.HasRight(HouseBaseData.Enum.TopLevelCategories.Video, hbMediaConsumer.EntryName) && !hbMediaConsumer.Disabled)
                _hbMediaConsumers.Add(hbMediaConsumer);
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.WriteCookie(this.Response, "Visi2MobileMainTab", "Video");
        InitMediaConsumers();
    }

    #endregion Methods

    #region private functions

    private void InitMediaConsumers()
    {
        DateTime dtTraceStart = DateTime.Now;
        if (_hbMediaConsumers.Count == 0)
        {
            return;
        }
        if (!IsPostBack)
        {
            if (!string.IsNullOrEmpty(Request.QueryString["consumer"]))
            {
                HiddenFieldSelectedMenuId.Value = Visi2Helper.UrlDecode(Request.QueryString["consumer"]);
            }
            else if (!string.IsNullOrEmpty(Visi2Helper.ReadCookie(Request, "Visi2MobileTabVideo")))
            {
                // Any non-empty cookie is taken without matching it against the list; an unknown
                // or forbidden name then makes the check below throw.
                HiddenFieldSelectedMenuId.Value = Visi2Helper.ReadCookie(Request, "Visi2MobileTabVideo");

            }
            else
            {
                HiddenFieldSelectedMenuId.Value = _hbMediaConsumers[0].EntryName;
            }
        }
        HBMediaConsumer curHBMediaConsumer = HBMediaConsumer.Get(HiddenFieldSelectedMenuId.Value);
        // Existence, right and Disabled are checked again because the name may come from the
        // query, the cookie or the posted field.
        if (!curHBMediaConsumer.Exists()
            || !SecurityHelper.HasRight(HouseBaseData.Enum.TopLevelCategories.Video, curHBMediaConsumer.EntryName)
            || curHBMediaConsumer.Disabled)
        {
            throw new Exception("Video " + HiddenFieldSelectedMenuId.Value + " does not exist or no enough user rights");
        }
        // The chosen consumer is added first, so it leads the menu ahead of the others in list
        // order.
        InitMediaConsumer(curHBMediaConsumer, true);
        foreach (HBMediaConsumer hbMediaConsumer in _hbMediaConsumers)
        {
            if (!string.Equals(curHBMediaConsumer.EntryName, hbMediaConsumer.EntryName))
            {
                InitMediaConsumer(hbMediaConsumer);
            }
        }
        Visi2Helper.WriteCookie(this.Response, "Visi2MobileTabVideo", curHBMediaConsumer.EntryName);
        HiddenFieldLoadingTime.Value = DateTime.Now.Subtract(dtTraceStart).TotalMilliseconds.ToString("0.0") + "ms";
    }

    private void InitMediaConsumer(HBMediaConsumer hbMediaConsumer, bool isSelected = false)
    {
        HtmlGenericControl buttonContainer = new HtmlGenericControl("div");
        buttonContainer.Attributes["class"] = "TitleTextContent";
        buttonContainer.InnerText = hbMediaConsumer.LocalizedDescription;
        buttonContainer.Attributes["data-menuid"] = hbMediaConsumer.EntryName;
        buttonContainer.Attributes["data-menuindex"] = _hbMediaConsumers.IndexOf(hbMediaConsumer) + string.Empty;
        this.PlaceHolderMenus.Controls.Add(buttonContainer);
        if (isSelected)
        {
            // Only the chosen consumer sets the frame source; Ticks makes each URL unique, so the
            // frame is fetched anew.
            IFrame.Attributes["src"] = Page.ResolveUrl("~/Panels/Computer/Video/ShowVideo.aspx?consumer=" + Visi2Helper.UrlEncode(hbMediaConsumer.EntryName) + "&pdamode=true&random=" + DateTime.Now.Ticks);
        }
    }
    #endregion
}
