/*
 * Lists every media mixer as a table row built in Page_Init. Each row has the mixer's description
 * or entry name, an edit button and a link that opens the mixer's render configuration in a new
 * window. The edit button's control ID carries the mixer's entry name, and RowButtonEditClicked
 * reads it back to point the current frame at ConfigMediaMixer.aspx. Other buttons only register
 * client scripts.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class Panels_Computer_Media_Config_MediaMixers : Visi2PageBase
{
    protected void Page_Init(object sender, EventArgs e)
    {
        DirectoryInfo[] netDevices = Visi2Helper.GetMediaMixers();
        if (netDevices.Length > 0)
        {
            // The placeholder keeps its markup content when no mixers exist; it is only cleared
            // when there are rows to show.
            PlaceHolderTableContent.Controls.Clear();
            foreach (DirectoryInfo di in netDevices)
            {
                // The folder path is rebuilt from the directory name, so EntryName matches the
                // name used in the edit and window links.
                HouseBaseAccess hba = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaMixers", di.Name));
                TableRow r = new TableRow();
                r.TableSection = TableRowSection.TableBody;
                TableCell c = new TableCell();
                string text = hba.ReadText("Description", "");
                if (text == "")
                {
                    text = hba.EntryName;
                }

                Label lp = new Label();
                lp.Width = 250;
                lp.ForeColor = System.Drawing.Color.White;
                lp.Text = text;

                c.Controls.Add(lp);
                c.VerticalAlign = VerticalAlign.Middle;
                r.Controls.Add(c);

                text = hba.ReadText("Description", "");
                c = new TableCell();
                c.Width = 200;
                Label l = new Label();
                l.Text = text;
                l.ID = "LBLDESC_" + hba.EntryName;
                l.ForeColor = System.Drawing.Color.White;
                UserControls_Button bt = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");

                bt.Color = "Yellow";
                bt.TextColor = "0F222D";
                bt.TextSize = "13";
                // The entry name stored as the control ID is what RowButtonEditClicked puts into
                // the entryname query value.
                bt.Control.ID = hba.EntryName;

                bt.Text = Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_EDIT"));
                bt.Click += RowButtonEditClicked;
                LinkButton l1 = new LinkButton();
                l1.PostBackUrl = "render.aspx?l=!config&v=1&path=" + HttpUtility.HtmlEncode(hba.HauseBasePath);
                // The entry name is URL-encoded for the query string inside the script that opens
                // an 800 by 800 window.
                l1.OnClientClick = "window.open('/Visi2/Panels/Computer/Media/RenderConfigMediaMixer.aspx?name=" + HttpUtility.UrlEncode(hba.EntryName) + "','_blank','screenX=0,screenY=0,height=800,width=800,resizable=yes,toolbar=no,menubar=no,location=no')";
                l1.PostBackUrl = "#";

                Image img = new Image();
                img.ImageUrl = "/visi2/Images/Config.gif";
                l1.Controls.Add(img);

                c = new TableCell();
                c.Width = 100;
                c.Controls.Add(l);
                c.VerticalAlign = VerticalAlign.Bottom;
                r.Controls.Add(c);

                c = new TableCell();
                c.Width = 100;
                c.Controls.Add(bt);
                c.VerticalAlign = VerticalAlign.Bottom;
                r.Controls.Add(c);

                c = new TableCell();
                c.Width = 100;
                c.Controls.Add(l1);
                c.VerticalAlign = VerticalAlign.Middle;
                r.Controls.Add(c);
                //
                PlaceHolderTableContent.Controls.Add(r);
            }
        }
    }

    protected void ButtonNewClicked(object sender, EventArgs e)
    {
        // Opens the new-mixer popup in the top frame; that popup returns to this list after
        // creating a mixer.
        Page.ClientScript.RegisterStartupScript(typeof(Page), "newmixer", "top.showMainPopUp('/visi2/Panels/Computer/Media/Config/PopUpNewMediaMixer.aspx');", true);
    }

    /// <summary>
    /// The handler has no work; the postback alone rebuilds the list in Page_Init.
    /// </summary>
    protected void ButtonRefreshClicked(object sender, EventArgs e) { }


    protected void RowButtonEditClicked(object sender, EventArgs e)
    {
        // The sender is the row's button, so its control ID gives the entry name of the mixer to
        // edit.
        Page.ClientScript.RegisterStartupScript(typeof(Page), "MixerConfigure", "top.setUrlOfCurrentIframe('/Visi2/Panels/Computer/Media/Config/ConfigMediaMixer.aspx?entryname=" + ((UserControls_Button)sender).Control.ID + "');", true);
    }
}
