/*
 * Wraps one inner Button_Custom in a user control whose size, font size, colors, text and ID come
 * from plain fields, with defaults of 100 by 30, font size 12 and hex colors. Initialize copies
 * those fields onto the inner button. It runs on every Page_Load, and again right after
 * LoadViewState restores the fields on a postback. Clicks on the inner button are passed on
 * through the Click event, with this control as sender.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class UserControls_Button : System.Web.UI.UserControl
{
    #region init
    protected void Page_Load(object sender, EventArgs e)
    {
        // Event handlers are not kept between requests, so the inner Click has to be wired on
        // every load, postbacks included, for Button_Click to run when the click is raised later
        // in the page cycle.
        Button_Custom.Click += Button_Click;
        Initialize();
    }

    private void Initialize()
    {
        Button_Custom.ID = _idbutton;

        Button_Custom.Width = new System.Web.UI.WebControls.Unit(_width);
        Button_Custom.Height = new System.Web.UI.WebControls.Unit(_height);

        Button_Custom.Font.Size = new System.Web.UI.WebControls.FontUnit(_textSize);
        // Colors given as hex strings such as "FFFFFF" are parsed as hex; other values are parsed
        // as color names.
        Button_Custom.ForeColor = ParseColor(_textColor);
        Button_Custom.BackColor = ParseColor(_backgColor);

        Button_Custom.Text = _text;

    }

    /// <summary>
    /// The fields go into ViewState before base.SaveViewState runs, because that call is what
    /// collects ViewState for saving; values written after it would be lost.
    /// </summary>
    protected override object SaveViewState()
    {
        ViewState["width"] = this._width;
        ViewState["height"] = this._height;
        ViewState["backgcolor"] = this._backgColor;
        ViewState["textcolor"] = this._textColor;
        ViewState["textsize"] = this._textSize;
        ViewState["text"] = this._text;
        ViewState["idbutton"] = this._idbutton;
        return base.SaveViewState();
    }

    protected override void LoadViewState(object savedState)
    {
        // The base call must come first: it fills ViewState from savedState, and every read below
        // depends on it.
        base.LoadViewState(savedState);
        _width = Convert.ToInt32(ViewState["width"]); // Don't transform int for int?
        _height = Convert.ToInt32(ViewState["height"]); // Don't transform int for int?
        if (ViewState["backgcolor"] != null)
        {
            _backgColor = (String)ViewState["backgcolor"];
        }
        if (ViewState["textcolor"] != null)
        {
            _textColor = (String)ViewState["textcolor"];
        }
        if (ViewState["textsize"] != null)
        {
            _textSize = (String)ViewState["textsize"];
        }
        if (ViewState["text"] != null)
        {
            _text = (String)ViewState["text"];
        }
        if(ViewState["idbutton"] != null)
        {
            _idbutton = (String)ViewState["idbutton"];
        }

        // Reapplies the restored fields to the inner button, since LoadViewState on a postback
        // comes before Page_Load.
        Initialize();
    }


    #endregion

    #region public properties

    public Int32 Width
    {
        get { return _width; }
        set { _width = value; }
    }
    public Int32 Height
    {
        get { return _height; }
        set { _height = value; }
    }


    //HEX value of backgroud color
    public String BackgColor
    {
        get { return _backgColor; }
        set { _backgColor = value; }
    }

    //HEX value of text color
    public String TextColor
    {
        get { return _textColor; }
        set { _textColor = value; }
    }

    //Text size!
    public String TextSize
    {
        get { return _textSize; }
        set { _textSize = value; }

    }

    //Text on button
    public String Text
    {
        get { return _text; }
        set { _text = value; }
    }


    //Method for deligating click-event
    public event EventHandler Click
    {
        add
        {
            //bubble the events
            this._onClickOut += value;
        }
        remove
        {
            //bubble the events
            this._onClickOut -= value;
        }
    }

    //The id of this button
    public String idButton
    {
        // The getter reads the inner button's current ID, while the setter only stores the field.
        // A new value shows up here only after the next Initialize.
        get { return this.Button_Custom.ID; }
        set { _idbutton = value; }
    }

    #endregion

    #region private methods

    protected void Button_Click(object sender, EventArgs e)
    {
        if (_onClickOut != null)
        {
            // Passes this user control, not the inner button, as sender, so Click subscribers see
            // the wrapper.
            _onClickOut(this, e);
        }
    }

    private static System.Drawing.Color ParseColor(String value)
    {
        int argb;
        // Example: "1765C5" parses as hex and becomes "#1765C5" for FromHtml. "Red" fails the hex
        // parse at R and falls through to FromName. The parsed number itself is not used.
        if (Int32.TryParse(value, System.Globalization.NumberStyles.HexNumber, null, out argb))
        {
            return System.Drawing.ColorTranslator.FromHtml("#" + value);
        }
        return System.Drawing.Color.FromName(value);
    }


    #endregion

    #region private fields

    //Height and widht
    private Int32 _height = 30;
    private Int32 _width = 100;

    //Colors strings
    private String _backgColor = "1765C5";
    private String _textColor = "FFFFFF";

    private String _textSize = "12";

    private String _text = "Tryk";

    private String _idbutton = "";

    //Delegate method for click-outside.
    private event EventHandler _onClickOut;

    #endregion
}
