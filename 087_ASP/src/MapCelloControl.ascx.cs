using System;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;
using System.Web.UI.WebControls;

/// <summary>
/// Cello icon: unlike the small and standard controls, its type tag is the fixed literal "Cello"
/// and is not read from the folder.
/// </summary>
public class UserControls_Map_MapCelloControl : UserControl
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

    protected void Page_Load(object sender, EventArgs e)
    {
        // Directory has to be set before the load event, since the access object is built from it.
        _hba = new HouseBaseAccess(_directory); //Create a hb readscontext


        Img.Attributes["src"] = SmartIconHelper.CreateUrl(_hba, Application);
        string strDir = Visi2Helper.UrlEncode("\\" + Visi2Helper.GetHouseBaseSubPath(_directory));
        // The info value is "Cello|" plus the encoded "\"-prefixed sub path, for example "Cello|"
        // followed by the encoding of "\A\B".
        Img.Attributes["info"] = "Cello|" + strDir;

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
    /// Exposes the container div so the hosting page can place and style it; the image stays hidden
    /// by its default style.
    /// </summary>
    public HtmlControl RootElement
    {
        get
        {
            return this.SwitchContainer;
        }
    }

   
    #endregion
}
