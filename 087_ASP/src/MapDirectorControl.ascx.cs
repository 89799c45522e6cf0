using System;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;

/// <summary>
/// Director icon: its container uses the "DirectorContainer" class in place of the
/// functional-element classes, and its type tag is fixed.
/// </summary>
public class UserControls_Map_MapDirectorControl : UserControl
{
    protected HtmlImage Img;
    protected HtmlGenericControl DirectorContainer;

    /// <summary>
    /// Returns the user profile. (sloppy solution; IntelliSense is not being used because the base class is a HttpContext.
    /// </summary>
    protected new DefaultProfile Profile
    {
        get
        {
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
    /// Directory must be assigned before load, because both the icon URL and the tag are built from
    /// it.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        //Create conteaxt class

        _hba = new HouseBaseAccess(_directory); //Get hba context

        //Image    
        Img.Attributes["src"] = SmartIconHelper.CreateUrl(_hba, Application);
        // The sub path is prefixed with "\" and URL encoded so the "|" separator in the tag stays
        // unambiguous.
        string strDir = Visi2Helper.UrlEncode("\\" + Visi2Helper.GetHouseBaseSubPath(_directory));
        // The tag is the fixed "Director|" plus the encoded path, independent of the device type
        // stored in the folder.
        Img.Attributes["info"] = "Director|" + strDir;
    }

    #region Externe Schnittstelle
    /// <summary>
    /// HouseBase Account access object
    /// </summary>
    private string _directory; // use do somehting with an unspecified ascx user control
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
            return this.DirectorContainer;
        }
    }
    #endregion
}
