/*
 * Sends a CSV file named in the 'File' query string back as a download. The content is sent only
 * if the file exists inside the house base path; otherwise the body is empty.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using Resources;
using System.IO;

public partial class Panels_Computer_Assistants_Statistics_GetCSV : Visi2PageBase
{
    protected void Page_Load(object sender, EventArgs e)
    {
        string file = Request.QueryString["File"];
        Response.ContentType = "text/csv";

        //set the file name for the downloading CSV File
        Response.AddHeader("Content-Disposition", "attachment; filename=" + System.IO.Path.GetFileName(file) + ";");

        SendCSV(file);
    }

    public void SendCSV(string file)
    {
        string CSVText = "";

        StreamReader sr = null;

        if (File.Exists(file) && Visi2Helper.IsPathWithinHouseBasePath(file))
        {
            // Opening is tried up to ten times with 100 ms pauses, for example while another
            // process holds the file. If every attempt fails, sr stays null and an empty body is
            // written.
            for (int i = 1; i <= 10; i++)
            {
                try
                {
                    sr = new StreamReader(file, System.Text.Encoding.Default);
                }
                catch (Exception)
                {
                    System.Threading.Thread.Sleep(100);
                    continue;
                }
                break;
            }

            if (sr != null)
            {
                CSVText = sr.ReadToEnd();

                sr.Close();
            }
        }

        Response.Write(CSVText);
    }
}
