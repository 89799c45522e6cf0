/*
 * Lists, for a mobile page, the assistants the current user may open and shows the chosen one in
 * an iframe. Page_Init registers the client script and collects every permitted, enabled
 * assistant; Page_Load marks this tab in a cookie and calls InitAssistants. The first request
 * takes the choice from the asst query value, then from a cookie that names a listed assistant,
 * then from the first entry. The hidden field keeps that choice across postbacks.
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

public partial class Panels_Mobile_Assistants : Visi2PageBase
{
    #region Fields

    /// <summary>
    /// Built in Page_Init before Page_Load reads it; each entry's position here becomes its
    /// data-menuindex.
    /// </summary>
    private List<HBAssistant> _hbAssistants = new List<HBAssistant>();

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
        ScriptManager scriptManager = ScriptManager.GetCurrent(Page);
        ScriptReference sr = new ScriptReference("~/mobile/scripts/mobile-assistants.js?rev16382");
        if (!scriptManager.Scripts.Contains(sr))
        {
            scriptManager.Scripts.Add(sr);
        }
        foreach (HBAssistant hbAssistant in HBAssistant.FindAll())
        {
            if (SecurityHelper.HasRight(HouseBaseData.Enum.TopLevelCategories.Assistants, hbAssistant.EntryName) && !hbAssistant.Disabled)
                _hbAssistants.Add(hbAssistant);
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Default.aspx reads this value to send the user back to this tab.
        Visi2Helper.WriteCookie(this.Response, "Visi2MobileMainTab", "Assist");
        InitAssistants();
    }

    #endregion Methods

    #region private functions

    private void InitAssistants()
    {
        DateTime dtTraceStart = DateTime.Now;
        if (_hbAssistants.Count == 0)
        {
            return;
        }
        if (!IsPostBack)
        {
            string cookieAssistant = Visi2Helper.ReadCookie(Request, "Visi2MobileTabAssistant");
            // The query value wins and is taken as given; unlike the cookie it is not matched
            // against the list, so only the check below screens it.
            if (!string.IsNullOrEmpty(Request.QueryString["asst"]))
            {
                HiddenFieldSelectedMenuId.Value = Visi2Helper.UrlDecode(Request.QueryString["asst"]);
            }
            else if (!string.IsNullOrEmpty(cookieAssistant)
                && _hbAssistants.Any(a => a.EntryName.Equals(cookieAssistant)))
            {
                HiddenFieldSelectedMenuId.Value = cookieAssistant;
            }
            else if (_hbAssistants.Count > 0)
            {
                HiddenFieldSelectedMenuId.Value = _hbAssistants[0].EntryName;
            }
        }
        HBAssistant curHBAssistant = HBAssistant.Get(HiddenFieldSelectedMenuId.Value);
        // The name may come from the query or a posted field, so existence, right and Disabled are
        // checked again; any failure throws rather than picking another entry.
        if (!curHBAssistant.Exists()
            || !SecurityHelper.HasRight(HouseBaseData.Enum.TopLevelCategories.Assistants, curHBAssistant.EntryName)
            || curHBAssistant.Disabled)
        {
            throw new Exception("Assistant " + HiddenFieldSelectedMenuId.Value + " does not exist or no enough user rights");
        }
        // The chosen entry is added first, so it leads the menu, e.g. list A, B, C with B chosen
        // gives the order B, A, C.
        InitAssistant(curHBAssistant, true);
        foreach (HBAssistant hbAssistant in _hbAssistants)
        {
            if (!hbAssistant.EntryName.Equals(curHBAssistant.EntryName))
            {
                InitAssistant(hbAssistant, false);
            }
        }
        Visi2Helper.WriteCookie(this.Response, "Visi2MobileTabAssistant", curHBAssistant.EntryName);
        // Elapsed milliseconds with one decimal, e.g. 12.34 becomes 12.3ms.
        HiddenFieldLoadingTime.Value = DateTime.Now.Subtract(dtTraceStart).TotalMilliseconds.ToString("0.0") + "ms";
    }

    private void InitAssistant(HBAssistant hbAssistant, bool isSelected = false)
    {
        HtmlGenericControl buttonContainer = new HtmlGenericControl("div");
        buttonContainer.Attributes["class"] = "TitleTextContent";
        buttonContainer.InnerText = hbAssistant.LocalizedDescription;
        buttonContainer.Attributes["data-menuid"] = hbAssistant.EntryName;
        buttonContainer.Attributes["data-menuindex"] = _hbAssistants.IndexOf(hbAssistant) + string.Empty;
        this.PlaceHolderMenus.Controls.Add(buttonContainer);
        if (isSelected)
        {
            // Only the chosen entry sets the frame source; the Ticks value makes each URL differ,
            // so the frame is not served from cache.
            IFrame.Attributes["src"] = Page.ResolveUrl("~/panels/core/Assistants.aspx?asst=" + Visi2Helper.UrlEncode(hbAssistant.EntryName) + "&pdamode=true&random=" + DateTime.Now.Ticks);
        }
    }
    #endregion
}
