using System;
using System.Web;
using System.Web.UI;

using InterfacesAndClasses;
using InterfacesAndClasses2;
using System.Web.UI.HtmlControls;


public partial class Panels_Computer_Assistants_SetReader_PopUpReader : Visi2PageBase
{
    private HouseBaseAccess houseBaseAccess;

    /// <summary>
    /// Kept in view state because Request.UrlReferrer on a postback points to this page itself, not
    /// to the page that opened the pop-up.
    /// </summary>
    private String referer
    {
        get { return ViewState["referer"] as String ?? String.Empty; }
        set { ViewState["referer"] = value; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Instantieeer het gegevenstoegangsobject voor de pagina
        houseBaseAccess = new HouseBaseAccess(Visi2Helper.HouseBasePath +
            CheckRelativePath(HttpUtility.UrlDecode(Request.QueryString["path"])));

        // Haal de URL op waar vandaan het form is benaderd op het moment dat het voor de eerste keer geladen wordt
        // Sla deze op een zodanige wijze op dat ze beschikbaar is na een postback
        if (!IsPostBack)
        {
            // The referer is read only on the first load; an empty string means no referer header
            // was sent.
            referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : String.Empty;
        }

        // Verberg de bedieningsknop als de rechten bevelen dat de gebruiker de melding niet mag aanpassen
        if (!SecurityHelper.HasRight("SensorSettings_Edit", null))
        {
            // Hiding the button also keeps its click handler from running, since the hidden
            // control is not rendered.
            ButtonCfg.Visible = false;
        }
    }

    // Controleer dat het pad geen verwijzing naar een bovenliggende map bevat
    private static String CheckRelativePath(String path)
    {
        if (path != null)
        {
            // Both separators are split on, so "a\..\b" is caught as well as "a/../b".
            foreach (String segment in path.Split('/', '\\'))
            {
                String name = segment.Trim();
                // Rejects any segment of two or more characters made only of dots and spaces, such
                // as ".." or ". .", so the path cannot climb above the house base folder; a single
                // "." is allowed.
                if (name.Length > 1 && name.TrimEnd('.', ' ').Length == 0)
                {
                    throw new HttpException(400, "Invalid path.");
                }
            }
        }
        return path;
    }

    // De gebruiker heeft een druk op de knop met melders apparaat gegeven.
    // Activeer de module voor configuratie en geef het betreffende apparaat door
    protected void ButtonCfgClicked(object sender, EventArgs e)
    {
        // Haal de configuratiepagina op
        String ConfigPage = PopUpInfo.Get(PopUpType.Reader).ConfigPage;

        // Voeg de entry toe
        ConfigPage += "?entryname=" + Visi2Helper.UrlEncode(houseBaseAccess.EntryName);

        // Voeg de referer van de huidige pagina toe zodat de ontvangende module weet waar ze vandaan is gestart
        ConfigPage += "&BackAds=" + Visi2Helper.UrlEncode(referer);

        // Start de configuratie
        ClientScript.RegisterStartupScript(GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + ConfigPage + "');", true);
    }
}
