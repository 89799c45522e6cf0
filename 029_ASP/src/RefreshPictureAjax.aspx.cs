/*
 * Shows an image that TimerUpdate reloads by giving it a new URL on each tick. Page_Init copies
 * the size, the starting URL and the interval into the controls. TimerTick then appends the
 * current tick count to FullSource, so every request URL differs.
 */
using System;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;

public class UserControls_RefreshPictureAjax : System.Web.UI.UserControl
{
    #region Private Attributes

    const int defaultRefreshSpeed = 700;
    const int defaultWidth = 640;
    const int defaultHeight = 460;
    int _width = defaultWidth;
    int _height = defaultHeight;
    int _refreshSpeedInMillis = defaultRefreshSpeed;
    string _source;
    string _httpSource;

    protected System.Web.UI.Timer TimerUpdate;
    protected System.Web.UI.WebControls.Image RefreshPicture;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivRefreshPicture;
    protected System.Web.UI.UpdatePanel UpdatePanel;

    #endregion

    #region Log Page Load

    /// <summary>
    /// Width, Height and RefreshSpeedInMillis are copied into the controls only here; a later size
    /// change needs a call to UpdateDimension.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        UpdateDimension();
        RefreshPicture.ImageUrl = FullSource;
        TimerUpdate.Interval = RefreshSpeedInMillis;
        
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        
    }

    #endregion

    #region Public Methods

    public void UpdateDimension()
    {
        RefreshPicture.Width = _width;
        RefreshPicture.Height = _height;
    }

    #endregion

    #region Private Methods

    void RefreshImage()
    {
    }

    #endregion

    #region Controls Events

    /// <summary>
    /// Appending DateTime.Now.Ticks makes each URL unique; for a Source file, the tick count fills
    /// the trailing "Time=" value.
    /// </summary>
    protected void TimerTick(object sender, object e)
    {
        RefreshPicture.ImageUrl = FullSource + DateTime.Now.Ticks; // Must change image url to refresh image
    }

    #endregion

    #region Public Porperties

    public int Width
    {
        get { return _width; }
        set
        {
            _width = value;
        }
    }

    public int Height
    {
        get { return _height; }
        set {
            _height = value;
        }
    }

    public string Source
    {
        get { return _source; }
        set {
            _source = value;
        }
    }

    public string HttpSource
    {
        get { return _httpSource; }
        set {
            _httpSource = value;
        }
    }

    public HtmlControl Container
    {
        get { return DivRefreshPicture; }
        
    }

    /// <summary>
    /// HttpSource takes precedence over Source and is given a trailing '?' or '&amp;' so a value
    /// can follow: "cam.jpg" gives "cam.jpg?" and "cam.jpg?id=1" gives "cam.jpg?id=1&amp;". A
    /// Source is URL-encoded into the Picture.aspx query ending in "Time=". With neither set, the
    /// result is empty.
    /// </summary>
    protected string FullSource
    {
        get
        {
            string retVal;
            if (!String.IsNullOrEmpty(HttpSource))
            {
                retVal = HttpSource + (HttpSource.Contains("?") ? "&" : "?");
            }
            else
                if (!String.IsNullOrEmpty(Source))
                {
                    retVal = "/Visi2/_Library/Picture.aspx?File=" + Visi2Helper.UrlEncode(Source) + "&Time=";
                }
                else
                {
                    retVal = String.Empty;
                }

            return retVal;
        }
    }

    public int RefreshSpeedInMillis
    {
        get { return _refreshSpeedInMillis; }
        set
        {
           _refreshSpeedInMillis = value;
        
        }
    }
    /// <summary>
    /// Casts the request's profile and application objects to this site's types.
    /// </summary>
    protected DefaultProfile Profile
    {
        get { return (DefaultProfile)this.Context.Profile; }
    }

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)this.Context.ApplicationInstance; }
    }

    #endregion
}
