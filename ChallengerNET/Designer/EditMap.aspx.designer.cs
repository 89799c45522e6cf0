#pragma warning disable 1591

/// <summary>
/// The controls of ~/Panels/Computer/Map/EditMap.aspx (180: its markup panels_computer_map_editmap.aspx) that
/// its code-behind EditMap.aspx.cs uses.
/// </summary>
public partial class Panels_Computer_Map_EditMap
{
    protected global::System.Web.UI.WebControls.HiddenField Area;
    protected global::ASP.usercontrols_button_ascx ButtonDelete;
    protected global::System.Web.UI.WebControls.Button ButtonDeleteOverviewMap;
    protected global::System.Web.UI.WebControls.Button ButtonDeleteStockwerkMap;
    protected global::ASP.usercontrols_button_ascx ButtonSave;
    protected global::System.Web.UI.HtmlControls.HtmlInputCheckBox CheckBoxDisableForDesktop;
    protected global::System.Web.UI.HtmlControls.HtmlInputCheckBox CheckBoxDisableForMobile;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxIgnoreArea;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxOverviewMapDoNotChangeTransparency;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxOverviewMapDoNotInvert;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxStockwerkMapDoNotChangeTransparency;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxStockwerkMapDoNotInvert;
    protected global::System.Web.UI.WebControls.CheckBox CheckBoxStockwerkMapDontFlip;
    protected global::System.Web.UI.HtmlControls.HtmlInputCheckBox CheckBoxVisible;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivArea;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivImgOverviewMap;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivOverviewMapInfo;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivStockwerkMapInfo;
    protected global::System.Web.UI.HtmlControls.HtmlImage ImgOverviewMap;
    protected global::System.Web.UI.HtmlControls.HtmlImage ImgStockwerkMap;
    protected global::System.Web.UI.WebControls.Label LabelGoogleSummary;
    protected global::System.Web.UI.WebControls.Label LabelUploadOverviewMap;
    protected global::System.Web.UI.WebControls.Label LabelUploadStockwerkMap;
    protected global::System.Web.UI.WebControls.ListBox ListBoxGoogleImageSize;
    protected global::System.Web.UI.WebControls.ListBox ListBoxGoogleZoom;
    protected global::System.Web.UI.WebControls.ListBox ListBoxViewMode;
    protected global::System.Web.UI.WebControls.ListBox ListBoxZoomMode;
    protected global::System.Web.UI.WebControls.FileUpload OverviewMapUpload;
    protected global::System.Web.UI.WebControls.FileUpload StockwerkMapUpload;
    protected global::System.Web.UI.WebControls.TextBox TextBoxBackgroundOpacity;
    protected global::System.Web.UI.WebControls.TextBox TextBoxDescription;
    protected global::System.Web.UI.WebControls.TextBox TextBoxEntryName;
    protected global::System.Web.UI.WebControls.TextBox TextBoxGoogleAddress;
    protected global::System.Web.UI.WebControls.TextBox TextBoxIndex;
    protected global::System.Web.UI.WebControls.TextBox TextBoxLink;
    protected global::System.Web.UI.WebControls.TextBox TextBoxLongDescription;
    protected global::System.Web.UI.WebControls.TextBox TextBoxOffsetX;
    protected global::System.Web.UI.WebControls.TextBox TextBoxOffsetY;
    protected global::System.Web.UI.WebControls.TextBox TextBoxRefreshInMs;
    protected global::System.Web.UI.HtmlControls.HtmlForm form;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_backgroundimage;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_backgroundimage_upload;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_map_view_type;
    protected global::System.Web.UI.HtmlControls.HtmlTableRow tr_zoom;
}
