/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Statistics/Statistics.aspx (088_part/src/Statistics.aspx), whose
/// designer file is missing.
/// </summary>
public partial class Panels_Computer_Assistants_Statistics_Statistics
{
    protected global::System.Web.UI.WebControls.PlaceHolder ControlPlaceHolder;
    protected global::System.Web.UI.WebControls.Panel MainDiv;
    protected global::System.Web.UI.WebControls.Panel CreatePanel;
    protected global::System.Web.UI.WebControls.Button CreateButton;
    protected global::System.Web.UI.WebControls.Panel ChooseCreatePanel;
    protected global::System.Web.UI.WebControls.Button ButtonCreateImage;
    protected global::System.Web.UI.WebControls.Button ButtonCreateCSV;
    protected global::System.Web.UI.WebControls.Image ImageCSV;
    protected global::System.Web.UI.WebControls.Label LabelName;
    protected global::ASP.panels_computer_assistants_statistics_popupstatisticcontrol_ascx PopUpStatistic;
    protected global::ASP.panels_computer_popups_popuponetextbox_ascx PopUpNewGraphic;
    protected global::ASP.panels_computer_popups_popuponetextbox_ascx PopUpNewCSV;
}

/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Statistics/CSVControl.ascx (134_Statistics/src/CSVControl.ascx).
/// </summary>
public partial class Panels_Computer_Assistants_Statistics_CSVControl
{
    protected global::System.Web.UI.WebControls.Panel MainDiv;
    protected global::System.Web.UI.WebControls.Button newEditButtonClick;
    protected global::System.Web.UI.WebControls.Button ImageButton;
    protected global::System.Web.UI.WebControls.Image Image;
    protected global::System.Web.UI.WebControls.Label LabelName;
}

/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Statistics/GraphicControl.ascx (134_Statistics/src/GraphicControl.ascx).
/// </summary>
public partial class Panels_Computer_Assistants_Statistics_GraphicControl
{
    protected global::System.Web.UI.WebControls.Panel MainDiv;
    protected global::System.Web.UI.WebControls.Button newEditButtonClick;
    protected global::System.Web.UI.WebControls.Button ImageButton;
    protected global::System.Web.UI.WebControls.Image Image;
    protected global::System.Web.UI.WebControls.Label LabelName;
}

/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Statistics/CSVFileControl.ascx (134_Statistics/src/CSVFileControl.ascx).
/// </summary>
public partial class Panels_Computer_Assistants_Statistics_CSVFileControl
{
    protected global::System.Web.UI.WebControls.Label LabelFileName;
    protected global::ASP.usercontrols_button_ascx ButtonDisplay;
    protected global::ASP.usercontrols_button_ascx ButtonDownload;
    protected global::ASP.usercontrols_button_ascx ButtonDelete;
}
