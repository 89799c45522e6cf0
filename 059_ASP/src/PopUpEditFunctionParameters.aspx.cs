using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.IO;

public class Panels_Computer_Assistants_Calendar_PopUpEditFunctionParameters : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    #region Controls

    protected Label LabelTitle;
    protected PlaceHolder PlaceHolderCustomHtml;
    protected Label LabelP1ReadOnly;
    protected Label LabelP1;
    protected TextBox TextBoxP1;
    protected Label LabelP2;
    protected TextBox TextBoxP2;
    protected Label LabelP3;
    protected TextBox TextBoxP3;
    protected Label LabelP4;
    protected TextBox TextBoxP4;
    protected Label LabelP5;
    protected TextBox TextBoxP5;
    protected HtmlGenericControl DivParameters;
    protected ASP.usercontrols_button_ascx ButtonOk;
    protected ASP.usercontrols_button_ascx ButtonBack;

    #endregion

    #region Variables

    InterfacesAndClasses.HouseBaseAccess houseBaseAccess;     

    #endregion

    /// <summary>
    /// Page_Load event
    /// </summary> 
    protected void Page_Load(object sender, EventArgs e)
    {
        // If not page postback
        if (!Page.IsPostBack)
        {
            // If query string contain parameter
            if (!String.IsNullOrEmpty(Request.QueryString["HouseBasePath"]))
            {
                // Get HouseBasePath
                string functionsFolder = Path.Combine(Visi2Helper.HouseBasePath, InterfacesAndClasses.HouseBaseAccess.HouseBasesLocation, InterfacesAndClasses.HouseBaseAccess.ComputerAssistantsLocation,
                    InterfacesAndClasses.HouseBaseAccess.FunctionsLocation);
                string pathHouseBase = Path.Combine(functionsFolder, Visi2Helper.UrlDecode(Request.QueryString["HouseBasePath"]));

                // If directory exists
                if (IsInsideFolder(functionsFolder, pathHouseBase) && Directory.Exists(pathHouseBase))
                {
                    // Create HouseBase
                    houseBaseAccess = new InterfacesAndClasses.HouseBaseAccess(pathHouseBase);

                    // Load Labels text
                    LabelP1.Text = houseBaseAccess.ReadText(InterfacesAndClasses.HouseBaseAccess.DescriptionLocation, string.Empty);
                    LabelP2.Text = houseBaseAccess.ReadText(InterfacesAndClasses.HouseBaseAccess.FunctionP2Location, string.Empty);
                    LabelP3.Text = houseBaseAccess.ReadText(InterfacesAndClasses.HouseBaseAccess.FunctionP3Location, string.Empty);
                    LabelP4.Text = houseBaseAccess.ReadText(InterfacesAndClasses.HouseBaseAccess.FunctionP4Location, string.Empty);
                    LabelP5.Text = houseBaseAccess.ReadText(InterfacesAndClasses.HouseBaseAccess.FunctionP5Location, string.Empty);
                }
                // Directory not exist
                else
                {
                    // Error
                    LabelTitle.Text = "\"" + Visi2Helper.UrlDecode(Request.QueryString["HouseBasePath"]) + "\" Not exist";
                    return;
                }
            }

            // Change Label tzxt to current Node
            if (!String.IsNullOrEmpty(Request.QueryString["CurrentNode"]))
            {
                LabelTitle.Text = "Text mode control parameters of \"" + houseBaseAccess.EntryName + "\" for function \"" + Visi2Helper.UrlDecode(Request.QueryString["CurrentNode"]) + "\"";
            }

            // Load text boxes
            if (!String.IsNullOrEmpty(Request.QueryString["P1"]))
            {
                TextBoxP1.Text = Visi2Helper.UrlDecode(Request.QueryString["P1"]);
            }
            if (!String.IsNullOrEmpty(Request.QueryString["P2"]))
            {
                TextBoxP2.Text = Visi2Helper.UrlDecode(Request.QueryString["P2"]);
            }
            if (!String.IsNullOrEmpty(Request.QueryString["P3"]))
            {
                TextBoxP3.Text = Visi2Helper.UrlDecode(Request.QueryString["P3"]);
            }
            if (!String.IsNullOrEmpty(Request.QueryString["P4"]))
            {
                TextBoxP4.Text = Visi2Helper.UrlDecode(Request.QueryString["P4"]);
            }
            if (!String.IsNullOrEmpty(Request.QueryString["P5"]))
            {
                TextBoxP5.Text = Visi2Helper.UrlDecode(Request.QueryString["P5"]);
            }
            // Change text boxes to read only
            if (!String.IsNullOrEmpty(Request.QueryString["ReadOnly"]) && Boolean.Parse(Request.QueryString["ReadOnly"]) == true)
            {
                TextBoxP1.ReadOnly = true;
                TextBoxP2.ReadOnly = true;
                TextBoxP3.ReadOnly = true;
                TextBoxP4.ReadOnly = true;
                TextBoxP5.ReadOnly = true;
            }

            // Get custom html
            string customHTML = houseBaseAccess != null ? houseBaseAccess.ReadText(InterfacesAndClasses.HouseBaseAccess.FunctionCustomHtmlLocation, string.Empty) : string.Empty;

            // If HouseBase exist and housebase have custom html
            if (!string.IsNullOrEmpty(customHTML))
            {
                DivParameters.Attributes["style"] = "display:none;";

                // Add custom html
                HtmlGenericControl templateHtmlGeneric = new HtmlGenericControl();
                templateHtmlGeneric.InnerHtml = customHTML;
                PlaceHolderCustomHtml.Controls.Add(templateHtmlGeneric);

                // Load custom html
                LabelP1ReadOnly.Text = TextBoxP1.Text;

                ScriptManager.RegisterStartupScript(this.Page, GetType(), "CustomOnLoad", "CustomOnLoad();", true);
            }
        }
    }


    private static bool IsInsideFolder(string baseFolder, string path)
    {
        string fullBase = Path.GetFullPath(string.IsNullOrEmpty(baseFolder) ? "." : baseFolder)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(path);
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }

    protected void ButtonOkClicked(Object sender, EventArgs e)
    {
        // Pass parameters to parent and close popup
        string jScript = @"
                    ";
        jScript = jScript + "parent.OnOkParameters('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["P1"]) + "', '" + HttpUtility.JavaScriptStringEncode(TextBoxP1.Text) + "');";
        jScript = jScript + "parent.OnOkParameters('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["P2"]) + "', '" + HttpUtility.JavaScriptStringEncode(TextBoxP2.Text) + "');";
        jScript = jScript + "parent.OnOkParameters('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["P3"]) + "', '" + HttpUtility.JavaScriptStringEncode(TextBoxP3.Text) + "');";
        jScript = jScript + "parent.OnOkParameters('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["P4"]) + "', '" + HttpUtility.JavaScriptStringEncode(TextBoxP4.Text) + "');";
        jScript = jScript + "parent.OnOkParameters('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["P5"]) + "', '" + HttpUtility.JavaScriptStringEncode(TextBoxP5.Text) + "');window.parent.$.magnificPopup.close();";

        ScriptManager.RegisterStartupScript(Page, GetType(), string.Empty, jScript, true);
    }
}
