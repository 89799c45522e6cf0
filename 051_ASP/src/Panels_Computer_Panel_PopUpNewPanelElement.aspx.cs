/*
 * Code-behind for a pop-up page that adds a new element to a web panel: the user picks one of
 * seven element kinds and the element's default settings are written to its store. Page_Init
 * checks the right, validates the Panel and guid query values against the panels folder, and opens
 * two stores: one for the object and one for its style. OnClick takes the kind from the clicked
 * control's ID, and SaveNewElement writes the common keys and then the kind-specific defaults. It
 * then registers a script that opens either the assisted editor or the full EditItem page in the
 * parent window.
 */
using InterfacesAndClasses;
using Resources;
using System;
using System.Drawing;
using System.IO;
using System.Web;
using System.Web.Profile;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public class Panels_Computer_Panel_PopUpNewPanelElement : Visi2PageBase, IRequiresSessionState
{
  protected ASP.usercontrols_button_ascx Button;
  protected ASP.usercontrols_button_ascx Label;
  protected ASP.usercontrols_button_ascx Picture;
  protected ASP.usercontrols_button_ascx Frame;
  protected ASP.usercontrols_button_ascx videopic;
  protected ASP.usercontrols_button_ascx Keypad;
  protected ASP.usercontrols_button_ascx Slider;
  protected ASP.usercontrols_button_ascx ButtonClose;
  protected HtmlGenericControl DivButtonClose;
  protected CheckBox CreateProfiElement;
  protected HtmlGenericControl divbuttons;
  protected UpdatePanel UpdatePanelMain;
  /// <summary>
  /// Key/value store for the new element's own folder under
  /// Panels/PC_Web/&lt;Panel&gt;/Objects/&lt;guid&gt;.
  /// </summary>
  private HouseBaseAccess _hba;
  /// <summary>
  /// Style store, found from the object store's HauseBasePath plus "Style". Size and font keys go
  /// here.
  /// </summary>
  private HouseBaseAccess _hbaStyle;
  /// <summary>
  /// Drop position taken from the x and y query values. Initialize refills it on every request,
  /// including postbacks.
  /// </summary>
  private Point _xy;
  private Visi2Helper visi2Helper;

  protected DefaultProfile Profile
  {
    get
    {
      return (DefaultProfile) this.Context.Profile;
    }
  }

  protected ASP.global_asax ApplicationInstance
  {
    get
    {
      return (ASP.global_asax) this.Context.ApplicationInstance;
    }
  }

  protected void Page_Init(object sender, EventArgs e)
  {
    // Runs before any query value is used, so a caller without the Panel_Prg right never reaches
    // the path checks or the stores.
    SecurityHelper.CheckRight("Panel_Prg", (string) null);
    string panelName = ((Page) this).Request.QueryString["Panel"];
    string objectGuid = ((Page) this).Request.QueryString["guid"];
    string objectPath = Path.Combine(new string[6]
    {
      Visi2Helper.HouseBasePath,
      "Panels",
      "PC_Web",
      panelName,
      "Objects",
      objectGuid
    });
    // The paths are resolved in full so that ".." parts collapse before the prefix test. For
    // example, Panel=".." resolves objectsDir to Panels/Objects, which is not below PC_Web, and
    // the request fails with 400.
    string panelsRoot = Path.GetFullPath(Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_Web"));
    string objectsDir = Path.GetFullPath(Path.Combine(panelsRoot, panelName, "Objects"));
    string objectFullPath = Path.GetFullPath(Path.Combine(objectsDir, objectGuid));
    // An empty guid resolves objectFullPath to objectsDir itself, which lacks the trailing
    // separator IsBelow adds, so that case is rejected too.
    if (!Panels_Computer_Panel_PopUpNewPanelElement.IsBelow(objectsDir, panelsRoot) || !Panels_Computer_Panel_PopUpNewPanelElement.IsBelow(objectFullPath, objectsDir))
      throw new HttpException(400, "Invalid panel or element.");
    this._hba = new HouseBaseAccess(objectPath);
    this._hbaStyle = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, this._hba.HauseBasePath, "Style"));
    this.Initialize();
    this.visi2Helper = new Visi2Helper(((Page) this).Request, ((Page) this).Response);
    // A caption shorter than 10 characters gets TextY 125. A longer caption keeps the control's
    // own TextY.
    if (((UserControls_Button) this.Button).Text.Length < 10)
      ((UserControls_Button) this.Button).TextY = 125;
    if (((UserControls_Button) this.Label).Text.Length < 10)
      ((UserControls_Button) this.Label).TextY = 125;
    if (((UserControls_Button) this.Picture).Text.Length < 10)
      ((UserControls_Button) this.Picture).TextY = 125;
    if (((UserControls_Button) this.Frame).Text.Length < 10)
      ((UserControls_Button) this.Frame).TextY = 125;
    if (((UserControls_Button) this.videopic).Text.Length < 10)
      ((UserControls_Button) this.videopic).TextY = 125;
    if (((UserControls_Button) this.Keypad).Text.Length < 10)
      ((UserControls_Button) this.Keypad).TextY = 125;
    if (((UserControls_Button) this.Slider).Text.Length < 10)
      ((UserControls_Button) this.Slider).TextY = 125;
    bool result;
    // A parse failure, including on the default "0", leaves result false. Only a stored "True" or
    // "False" from SaveNewElement sets the box.
    bool.TryParse(this.visi2Helper.GetPanelParameter("PanelCreateProfiElements", "0"), out result);
    this.CreateProfiElement.Checked = result;
  }

  protected void Page_Load(object sender, EventArgs e)
  {
  }

  /// <summary>
  /// Appends exactly one separator to the root before the prefix test, so "Objects2" does not count
  /// as below "Objects". The test ignores case.
  /// </summary>
  private static bool IsBelow(string fullPath, string rootPath)
  {
    string root = rootPath.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
    return fullPath.StartsWith(root, StringComparison.OrdinalIgnoreCase);
  }

  /// <summary>
  /// Unparsable or missing values become 0. Decimals are rounded to the nearest int, with ties
  /// going to the even value: "12.6" gives 13 and "12.5" gives 12.
  /// </summary>
  private void Initialize()
  {
    decimal result1;
    decimal.TryParse(((Page) this).Request.QueryString["x"], out result1);
    this._xy.X = (int) Math.Round(result1);
    decimal result2;
    decimal.TryParse(((Page) this).Request.QueryString["y"], out result2);
    this._xy.Y = (int) Math.Round(result2);
  }

  protected void OnClick(object sender, EventArgs e)
  {
    try
    {
      // Each kind is a button control whose inner control raises this event. The parent's ID, such
      // as "Slider", becomes the element type.
      UserControls_Button parent = (UserControls_Button) ((Control) sender).Parent;
      string offType = ((Control) parent).ID;
      this.SaveNewElement(this._xy.X.ToString(), this._xy.Y.ToString(), offType);
    }
    catch (Exception ex)
    {
      // Any failure is rethrown with a localized message, and the original exception is kept as
      // the inner one.
      throw new Exception(Resource.SHOWPANEL_MSG_ERROR_CREATING_PANEL_ELEMENT, ex);
    }
  }

  private void SaveNewElement(string posX, string posY, string type)
  {
    // Type is stored quoted, e.g. "Slider". EasyMode is stored as the opposite of the checkbox,
    // and the checkbox state is saved so the next pop-up starts with the same choice.
    this._hba.WriteText("Type", "\"" + type + "\"");
    this._hba.WriteText("EasyMode", (!this.CreateProfiElement.Checked).ToString());
    this.visi2Helper.SetPanelParameter("PanelCreateProfiElements", this.CreateProfiElement.Checked.ToString());
    this._hba.WriteText("PosX", posX + "px");
    this._hba.WriteText("PosY", posY + "px");
    // Easy mode opens the assisted editor in the parent at 1220 by 620. Panel and guid are
    // JavaScript-encoded because they sit inside a single-quoted script string.
    if (!this.CreateProfiElement.Checked)
    {
      int num1 = 620;
      int num2 = 1220;
      string panel = HttpUtility.JavaScriptStringEncode(((Page) this).Request.QueryString["Panel"]);
      string guid = HttpUtility.JavaScriptStringEncode(((Page) this).Request.QueryString["guid"]);
      string script = "parent.showMainPopUp('../../Computer/Panel/PopupAssistedPanelEdit.aspx?BackAds=../Panel/ShowPanel.aspx?Panel=" + panel + "&PrgMode=1&Panel=" + panel + "&guid=" + guid + "&x=700&y= 500', " + (object) num2 + ", " + (object) num1 + ",null,0);";
      ScriptManager.RegisterStartupScript((Page) this, this.GetType(), "reloadTopo", script, true);
    }
    else
    {
      // Profi mode sends the whole parent window to EditItem, with a BackAds link to the panel in
      // program mode. The resolved URL is encoded as a whole for the script literal.
      string redirectUlr = ((Control) this).Page.ResolveUrl("~/Panels/Computer/Panel/EditItem.aspx?ObjectType=Objects&Panel=" + ((Page) this).Request.QueryString["Panel"] + "&guid=" + ((Page) this).Request.QueryString["guid"] + "&BackAds=~/Panels/Computer/Panel/ShowPanel.aspx?Panel=" + ((Page) this).Request.QueryString["Panel"] + "&PrgMode=1");
      string script = "parent.location.href = '" + HttpUtility.JavaScriptStringEncode(redirectUlr) + "';";
      ScriptManager.RegisterStartupScript((Page) this, this.GetType(), "ProfiCreate", script, true);
    }
    this._hba.WriteText("Active", "true");
    // Every kind except keypad gets a 50 by 50 default size, keyed by type name (e.g.
    // ButtonWidth). For videopic the keys are plain Width and Height.
    if (type.ToLower() != "keypad")
    {
      this._hbaStyle.WriteText((type.ToLower() == "videopic" || type.ToLower() == "Picture" ? string.Empty : type) + "Width", "50");
      this._hbaStyle.WriteText((type.ToLower() == "videopic" || type.ToLower() == "Picture" ? string.Empty : type) + "Height", "50");
    }
    // Runs after the 50 by 50 defaults, so any kind-specific size overwrites them. For example,
    // SliderWidth goes from 50 to 300.
    switch (type.ToLower())
    {
      case "button":
        this.CreateButton();
        break;
      case "frame":
        this.CreateFrame();
        break;
      case "keypad":
        this.CreateKeypad();
        break;
      case "label":
        this.CreateLabel();
        break;
      case "picture":
        this.CreateImage();
        break;
      case "slider":
        this.CreateSlider();
        break;
      case "videopic":
        this.CreateVideo();
        break;
    }
  }

  private void CreateSlider()
  {
    // The slider range is 0 to 255, starting at 0, in steps of 12, with "%" as its unit.
    this._hba.WriteText("ActValue", "0");
    this._hba.WriteText("MaxVal", "255");
    this._hba.WriteText("MinVal", "0");
    this._hba.WriteText("Unit", "%");
    this._hba.WriteText("StepVal", "12");
    this._hbaStyle.WriteText("SliderWidth", "300");
    this._hbaStyle.WriteText("SliderHeight", "40");
  }

  private void CreateKeypad()
  {
    this._hba.WriteText("Password", "false");
    // Four rows separated by newlines make up the key layout. The last row holds [C], 0 and [OK].
    this._hba.WriteText("Keys", "123" + Environment.NewLine + "456" + Environment.NewLine + "789" + Environment.NewLine + "[C]0[OK]");
  }

  private void CreateVideo()
  {
    // Replaces the 50 by 50 Width and Height that SaveNewElement wrote for videopic with 640 by
    // 480.
    this._hbaStyle.WriteText("Width", "640");
    this._hbaStyle.WriteText("Height", "480");
    this._hba.WriteText("Source", ".");
  }

  private void CreateImage()
  {
    this._hba.WriteText("RefreshTimeInSec", "0");
    // Path starts as an empty quoted string, with Source set to housebase and no refresh.
    this._hba.WriteText("Path", "\"\"");
    this._hba.WriteText("Source", "housebase");
  }

  private void CreateFrame()
  {
    // Frame content starts as an empty quoted HTML string in a 500 by 500 frame with scrolling
    // off.
    this._hbaStyle.WriteText("FrameScrolling", "false");
    this._hbaStyle.WriteText("FrameHTML", "\"\"");
    this._hbaStyle.WriteText("FrameWidth", "500");
    this._hbaStyle.WriteText("FrameHeight", "500");
  }

  private void CreateButton()
  {
    // A button starts with the quoted caption "Text", not pressed, in robotolight at size 16.
    this._hba.WriteText("Text", "\"Text\"");
    this._hba.WriteText("Pressed", "false");
    this._hbaStyle.WriteText("ButtonFontFace", "\"robotolight\"");
    this._hbaStyle.WriteText("ButtonFontSize", "16");
  }

  private void CreateLabel()
  {
    // Overwrites the 50 by 50 LabelWidth and LabelHeight defaults with 100 by 40.
    this._hbaStyle.WriteText("LabelWidth", "100");
    this._hbaStyle.WriteText("LabelHeight", "40");
    this._hba.WriteText("Text", "\"Text\"");
    this._hbaStyle.WriteText("LabelFontSize", "16");
    this._hbaStyle.WriteText("LabelFontFace", "\"robotolight\"");
    this._hbaStyle.WriteText("LabelAlignment", "0");
  }

  /// <summary>
  /// Only asks the parent window to hide the pop-up. Nothing is written to the stores.
  /// </summary>
  protected void ButtonClose_OnClick(object sender, EventArgs e)
  {
    ((Page) this).ClientScript.RegisterStartupScript(this.GetType(), "alertScript", "parent.hideMainPopUp()", true);
  }
}
