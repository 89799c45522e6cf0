using System;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;

/// <summary>
/// Switch icon: the type tag is fixed to "Switch" whatever the folder holds, and the icon starts
/// hidden.
/// </summary>
public class UserControls_Map_MapSwitchControl : UserControl
{
    protected HtmlImage Img;
    protected HtmlGenericControl SwitchContainer;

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
    /// Depends on Directory being set by the host before the load event fires.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        //Create conteaxt class

        _hba = new HouseBaseAccess(_directory); //Create a hb readscontext


        //Image    
        Img.Attributes["src"] = SmartIconHelper.CreateUrl(_hba, Application);
        // Same path encoding as the other map controls, so client code can parse every variant in
        // the same way.
        string strDir = Visi2Helper.UrlEncode("\\" + Visi2Helper.GetHouseBaseSubPath(_directory));
        // The tag is the constant "Switch" and not the folder type, so the client always treats
        // this icon as a switch.
        Img.Attributes["info"] = "Switch|" + strDir;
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
        // Returns SwitchContainer, which carries the "Switch" class; the host positions this
        // element on the map.
        get
        {
            return this.SwitchContainer;
        }
    }
    #endregion
}
