/*
 * Page logic for the mobile media view. Page_Init adds a script reference, sends users without the
 * Audio Show right to Default.aspx, and collects the enabled media tubes the user may see.
 * Page_Load then picks the selected tube, adds a menu div to PlaceHolderMenus for each collected
 * tube with the selected one first, points the iframe at that tube's audio panel, and saves the
 * choice in a cookie. Between requests the selection travels in HiddenFieldSelectedMenuId on
 * postback, and in the query string or cookie on a first load.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;

public class Panels_Mobile_ShowMedia : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    #region Controls

    protected HiddenField HiddenFieldLoadingTime;
    protected HiddenField HiddenFieldSelectedMenuId;
    protected PlaceHolder PlaceHolderMenus;
    protected UpdatePanel UpdatePanelMain;
    // An HtmlGenericControl: Mono 6.8 has no HtmlIframe and makes the iframe so.
    protected HtmlGenericControl IFrame;
    protected UpdatePanel UpdatePanelContent;

    #endregion

    #region Properties

    /// <summary>
    /// Filled in Page_Init and read in Page_Load. It holds only the current request's tubes, since
    /// each request gets a new page instance.
    /// </summary>
    List<HouseBaseData.Actors.HBMediaTube> _hbMediaTubes = new List<HouseBaseData.Actors.HBMediaTube>();    

    #endregion

    #region Events

    protected void Page_Init(object sender, EventArgs e)
    {
        System.Web.UI.ScriptManager sMgr = System.Web.UI.ScriptManager.GetCurrent(this.Page);
        var scriptRef = new System.Web.UI.ScriptReference("~/mobile/scripts/mobile-media.js?rev16382");
        if (!sMgr.Scripts.Contains(scriptRef)) {
            sMgr.Scripts.Add(scriptRef);
        }

        bool hasRightToEdit = SecurityHelper.HasRight(HouseBaseData.Enum.TopLevelCategories.Audio, HouseBaseData.Enum.UserRightCategory.Show);
        if (!hasRightToEdit) {
            // Redirect with its default end-response behaviour stops the request here, so the tube
            // list is not built for such users.
            Response.Redirect("Default.aspx");
        }

        // Keeps FindAll's order, skipping disabled tubes and those without a matching Audio right.
        // That order decides data-menuindex and the fallback choice.
        foreach (HouseBaseData.Actors.HBMediaTube mediaTube in HouseBaseData.Actors.HBMediaTube.FindAll(false, InterfacesAndClasses.GlobalParameters.HousBaseRoot, "")) {
            if (mediaTube.Disabled)
                continue;

            if (SecurityHelper.HasRight(HouseBaseData.Enum.TopLevelCategories.Audio, mediaTube.EntryName))
                _hbMediaTubes.Add(mediaTube);
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Stores "Media" under Visi2MobileMainTab for later requests.
        Visi2Helper.WriteCookie(Response, "Visi2MobileMainTab", "Media");

        InitMediaTubes();
    }

    #endregion

    #region Private methods

    void InitMediaTubes()
    {
        DateTime startTime = DateTime.Now;

        // With no permitted tubes nothing is added to the menu, the iframe gets no src, and
        // HiddenFieldLoadingTime stays unset.
        if (_hbMediaTubes.Count == 0)
            return;

        // On a first load the choice comes from the mediatube query value, then the
        // Visi2MobileTabMedia cookie, then the first permitted tube. On postback the posted hidden
        // field value is kept.
        if (!IsPostBack) {
            if (!String.IsNullOrEmpty(Request.QueryString["mediatube"])) {
                HiddenFieldSelectedMenuId.Value = Visi2Helper.UrlDecode(Request.QueryString["mediatube"]);
            }
            else if (!String.IsNullOrEmpty(Visi2Helper.ReadCookie(Request, "Visi2MobileTabMedia"))) {
                HiddenFieldSelectedMenuId.Value = Visi2Helper.ReadCookie(Request, "Visi2MobileTabMedia");
            }
            else {
                HiddenFieldSelectedMenuId.Value = this._hbMediaTubes[0].EntryName;
            }
        }
     
        HouseBaseData.Actors.HBMediaTube currentMediaTube = HouseBaseData.Actors.HBMediaTube.Get(HiddenFieldSelectedMenuId.Value);
        // A name not in the permitted list, compared ignoring case, falls back to the first
        // permitted tube. So a query or cookie naming any other tube shows that first tube
        // instead.
        if (_hbMediaTubes.Any() && !_hbMediaTubes.Any(o => o.EntryName.Equals(currentMediaTube.EntryName, StringComparison.CurrentCultureIgnoreCase)))
            currentMediaTube = _hbMediaTubes.First();
        else if (!_hbMediaTubes.Any())
            currentMediaTube = null;

        if (currentMediaTube == null || !currentMediaTube.Exists())
            throw new Exception("MediaTube " + this.HiddenFieldSelectedMenuId.Value + " does not exist or no enough user rights");

        // The selected tube is added first, so its div leads the menu. For example, with tubes A,
        // B, C and B selected, the divs come out B, A, C, and A and C keep data-menuindex 0 and 2.
        InitMediaTube(currentMediaTube, true);
        foreach (HouseBaseData.Actors.HBMediaTube mediaTubeItem in this._hbMediaTubes) {
            if (!object.Equals(currentMediaTube.EntryName, mediaTubeItem.EntryName))
                InitMediaTube(mediaTubeItem);
        }

        // Saves the final choice, including a fallback, so a later first load starts from it.
        Visi2Helper.WriteCookie(Response, "Visi2MobileTabMedia", currentMediaTube.EntryName);

        // Formats the elapsed time in the current culture: 12.34 ms becomes "12.3ms", or "12,3ms"
        // where the comma is the decimal separator.
        HiddenFieldLoadingTime.Value = DateTime.Now.Subtract(startTime).TotalMilliseconds.ToString("0.0") + "ms";
    }

    void InitMediaTube(HouseBaseData.Actors.HBMediaTube hbMediaTube, bool isSelected = false)
    {
        HtmlGenericControl menu = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
        menu.Attributes["class"] = "TitleTextContent";

        // A tube with IsNebenzone set gets the class "TitleTextContent Small".
        if (hbMediaTube.IsNebenzone)
            menu.Attributes["class"] += " Small";

        // InnerText is HTML-encoded when rendered.
        menu.InnerText = hbMediaTube.LocalizedDescription;
        menu.Attributes["data-menuid"] = hbMediaTube.EntryName;
        // This is the tube's position in the permitted list as text; IndexOf gives -1 when this
        // instance is not in the list.
        menu.Attributes["data-menuindex"] = _hbMediaTubes.IndexOf(hbMediaTube) + string.Empty;

        this.PlaceHolderMenus.Controls.Add(menu);

        if (isSelected) {
            // Only the selected tube sets the iframe src. The Ticks value makes each request's URL
            // different, so a cached response is not reused.
            IFrame.Attributes["src"] = Page.ResolveUrl("~/Panels/Computer/Media/Audio.aspx?mediatube=" + hbMediaTube.EntryName + "&pdamode=true&random=" + DateTime.Now.Ticks);
        }
    }

    #endregion
}
