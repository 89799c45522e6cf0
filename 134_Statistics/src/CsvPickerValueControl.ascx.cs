/*
 * Shows one CSV value's name and column title in a row. It either redirects to that value's edit
 * page or deletes the value from its picker and reloads.
 */
using System;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.Statistics;
using Resources;

public partial class Panels_Computer_Assistants_Statistics_CsvPickerValueControl : System.Web.UI.UserControl
{
    /// <summary>
    /// Must be set by the parent before Page_Load, which reads it without a null check.
    /// </summary>
    public HBCsvValue Value { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        CsvValueTitle.Text = Value.DisplayName;
        CsvValueTitle.ToolTip = Value.DisplayName;
        CsvColumnTitle.Text = Value.ColumnTitle;
        CsvColumnTitle.ToolTip = Value.ColumnTitle;
        // The script ends with return false, so the click itself does not post back.
        ButtonDeleteCsvValue.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.CONFIG_STATISTICS_CSV_MSG_CONFIRM_DELETE_VALUE) + "'); return false;";
    }

    protected void ConfigButton_OnClick(object sender, EventArgs e)
    {
        // The picker is the value's grandparent node; its entry name becomes the CSV parameter
        // that ConfigCSVValue's Page_Init resolves.
        Response.Redirect("ConfigCSVValue.aspx?CSV=" + Value.ParentNode.ParentNode.EntryName + "&CSVVALUE=" + Value.EntryName);
    }

    protected void ButtonDeleteCsvValue_OnClick(object sender, EventArgs e)
    {
        new HBCsvPicker(Value.ParentNode.ParentNode).DeleteCsvValue(Value.EntryName);
        // Redirecting to the same raw URL reloads the list without the deleted value.
        Response.Redirect(Request.RawUrl);
    }

}
