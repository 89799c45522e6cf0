/*
 * Renders an inventory of a house configuration tree as HTML table rows. Each method lists the
 * subfolders of one area under Visi2Helper.HouseBasePath, skips names starting with "$", and
 * writes one three-column row per remaining folder straight to Response. Scann turns folder names
 * into German category labels and counts their subfolders. ScannPanel counts each panel's Objects
 * subfolders and shows its stored description, and ScannInterface shows each interface's stored
 * Type. The methods emit only tr elements, so they must be called during rendering inside an
 * enclosing table, and the third cell of every row is left blank.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Collections;
using System.IO;

public partial class Panels_Computer_Assistants_Lists_Doc_Funktionsbeschrieb_V1 : System.Web.UI.Page
{
    public SortedList NrTable;
    public SortedList DescTableL1;
    public SortedList DescTableL2;
    public SortedList DescTableL3;

    protected void Page_Load(object sender, EventArgs e)
    {

    }
    /// <summary>
    /// HBPath is relative to HouseBasePath and joined with a backslash; each row shows the German
    /// label of a category folder and the number of its direct subfolders.
    /// </summary>
    public void Scann(string HBPath)
    {
        int i;
        foreach (string folder in Directory.GetDirectories(Visi2Helper.HouseBasePath + "\\" + HBPath))
        {
            var n = Path.GetFileName(folder);

            if (!string.IsNullOrEmpty(n) && !n.StartsWith("$"))
            {
                // The counter restarts for every folder and counts only direct children, not
                // deeper levels; a "Shutter" folder with three subfolders gives the row "Storen,
                // Jalousien, Markisen" and 3.
                i = 0;
                foreach (string folder2 in Directory.GetDirectories(folder))
                {
                    i += 1;
                }

                if (i >= 0)
                {
                    // Replace works on substrings and each call sees the output of the earlier
                    // ones, so the order matters: "RCUSender" is handled before "RCU", otherwise
                    // it would turn into "FernsteuerungsempfängerSender". Names without a match
                    // pass through unchanged.
                    n = n.Replace("DeviceControls", "Kontrolierte Systemgeräte");
                    n = n.Replace("Dimmer", "Gedimmte Lichtkreise");
                    n = n.Replace("Directors", "Sollwertgeber");
                    n = n.Replace("Displays", "Anzeigen");
                    n = n.Replace("Indicators", "Anzeigen, Kontrollampen, LED's");
                    n = n.Replace("MediaConsumer", "Multiroom Video Konsumenten");
                    n = n.Replace("MediaMixers", "Multimedia Umschalter und Mixer");
                    n = n.Replace("MediaTubes", "Multiroom Audio Zonen");
                    n = n.Replace("Mover", "Bewegungssteuerungen");
                    n = n.Replace("RCUSender", "Fernsteuerungs-Sender");
                    n = n.Replace("Relais", "Geschaltete Licht- oder Stromkreise");
                    n = n.Replace("Screens", "Multimedia Anzeigegeräte");
                    n = n.Replace("Shutter", "Storen, Jalousien, Markisen");
                    // Mapping a name to an empty string hides that category, because a row is
                    // written only when the final label is non-empty; the same holds for folders
                    // named exactly AudioProviders or MMIs.
                    n = n.Replace("SoundSystem", "");
                    n = n.Replace("Whiteware", "Haushaltsgeräte");

                    n = n.Replace("Alarm", "Alarmsensoren");
                    n = n.Replace("AudioProviders", "");
                    n = n.Replace("Cameras", "Kameras");
                    n = n.Replace("Detectors", "Eingangssensoren");
                    n = n.Replace("IAAnzeigegen", "Anzeigegeräte");
                    n = n.Replace("Meteo", "Messwertgeber");
                    n = n.Replace("Meters", "Energie- und Verbrauschsmesser");
                    n = n.Replace("MMIs", "");
                    n = n.Replace("RCU", "Fernsteuerungsempfänger");
                    n = n.Replace("Reader", "Zutrittsleser und Erfassungsgeräte");
                    n = n.Replace("Switch", "Taster und Schalter");
                    n = n.Replace("TelephonyApps", "Geräte für Telefonie und Gegensprechen");

                    if (n != "")
                    {
                        Response.Write("<tr>");
                        Response.Write("<td style=\"border:1px solid #dddddd; \" colspan=\"1\" >" + n + "</td>");
                        Response.Write("<td style=\"border:1px solid #dddddd; text-align:right; \" colspan=\"1\" >" + i + "</td>");
                        Response.Write("<td style=\"border:1px solid #dddddd; text-align:right; \" colspan=\"1\" >&nbsp; &nbsp;&nbsp; &nbsp;&nbsp; &nbsp;&nbsp; </td>");
                        Response.Write("</tr>");
                    }
                }
            }
        }
    }
    /// <summary>
    /// Lists the panels under Panels\PC_Web; the count is the number of direct subfolders in the
    /// panel's Objects folder, or 0 when that folder does not exist.
    /// </summary>
    public void ScannPanel()
    {
        int i;
        foreach (string folder in Directory.GetDirectories(Visi2Helper.HouseBasePath + "\\Panels\\PC_Web"))
        {
            var n = Path.GetFileName(folder);

            if (!string.IsNullOrEmpty(n) && !n.StartsWith("$"))
            {
                i = 0;
                if (Directory.Exists(folder + "\\Objects"))
                {
                    foreach (string folder2 in Directory.GetDirectories(folder + "\\Objects"))
                    {
                        i += 1;
                    }
                }
                if (i >= 0)
                {
                    if (n != "")
                    {
                        // The label is the "Description" text stored for the panel folder, read
                        // through HouseBaseAccess with the folder name as the second argument.
                        InterfacesAndClasses.HouseBaseAccess AccessTest = new InterfacesAndClasses.HouseBaseAccess(folder);
                        Response.Write("<tr>");
                        Response.Write("<td style=\"border:1px solid #dddddd; \" colspan=\"1\" >" + AccessTest.ReadText("Description", n) + "</td>");
                        Response.Write("<td style=\"border:1px solid #dddddd; text-align:right; \" colspan=\"1\" >" + i + "</td>");
                        Response.Write("<td style=\"border:1px solid #dddddd; text-align:right; \" colspan=\"1\" >&nbsp; &nbsp;&nbsp; &nbsp;&nbsp; &nbsp;&nbsp; </td>");
                        Response.Write("</tr>");
                    }
                }
            }
        }
    }
    /// <summary>
    /// Lists every folder under Interface with its plain name and the "Type" text stored for it;
    /// unlike the other scans, it counts no subfolders.
    /// </summary>
    public void ScannInterface()
    {
        foreach (string folder in Directory.GetDirectories(Visi2Helper.HouseBasePath + "\\Interface"))
        {
            var n = Path.GetFileName(folder);

            if (!string.IsNullOrEmpty(n) && !n.StartsWith("$") & n != "")
            {
                InterfacesAndClasses.HouseBaseAccess AccessTest = new InterfacesAndClasses.HouseBaseAccess(folder);
                Response.Write("<tr>");
                Response.Write("<td style=\"border:1px solid #dddddd; \" colspan=\"1\" >" + n + "</td>");
                Response.Write("<td style=\"border:1px solid #dddddd; text-align:right; \" colspan=\"1\" >" + AccessTest.ReadText("Type", "") + "</td>");
                Response.Write("<td style=\"border:1px solid #dddddd; text-align:right; \" colspan=\"1\" >&nbsp; &nbsp;&nbsp; &nbsp;&nbsp; &nbsp;&nbsp; </td>");
                Response.Write("</tr>");
            }
        }
    }
}
