/*
 * Points the Img element at an icon URL built from a house-base access for the Directory path, and
 * tags the element with an info attribute that pairs the label Meteo with that directory's encoded
 * sub-path.
 */
using System;

public class UserControls_Map_MapMeteoControl : System.Web.UI.UserControl
{
    protected System.Web.UI.HtmlControls.HtmlImage Img;
    protected System.Web.UI.HtmlControls.HtmlGenericControl MeteoContainer;
    InterfacesAndClasses.HouseBaseAccess _hba = null;
    protected System.Web.Profile.DefaultProfile Profile => (System.Web.Profile.DefaultProfile)Context.Profile;
    protected global::ASP.global_asax ApplicationInstance => (global::ASP.global_asax)Context.ApplicationInstance;

    protected void Page_Load(object sender, EventArgs e)
    {
        // Directory must be set before Page_Load runs, because the house-base access is created
        // from _directory here.
        _hba = new InterfacesAndClasses.HouseBaseAccess(_directory);
        Img.Attributes["src"] = SmartIconHelper.CreateUrl(_hba, Application);
        string info = Visi2Helper.UrlEncode("\\" + Visi2Helper.GetHouseBaseSubPath(_directory));
        // The info value is the literal "Meteo|" followed by the URL-encoded sub-path with a
        // leading backslash.
        Img.Attributes["info"] = "Meteo|" + info;
    }
    private string _directory;
    public string Directory { get { return _directory; } set { _directory = value; } }
}
