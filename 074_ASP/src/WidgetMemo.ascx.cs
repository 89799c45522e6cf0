/*
 * Displays a memo widget. It shows the stored memo text HTML-encoded, marks the panel with its
 * type and memo name, and registers a client init script keyed by that name.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls;
using static HouseBaseData.Controls.HBDashboard;
using static HouseBaseData.Controls.HBMemo;

public partial class Panels_Computer_Dashboard_WidgetMemo : System.Web.UI.UserControl {
    protected void Page_Load(object sender, EventArgs e) {
        // Label.Text is rendered as raw markup, so encoding keeps memo content from being
        // interpreted as HTML.
        MemoText.Text = HttpUtility.HtmlEncode(this.Memo.Value);
        memoPanel.Attributes["type"] = WidgetType.Memo.ToString();
        memoPanel.Attributes["entryName"] = Memo.Name;
        ScriptManager.RegisterStartupScript(Page, GetType(),"initMemo" + Memo.Name, "InitMemo('" + memoPanel.ClientID + "');", true);
    }
    /// <summary>
    /// Must be set before Page_Load; Value feeds the label and Name identifies the entry.
    /// </summary>
    public Memory Memo { get; set; }
}
