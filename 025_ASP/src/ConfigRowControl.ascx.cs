/*
 * User control that shows a titled row. In Page_Load it places the Content template and shows the
 * Title and Subtitle.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class UserControls_Config_ConfigRowControl : System.Web.UI.UserControl
{
    private ITemplate content;
    private string title;
    private string subtitle;

    public ITemplate Content
    {
        set { content = value; }
    }

    public string Subtitle
    {
        set { subtitle = value; }
    }

    public string Title
    {
        set { title = value; }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        contentPlace.ContentTemplate = content;
        TitleLabel.Text = title;
        // Subtitle must be set before this runs. Line breaks become <br/> so that multi-line text
        // shows on separate lines.
        subtitle = subtitle.Replace(Environment.NewLine, "<br/>");
        SubtitleLabel.Text = subtitle;
    }
}
