/*
 * Builds a statistics page that adds one user control for each CSV picker and each graphic
 * returned by FindAll, and wires every control's pop-up request to one shared detail pop-up.
 * ShowPopUp fills that pop-up from the item passed in. The create buttons swap panels and open
 * name-entry pop-ups. Saving creates the item and reloads the same URL, so the next Page_Load
 * lists it. Controls are rebuilt on every load, postbacks included, so their events can be raised.
 */
using System;
using System.Collections.Generic;
using HouseBaseData;
using HouseBaseData.Controls.Statistics;

public partial class Panels_Computer_Assistants_Statistics_Statistics : Visi2PageBase
{
    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("CallFunction_Statistiken");

        List<HBCsvPicker> picker = HBCsvPicker.FindAll();
        List<HBGraphics> graphics = HBGraphics.FindAll();
        foreach (HBCsvPicker p in picker)
        {
            // LoadControl, not new, is needed so the .ascx markup and its child controls get
            // built; the cast requires that file's code-behind class.
            var x = (Panels_Computer_Assistants_Statistics_CSVControl) LoadControl("CSVControl.ascx");
            x.Csv = p;
            // Handlers are not kept across postbacks, so they are attached again on each load.
            x.EventPopUpRequested += CsvControl_EventPopUpRequested;
            ControlPlaceHolder.Controls.Add(x);
        }
        foreach (HBGraphics g in graphics)
        {
            var x = (Panels_Computer_Assistants_Statistics_GraphicControl) LoadControl("GraphicControl.ascx");
            x.Graphic = g;
            x.EventPopUpRequested += GraphicControlOnEventPopUpRequested;
            ControlPlaceHolder.Controls.Add(x);
        }
    }

    private void CsvControl_EventPopUpRequested(object sender, EventArgs e)
    {
        ShowPopUp(picker: ((Panels_Computer_Assistants_Statistics_CSVControl) sender).Csv);
    }
    private void GraphicControlOnEventPopUpRequested(object sender, EventArgs eventArgs)
    {
        ShowPopUp(graphic: ((Panels_Computer_Assistants_Statistics_GraphicControl) sender).Graphic);
    }

    /// <summary>
    /// With neither argument set nothing changes; when both are set, the graphic branch wins.
    /// </summary>
    public void ShowPopUp(HBCsvPicker picker = null, HBGraphics graphic = null)
    {
        if (graphic != null)
        {
            PopUpStatistic.Title = Resources.Resource.CONFIG_STATISTICS_GRAPHIC;
            PopUpStatistic.Description = graphic.DisplayName;
            PopUpStatistic.HbPath = graphic.HouseBasePath;
            PopUpStatistic.IsGraphic = true;
            PopUpStatistic.PopUpVisible = true;
        }
        else if (picker != null)
        {
            PopUpStatistic.Title = Resources.Resource.CONFIG_STATISTICS_CSV;
            // Name and long description are joined by one space, e.g. "Energy" and "daily" become
            // "Energy daily".
            PopUpStatistic.Description = picker.DisplayName + " " + picker.LongDescription;
            PopUpStatistic.HbPath = picker.HouseBasePath;
            PopUpStatistic.IsGraphic = false;
            PopUpStatistic.PopUpVisible = true;
        }
    }

    protected void CreateButton_OnClick(object sender, EventArgs e)
    {
        CreatePanel.Visible = false;
        ChooseCreatePanel.Visible = true;
        LabelName.Text = Resources.Resource.CONFIG_STATISTICS_CREATE_NEW_SELECT_OPTION;

        ImageCSV.Height = 70;
        ImageCSV.Width = 70;
        ImageCSV.ImageUrl = "/Visi2/Theme/Symbols/CSV.png";
        ImageCSV.ToolTip = Resources.Resource.CONFIG_STATISTICS_CREATE_NEW_CSV;
    }

    protected void ButtonCreateImage_OnClick(object sender, EventArgs e)
    {
        PopUpNewGraphic.PopUpVisible = true;
    }
    protected void ButtonCreateCSV_OnClick(object sender, EventArgs e)
    {
        PopUpNewCSV.PopUpVisible = true;
    }

    protected void PopUpNewGraphic_OnEventSaveClicked(object sender, EventArgs e)
    {
        HBGraphics.CreateNewGraphics(PopUpNewGraphic.TextBoxText);
        // Redirecting to the raw URL starts a fresh GET, so the list is rebuilt with the new
        // graphic and a browser refresh does not repeat the save.
        Response.Redirect(Request.RawUrl);
    }

    protected void PopUpNewCSV_OnEventSaveClicked(object sender, EventArgs e)
    {
        HBCsvPicker.CreateNewCsvPicker(PopUpNewCSV.TextBoxText);
        Response.Redirect(Request.RawUrl);
    }
}
