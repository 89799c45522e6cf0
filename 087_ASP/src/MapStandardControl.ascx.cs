using System;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using InterfacesAndClasses;


/// <summary>
/// Standard map icon, the only variant that can show its icon at once through Show.
/// </summary>
public class UserControls_Map_MapStandardControl : UserControl
{
    protected HtmlImage Img;
    protected HtmlGenericControl FuncElementContainer;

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
    /// When true, the icon is unhidden during load; when false it keeps the display:none it is
    /// created with.
    /// </summary>
    public Boolean Show { get; set; }

    /// <summary>
    /// Directory must be assigned before load, or the access object and the sub path are built from
    /// null.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        //Create conteaxt class

        _hba = new HouseBaseAccess(_directory); //Create a hb readscontext

        //Key definition string
        _type = HouseBaseHelper.GetHouseBaseType(_hba).ToString();

        //Image    
        Img.Attributes["src"] = SmartIconHelper.CreateUrl(_hba, Application);
        // A leading "\" is added before encoding, so the encoded path always starts with an
        // encoded backslash.
        string strDir = Visi2Helper.UrlEncode("\\" + Visi2Helper.GetHouseBaseSubPath(_directory));
        // Tag format is "type|encodedDir"; the type text comes from the ToString of the device
        // type read from the folder.
        Img.Attributes["info"] = _type + "|" + strDir;

        // Runs after src is set, so a shown icon already has its URL; display:table replaces the
        // whole style value.
        if (this.Show)
            Img.Attributes["style"] = "display:table;";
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
