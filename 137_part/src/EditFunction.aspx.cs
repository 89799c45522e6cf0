/*
 * Creates or edits a named function whose settings are stored as text values in its own folder
 * under the house base path, with the folder named after the function. On the first request,
 * Page_Load fills the form from that folder. ButtonSaveClicked validates the form with isValided
 * and then writes every field back. Both paths find the folder through getFunctionHBA, which reads
 * the name from TextBoxFunctionName.
 */
#region Using Directives

using System;
using System.IO;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;

using Lorvobex;
using Lorvobex.Net;

#endregion

public partial class Panels_Computer_Assistants_Functions_EditFunction : Visi2PageBase {
  /// <summary>
  /// Folder segment appended to Visi2Helper.HouseBasePath; each function is a subfolder of it named
  /// after the function.
  /// </summary>
  public const string HBA_PATH = "\\Controls\\Functions\\Functions\\";

  #region EventHandlers

  protected void Page_Load(object sender, EventArgs e) {
    // Without the config right, the save button is removed from the page so it is not rendered.
    if (!SecurityHelper.HasRight(RightsCode.Computer_Assistants_Config, null)) {
      ButtonSave.Parent.Controls.Remove(ButtonSave);
    }

    Visi2Helper.SetLastAccessed(Page, Session);

    // Fields are filled only on the first request; on postback the posted control values stay and
    // are what gets saved.
    if (!IsPostBack) {

      string new_edit = Request.QueryString["new_edit"];

      string name = Request.QueryString["name"];

      // Any other value, including a missing parameter, is treated as editing an existing
      // function.
      bool isNew = new_edit == "new";

      if (isNew) {
        title.InnerText = Resources.Formulare.Functions_Add_Title;
      }
      else {
        title.InnerText = Resources.Formulare.Functions_Edit_Title + name;
      }


      if (!isNew) {
        // getFunctionHBA reads the name from this textbox, so it must be set before the call
        // below; it is locked because the name selects the storage folder.
        TextBoxFunctionName.Text = name;
        TextBoxFunctionName.Enabled = false;
        InterfacesAndClasses.HouseBaseAccess hba = getFunctionHBA();
        TextBoxDescription.Text = hba.ReadText(FunctionDataKeys.Description, String.Empty);
        TextBoxP1.Text = hba.ReadText("P1", String.Empty);
        TextBoxP2.Text = hba.ReadText("P2", String.Empty);
        TextBoxP3.Text = hba.ReadText("P3", String.Empty);
        TextBoxP4.Text = hba.ReadText("P4", String.Empty);
        TextBoxP5.Text = hba.ReadText("P5", String.Empty);
        Prg.Text = hba.ReadText("Prg", String.Empty);

        // Save stores this flag as the text of Boolean.ToString.
        CheckBoxRemoteFunction.Checked = hba.ReadBooleanText("UseRemoteFunctions", "False");
        TextBoxRemoteKey.Text = hba.ReadText("RemoteKey", String.Empty);
        TextBoxPassword.Text = hba.ReadText("Password", String.Empty);

        TextBoxParametersCustomHtml.Text = hba.ReadText(FunctionDataKeys.ParametersCustomHtml, String.Empty);
        TextBoxParametersCustomWidth.Text = hba.ReadText(FunctionDataKeys.ParametersCustomWidth, String.Empty);
        TextBoxParametersCustomHeight.Text = hba.ReadText(FunctionDataKeys.ParametersCustomHeight, String.Empty);

        CheckBoxHttpEnable.Checked = hba.ReadBooleanText(FunctionDataKeys.HttpEnable, "False");
        TextBoxHttpSharingName.Text = hba.ReadText(FunctionDataKeys.HttpSharingName, String.Empty);
        TextBoxHttpPassword.Text = hba.ReadText(FunctionDataKeys.HttpPassword, String.Empty);
        TextBoxHttpIpAddresses.Text = hba.ReadText(FunctionDataKeys.HttpIpAddresses, String.Empty);


        // {1} is replaced only when a sharing name exists, otherwise it stays literally; {0} is
        // never replaced here.
        String path = "server.php?call=Info2.Functions.Start&host={0}&user={1}&password={2}";
        if(!String.IsNullOrEmpty(TextBoxHttpSharingName.Text)) {
          path = path.Replace("{1}", TextBoxHttpSharingName.Text);
        }

        path = path.Replace("{2}", TextBoxHttpPassword.Text);
        TextBoxHttpUrl.Text = "http://ip-address:port/";
        TextBoxHttpUrl.Text += path;


        // The first URL line lists every optional parameter with XX placeholders; the line added
        // after it shows the bare call without them.
        TextBoxHttpUrl.Text += "&p1=XX";
        TextBoxHttpUrl.Text += "&p2=XX";
        TextBoxHttpUrl.Text += "&p3=XX";
        TextBoxHttpUrl.Text += "&p4=XX";
        TextBoxHttpUrl.Text += "&p5=XX";
        TextBoxHttpUrl.Text += "&test=XX";

        TextBoxHttpUrl.Text += Environment.NewLine + "http://ip-address:port/" + path;


        if (!String.IsNullOrEmpty(Request.Url.Host)) {
          TextBoxHttpUrl.Text = TextBoxHttpUrl.Text.Replace("ip-address:port", Request.Url.Host);
        }

      }


    }
  }

  protected void ButtonBackClicked(Object sender, EventArgs e) {
    Response.Redirect("EnterpriseItems.aspx");
  }

  protected void ButtonSaveClicked(Object sender, EventArgs e) {
    // The right is checked again on the server before any write, separately from the button
    // removal in Page_Load.
    SecurityHelper.CheckRight(RightsCode.Computer_Assistants_Config, null);

    // On failure nothing is written and the page re-renders with the validation messages.
    if (!isValided()) {
      return;
    }
    InterfacesAndClasses.HouseBaseAccess hba = getFunctionHBA();
    // Every key is written, including empty ones, so stored values are replaced by the form
    // contents.
    hba.WriteText(FunctionDataKeys.Description, TextBoxDescription.Text);
    hba.WriteText("P1", TextBoxP1.Text);
    hba.WriteText("P2", TextBoxP2.Text);
    hba.WriteText("P3", TextBoxP3.Text);
    hba.WriteText("P4", TextBoxP4.Text);
    hba.WriteText("P5", TextBoxP5.Text);
    hba.WriteText("Prg", Prg.Text);
    hba.WriteText("UseRemoteFunctions", CheckBoxRemoteFunction.Checked.ToString());

    hba.WriteText("RemoteKey", TextBoxRemoteKey.Text);
    hba.WriteText("Password", TextBoxPassword.Text);


    hba.WriteText(FunctionDataKeys.ParametersCustomHtml, TextBoxParametersCustomHtml.Text);
    hba.WriteText(FunctionDataKeys.ParametersCustomWidth, TextBoxParametersCustomWidth.Text);
    hba.WriteText(FunctionDataKeys.ParametersCustomHeight, TextBoxParametersCustomHeight.Text);

    hba.WriteText(FunctionDataKeys.HttpEnable, CheckBoxHttpEnable.Checked.ToString());
    hba.WriteText(FunctionDataKeys.HttpSharingName, TextBoxHttpSharingName.Text);
    hba.WriteText(FunctionDataKeys.HttpPassword, TextBoxHttpPassword.Text);
    hba.WriteText(FunctionDataKeys.HttpIpAddresses, TextBoxHttpIpAddresses.Text);


    Response.Redirect("EnterpriseItems.aspx");
  }

  private Boolean isValided() {
    // Messages accumulate in this literal, so it is cleared first to drop those from an earlier
    // postback.
    LiteralValidation.Text = String.Empty;

    if (String.IsNullOrEmpty(TextBoxFunctionName.Text)) {
      LiteralValidation.Text += Resources.Formulare.Functions_Validation_FunctionName_Empty;
    }
    else {
      String new_edit = Request.QueryString["new_edit"];
      // Only a new function is rejected when its folder already exists; editing expects the folder
      // to exist.
      if (new_edit == "new" && Directory.Exists(getFunctionHBA().HauseBasePath)) {
        LiteralValidation.Text += Resources.Formulare.Functions_Validation_FunctionName_Exists;
      }
    }

    // Trim makes a whitespace-only key count as empty.
    if (CheckBoxRemoteFunction.Checked && String.IsNullOrEmpty(TextBoxRemoteKey.Text.Trim())) {
      LiteralValidation.Text += Resources.Formulare.Functions_Validation_RemoteKey_Empty;
    }

    if (CheckBoxHttpEnable.Checked && String.IsNullOrEmpty(TextBoxHttpSharingName.Text.Trim())) {
      LiteralValidation.Text += Resources.Formulare.Functions_Validation_HttpEnableSharingName_Empty;
    }

    // The validation row is shown by clearing its class when there are messages, and hidden
    // otherwise.
    tr_validation.Attributes["class"] = !String.IsNullOrEmpty(LiteralValidation.Text) ? String.Empty : "hidden";

    return String.IsNullOrEmpty(LiteralValidation.Text);
  }

  #endregion

  #region Helpers

  /// <summary>
  /// Both paths are made absolute so that a name such as "..\x", which resolves outside the base
  /// folder, is rejected with HTTP 400; a name such as "Lamp" yields the base path plus "Lamp".
  /// </summary>
  private InterfacesAndClasses.HouseBaseAccess getFunctionHBA() {
    string basePath = Visi2Helper.HouseBasePath + HBA_PATH;
    string path = basePath + TextBoxFunctionName.Text;
    string fullBase = Path.GetFullPath(basePath);
    string fullPath = Path.GetFullPath(path);
    if (!fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase)) {
      throw new HttpException(400, "Invalid function name.");
    }
    return new InterfacesAndClasses.HouseBaseAccess(path);
  }

  #endregion

}
