using System;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;

/// <summary>
/// Small map icon: its container carries the "Small" CSS class, and the icon's type tag is read
/// from the device folder.
/// </summary>
public class UserControls_Map_MapSmallControl : UserControl
{
    protected HtmlImage Img;
    /// <summary>
    /// Root element handed out through RootElement so the hosting page can position the icon on the
    /// map.
    /// </summary>
    protected HtmlGenericControl FuncElementContainer;

    /// <summary>
    /// Returns the user profile. (sloppy solution; IntelliSense is not being used because the base class is a HttpContext.
    /// </summary>
    protected new DefaultProfile Profile
    {
        get
        {
            // The cast throws InvalidCastException if the configured profile is not a
            // DefaultProfile.
            return (DefaultProfile)Context.Profile;
        }
    }

    /// <summary>
    /// Returns the global Application class object; blendes out the predefined ASP.net Application class.
    /// </summary>
    protected new ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)Context.ApplicationInstance;
        }
    }

    /// <summary>
    /// Directory must be set before Page_Load runs, because every step here reads _directory.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        //Create conteaxt class

        _hba = new HouseBaseAccess(_directory); //Create a hb readscontext

        //Key definition string
        _type = HouseBaseHelper.GetHouseBaseType(_hba).ToString();

        //Image    
        Img.Attributes["src"] = SmartIconHelper.CreateUrl(_hba, Application);
        // Example: a sub path of "A\B" becomes "\A\B" before URL encoding, so the backslashes
        // cannot break the "|" split.
        string strDir = Visi2Helper.UrlEncode("\\" + Visi2Helper.GetHouseBaseSubPath(_directory));
        // The info attribute is "type|encodedDir", and client code splits it on the first "|"; the
        // type is derived from the folder.
        Img.Attributes["info"] = _type + "|" + strDir;
    }

    #region Externe Schnittstelle
    /// <summary>
    /// HouseBase Account access object
    /// </summary>
    private string _directory; // use do somehting with an unspecified ascx user control
    private string _type;
    private HouseBaseAccess _hba;

    public string Directory
    {
        get { return _directory; }
        set { _directory = value; }
    }

    /// <summary>
    /// Violation of CLS (Common Language specification): uses an webcontrol/asp:element to reference a htmlContainer inherited (inherits) class (Opponent).
    /// Suggestion: Implement an Interface instead or use a private HtmlControl.
    /// </summary>
    public HtmlControl RootElement
    {
        get
        {
            return this.FuncElementContainer;
        }
    }
    #endregion
}
