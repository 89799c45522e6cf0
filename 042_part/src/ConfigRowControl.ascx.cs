/*
 * A labelled configuration row that places an image, a title, a subtitle and a templated content
 * area inside a table, with optional borders and a fixed system layout applied through CSS classes
 * and padding. The Content template is captured while the markup is parsed and instantiated in
 * OnInit, so its child controls exist early and can be found by ID in later lifecycle stages.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Config_ConfigRowControl : System.Web.UI.UserControl
{
    /// <summary>
    /// Holds the markup template until OnInit puts it into ContentPlaceHolder; it stays null when
    /// the row is declared without content.
    /// </summary>
    ITemplate contentTemplate;

    #region -------------------------------------------------------- public properties

    [PersistenceMode(PersistenceMode.InnerProperty)]
    [TemplateInstance(TemplateInstance.Single)]
    public ITemplate Content
    {
        set { contentTemplate = value; }
    }

    public Unit ImageWidth
    {
        get { return Image.Width; }
        set { Image.Width = value; }
    }

    public String ImageUrl
    {
        get { return Image.ImageUrl; }
        set { Image.ImageUrl = value; }
    }

    public String Title
    {
        get { return TitleLabel.Text; }
        set { TitleLabel.Text = value; }
    }

    public String Subtitle
    {
        get { return SubtitleLabel.Text; }
        set { SubtitleLabel.Text = value; }
    }

    public HorizontalAlign TitleHorizontalAlign
    {
        // Any style that contains "float: left" reads as Left; everything else, including an empty
        // style, reads as Right.
        get { return TitleLabel.Style.Value.Contains("float: left")?HorizontalAlign.Left:HorizontalAlign.Right ; }
        set { if (value == HorizontalAlign.Left)
            {
                // Appends the declaration, so a style of "" becomes "; float: left". Setting Left
                // twice adds it twice, and setting any other value removes every copy because
                // Replace removes all matches.
                TitleLabel.Style.Value += "; float: left";
            } else {
                TitleLabel.Style.Value = TitleLabel.Style.Value.Replace("; float: left", "");
            }
        }
    }

    public HorizontalAlign SubtitleHorizontalAlign
    {
        get { return SubtitleLabel.Style.Value.Contains("float: left") ? HorizontalAlign.Left : HorizontalAlign.Right; }
        set
        {
            if (value == HorizontalAlign.Left)
            {
                SubtitleLabel.Style.Value += "; float: left";
            }
            else
            {
                SubtitleLabel.Style.Value = SubtitleLabel.Style.Value.Replace("; float: left", "");
            }
        }
    }

    #endregion

    #region -------------------------------------------------------- public properties

    public Boolean ShowBorders
    {
        get { return Convert.ToBoolean(ViewState["SHOW_BORDERS"]); }
        // The setter repaints at once and also keeps the value in ViewState for postbacks.
        set { ViewState["SHOW_BORDERS"] = value; updateView(); }
    }

    public Boolean UseSystemSettings{
        get { return Convert.ToBoolean(ViewState["USE_SYSTEM_SETTING"]); }
        // Only true triggers the layout; setting false later leaves the classes and padding that
        // were already applied.
        set { ViewState["USE_SYSTEM_SETTING"] = value; if (value == true) updateSystemView(); }
    }

    #endregion

    #region -------------------------------------------------------- protected events

    protected override void OnInit(EventArgs e)
    {
        base.OnInit(e);

        if (contentTemplate != null)
            contentTemplate.InstantiateIn(ContentPlaceHolder);
    }

    #endregion

    #region -------------------------------------------------------- private methodes

    void updateView()
    {
        if (ShowBorders == true)
        {
            // Borders on means light gray at 2 pixels; off means white with width 0, so no border
            // shows.
            Table.BorderColor = System.Drawing.Color.LightGray;
            Table.BorderWidth = 2;
        } else {
            Table.BorderColor = System.Drawing.Color.White;
            Table.BorderWidth = 0;
        }
    }

    void updateSystemView()
    {
        if (UseSystemSettings == true)
        {
            Table.CssClass = "ConfigRow";

            TitleLabel.CssClass = "ConfigRowTitle";
            SubtitleLabel.CssClass = "ConfigRowSubtitle";

            // Hides labels that are empty at this moment, so Title and Subtitle must be set before
            // UseSystemSettings or those labels stay hidden.
            if (TitleLabel.Text == "") TitleLabel.Visible = false;
            if (SubtitleLabel.Text == "") SubtitleLabel.Visible = false;

            Image.CssClass = "ConfigRowChip";

           
            EditElement.Style.Value = "padding-left: 100px";

            ContentPlaceHolder.Style.Value = "padding-left: 200px";
        }
    }

    #endregion
}
