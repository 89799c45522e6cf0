/*
 * Draws a 20 by 20 grid of cells over a background image and marks the cells whose indices appear
 * in a comma-separated list kept in a hidden field. Because the list is stored in the field, the
 * selection survives postbacks. A startup script is registered on each load.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class UserControls_Config_ImageSelectableGridControl : System.Web.UI.UserControl
{
    protected new System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile)Context.Profile; }
    }

    protected new ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax)Context.ApplicationInstance; }
    }

    private string imagePath;

    /// <summary>
    /// A new generator is created for each control instance.
    /// </summary>
    private Random _random = new Random();

    public string ImagePath
    {
        get { return imagePath; }
        set { imagePath = value; }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        HiddenFieldSelection.Value = Values;
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // The random query value gives the URL a different value on each load.
        string imageUrl = "/Visi2/_Library/Picture.aspx?File=" + Visi2Helper.UrlEncode(imagePath) + "&Random=" + _random.Next();
        // The 480x360 background divided into 20 columns and 20 rows gives the 24x18 cells below,
        // and 20 cells of 24px fill one 480px row before float wraps the next.
        string source = "<div id='selectable' style='background-image:url(" + imageUrl + ");background-size:480px 360px;'>";
        // For example, "0,21" marks cell 0 and cell 21 (row 1, column 1), since index = row * 20 +
        // column.
        string[] values = Values.Split(',');
        int index;
        for (int i = 0; i < (20 * 20); i++)
        {
            // The index has to match the text exactly, so an entry with spaces such as " 21" marks
            // nothing.
            index = Array.FindIndex(values, s => s.Equals("" + i + ""));
            if (index >= 0)
            {
                source += "<div class='ui-selected' style='width:24px;height:18px;float:left'></div>";
            }
            else
            {
                source += "<div style='width:24px;height:18px;float:left'></div>";
            }
        }
        source += "</div>";
        DivContainer.InnerHtml = source;
        // The type and key pair identifies the script, so it is registered once per page.
        ScriptManager.RegisterStartupScript(Page, this.GetType(), "initImageSelectableGrid", "initImageSelectableGrid();", true);
    }

    public string Values
    {
        get { return HiddenFieldSelection.Value; }
        set { HiddenFieldSelection.Value = value; }
    }
}
