/*
 * Shows one stored CSV file with display, download and delete actions. Display parses the file
 * into header/value pairs in Records and RecordsList, then raises EventShowCSVRequested so the
 * host can read those fields. The host must set FilePath and FileName before any button is used.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.Statistics;
using LumenWorks.Framework.IO.Csv;


public partial class Panels_Computer_Assistants_Statistics_CSVFileControl : System.Web.UI.UserControl
{
    public event EventHandler EventShowCSVRequested;

    public string FileName;
    public string FilePath;

    public List<KeyValuePair<string, string>> Records;

    public List<List<KeyValuePair<string, string>>> RecordsList;

    protected void Page_Init(object sender, EventArgs e)
    {
        // The appended script shows a confirmation with the encoded message and returns false,
        // which stops the immediate postback.
        ButtonDelete.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.CONFIG_STATISTICS_MSG_CONFIRM_DELETE_CSV_FILE) + "'); return false;";
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        LabelFileName.Text = this.FileName;
    }

    protected void ButtonDisplay_OnClick(object sender, EventArgs e)
    {
        RecordsList = new List<List<KeyValuePair<string, string>>>();
        Records= new List<KeyValuePair<string, string>>();


        // The reader uses its default separator with a header row, so semicolon-separated content
        // arrives as one field and is split below.
        using (var csvReader = new CsvReader(new StreamReader(FilePath), true))
        {
            var fieldsCount = csvReader.FieldCount;
            string[] headers = csvReader.GetFieldHeaders();
            if (!headers.Any())
                return;

            var headerValue = headers[0];
            // Example: header "Date;Value" gives ["Date","Value"], and row "01;5" then yields
            // (Date,01) and (Value,5). Values beyond the header count are dropped.
            var headersArray=headerValue.Split(';');


            while (csvReader.ReadNextRecord())
            {
                for (int i = 0; i < fieldsCount; i++)
                {
                    if (csvReader[i] != null)
                    {
                        var record = csvReader[i];
                        var values = record.Split(';');

                        if(values.Any())
                        {
                            for (int j = 0; j < values.Count(); j++)
                            {
                                if (j < headersArray.Length)
                                    Records.Add(new KeyValuePair<string, string>(headersArray[j], values[j]));
                            }
                        }
                    }
                }

                // The same Records instance is added for every row, so each entry shares all pairs
                // collected so far.
                RecordsList.Add(Records);
            }
        }

        if (EventShowCSVRequested != null)
            EventShowCSVRequested(this, e);
    }

    protected void ButtonDownload_OnClick(object sender, EventArgs e)
    {
        Response.Redirect("/Visi2/Panels/Computer/Assistants/Statistics/GetCSV.aspx?File=" + Visi2Helper.UrlEncode(FilePath));
    }

    protected void ButtonDelete_OnClick(object sender, EventArgs e)
    {
        // The picker is rebuilt from the node two levels above FilePath, and the file is then
        // deleted by FileName.
        var csvPicker = new HBCsvPicker(new HBNode(FilePath).ParentNode.ParentNode);

        csvPicker.DeleteCsvFile(this.FileName);
    }
}
