/*
 * Shows an image whose URL carries a millisecond timestamp, so each page load requests a distinct
 * URL and bypasses cached copies. FullSource builds the URL up to "Time=" from HttpSource or,
 * failing that, from a Source file path sent through Picture.aspx; Page_Load appends the
 * timestamp. UpdateDimension copies Width and Height onto both the image and its container div.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using HouseBaseData;
using System.IO;

public class UserControls_RefreshPicture : System.Web.UI.UserControl
{
    protected System.Web.UI.HtmlControls.HtmlImage RefreshPicture;
    protected System.Web.UI.HtmlControls.HtmlGenericControl DivRefreshPicture;

    private int _width = 640;	
	private int _height = 460;
    private int _refreshSpeedInMillis = 700;
    private string _source;
    private string _httpSource;
    
    protected string FullSource
    {
        get
        {
            try
            {
                if (!string.IsNullOrEmpty(HttpSource))
                {

                    // The separator depends on whether a query already exists: "cam.jpg?id=3"
                    // gives "cam.jpg?id=3&Time=", while "cam.jpg" gives "cam.jpg?Time=".
                    return HttpSource.Contains("?") ? HttpSource + "&Time=" : HttpSource + "?Time=";
                }
                else if (!string.IsNullOrEmpty(Source))
                {
                    string source = Source;
                    // A leading backslash marks a path relative to HouseBasePath; the backslash is
                    // dropped because Path.Combine would otherwise treat the second part as rooted
                    // and discard the base.
                    if (source.StartsWith("\\"))
                        source = Path.Combine(Visi2Helper.HouseBasePath, source.Substring(1));
                    source = Visi2Helper.UrlEncode(source);

                    return "/Visi2/_Library/Picture.aspx?File=" + source + "&Time=";
                }
            }
            catch (Exception)
            {

            }
            // Reached when neither source is set or building the URL throws, so Src then holds
            // only the timestamp.
            return string.Empty;
        }
    }

    /// <summary>
    /// The size is applied at Init and again on the first Load, so Width and Height set between
    /// those two steps still take effect.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        UpdateDimension();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            UpdateDimension();
        }

        // TotalMilliseconds since the Unix epoch is a double, so the appended value can have a
        // fractional part.
        this.RefreshPicture.Src = FullSource + (DateTime.Now.ToUniversalTime() - new DateTime(1970, 1, 1)).TotalMilliseconds;

    }

    public void UpdateDimension()
    {
        RefreshPicture.Width = _width;
        RefreshPicture.Height = _height;
        // Set by name: Mono's style parser refuses a style naming width or height twice.
        DivRefreshPicture.Style["width"] = _width + "px";
        DivRefreshPicture.Style["height"] = _height + "px";
    }

    public int Width
    {
        get { return _width; }
        set { _width = value; }
    }

    public int Height
    {
        get { return _height; }
        set { _height = value; }
    }

    /// <summary>
    /// Exposes the wrapping div so callers can style or position the picture's box.
    /// </summary>
    public System.Web.UI.HtmlControls.HtmlControl Container
    {
        get { return DivRefreshPicture; }
    }


    public string Source
    {
        get { return _source; }
        set { _source = value; }
    }

    public int RefreshSpeedInMillis
    {
        get { return _refreshSpeedInMillis; }
        set { _refreshSpeedInMillis = value; }
    }

    public string HttpSource
    {
        get { return _httpSource; }
        set { _httpSource = value; }
    }
}
