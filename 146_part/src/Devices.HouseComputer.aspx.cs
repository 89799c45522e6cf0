/*
 * Builds the device table in Page_Init by writing raw row and cell tags as LiteralControls around
 * Labels in PlaceHolderTableContent. Each device in HouseComputer.Current.Devices gets one row of
 * four cells: its system description linking to ConfigDevice.aspx, its description, its
 * last-online time and a link to its log.
 */
using System;
using System.Globalization;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Devices_Devices : Visi2PageBase
{
    protected void Page_Load(object sender, EventArgs e)
    {
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        var list = HouseComputer.Current.Devices;
        foreach (var dev in list.Items)
        {
            PlaceHolderTableContent.Controls.Add(new LiteralControl("<tr class=\"tableproperties\">"));

            // Label renders Text without encoding, so the description is HTML-encoded first.
            var lb = new Label { Text = HttpUtility.HtmlEncode(dev.SystemDescription), CssClass = "altavio-btn-link font-italic" };
            // The address is URL-encoded for the query string, then JavaScript-string-encoded so
            // quotes cannot end the single-quoted literal in onclick.
            lb.Attributes["onclick"] = "window.location.href='ConfigDevice.aspx?device=" +
                                       HttpUtility.JavaScriptStringEncode(Visi2Helper.UrlEncode(dev.DeviceAddress)) + "';"; // Label with link
            PlaceHolderTableContent.Controls.Add(new LiteralControl("\r\n<td align=\"left\">"));
            PlaceHolderTableContent.Controls.Add(lb);
            PlaceHolderTableContent.Controls.Add(new LiteralControl("</td>"));

            PlaceHolderTableContent.Controls.Add(new LiteralControl("\r\n<td align=\"left\">"));
            // "<br>" is replaced before encoding; otherwise the encoded tag would show as literal
            // text.
            PlaceHolderTableContent.Controls.Add(new Label { Text = HttpUtility.HtmlEncode(dev.Description.Replace("<br>", " ")) });
            PlaceHolderTableContent.Controls.Add(new LiteralControl("</td>"));

            PlaceHolderTableContent.Controls.Add(new LiteralControl("\r\n<td align=\"left\">"));
            // InvariantCulture keeps the time format independent of the server culture.
            PlaceHolderTableContent.Controls.Add(new Label { Text = dev.LastOnline.ToString(CultureInfo.InvariantCulture) });
            PlaceHolderTableContent.Controls.Add(new LiteralControl("</td>"));

            
            
            var lb2 = new Label { Text = Resources.Resource.CONFIG_LOG, CssClass = "altavio-btn-link font-italic" };
            // DeviceLog is used as the whole navigation target and is only JavaScript-encoded, not
            // URL-encoded.
            lb2.Attributes["onclick"] = "window.location.href='" + HttpUtility.JavaScriptStringEncode(dev.DeviceLog) + "';"; // Label with link
            PlaceHolderTableContent.Controls.Add(new LiteralControl("\r\n<td align=\"left\">"));
            PlaceHolderTableContent.Controls.Add(lb2);
            PlaceHolderTableContent.Controls.Add(new LiteralControl("</td>"));


            // Closes the row opened at the top of the loop; the literal tags must stay balanced.
            PlaceHolderTableContent.Controls.Add(new LiteralControl("\r\n</tr>"));
        }
    }

    #region Button click event handlers

    protected void ButtonNewClicked(object sender, EventArgs e)
    {
    }

    #endregion
}
