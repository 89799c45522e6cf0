/*
 * Builds and saves the configuration page for one shutter, whose data folder is picked by the
 * entryname query value under the house base's Actors/Shutter folder. Page_Init resolves that
 * folder, gives the shared access object to each configuration tab and, on the first request only,
 * shows or hides each settings row by whether its key exists and fills it from the stored values.
 * SaveClicked, raised by the master page, lets each tab save and then writes back only the rows
 * still visible. The change-type button opens a popup for the same folder.
 */
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.Profile;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using Resources;
using HouseBaseData;
using HouseBaseData.Actors;

public partial class Panels_Computer_Assistants_SetStoren_ConfigShutter : Visi2PageBase
{
  /// <summary>
  /// Decoded entry name from the query string; it names the shutter's subfolder.
  /// </summary>
  private string _entryname;
  /// <summary>
  /// Access object for the shutter folder, shared with every tab and used for the row keys read
  /// directly from the folder.
  /// </summary>
  private HouseBaseAccess _hba;
  /// <summary>
  /// Shutter view of the same folder, used for the typed shutter settings.
  /// </summary>
  private HBShutter _hbShutter;

  /// <summary>
  /// Runs on every request, so the save handler and the tabs' data sources are set up on postbacks
  /// too, before the early return.
  /// </summary>
  protected void Page_Init(object sender, EventArgs e)
  {
    Master.SaveClicked += SaveClicked;

    if (!String.IsNullOrEmpty(Request.QueryString["entryname"]))
    {
      _entryname = Visi2Helper.UrlDecode(Request.QueryString["entryname"]);
    }

    // The entry name is checked against the base folder before any file access; a name that leaves
    // it ends the request with a 400.
    _hba = new HouseBaseAccess(GetShutterPath(Path.Combine(Visi2Helper.HouseBasePath, "Actors", "Shutter"), _entryname));
    _hbShutter = new HBShutter(_hba.HauseBasePath);

    ConfigTabCommon.Hba = _hba;
    ConfigTabVisu.Hba = _hba;
    // The weather tab is shown only when the device address starts with this prefix, compared in
    // lowercase; SaveClicked saves that tab only when it is visible.
    if (_hbShutter.DeviceAddress.ToLower().StartsWith("oblerio_galrator_"))
    {
      ConfigTabWeather.Visible = true;
      ConfigTabWeather.HbShutter = _hbShutter;
    }
    else
    {
      ConfigTabWeather.Visible = false;
    }
    ConfigTabPrg.Hba = _hba;
    ConfigTabInterface.Hba = _hba;
    ConfigTabFunctionDesc.Hba = _hba;
    ConfigTabShare.Node = _hbShutter;

    // Everything below only fills controls on the first request; on postback the posted control
    // values must survive for SaveClicked.
    if (IsPostBack) return;

    ConfigTabShutter.Title = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
    // The resource key is built from the upper-cased shutter type name, for example a type Roll
    // gives CONFIG_SHUTTER_TYPE_ROLL.
    LiteralShutterType.Text = Resource.ResourceManager.GetString("CONFIG_SHUTTER_TYPE_" + _hbShutter.ShutterType.ToString().ToUpper());

    if (_hbShutter.ReadBooleanText("DontShowConfigHeight", false))
    {
      ConfigRowHeight.Visible = false;
    }
    else
    {
      BoolHeightEnabled.BoolValue = !_hbShutter.HeightDisabled;
      BoolClosePopUpOnUpStopDown.BoolValue = _hbShutter.ClosePopUpOnUpStopDown;
    }

    if (_hbShutter.ReadBooleanText("DontShowConfigLamPos", false))
    {
      ConfigRowLamPos.Visible = false;
    }
    else
    {
      BoolLamPosEnabled.BoolValue = !_hbShutter.LamPosDisabled;
      BoolLamPos180.BoolValue = _hbShutter.LamPos180;
      BoolLamPosManual.BoolValue = _hbShutter.LamPosManual;
      BoolLamPosDownTilt.BoolValue = _hbShutter.LamPosDownTilt;
    }

    if (!_hbShutter.ExistsText("ShutterGroupAll"))
    {
      ConfigRowCentralFunction.Visible = false;
    }
    else
    {
      BoolGroupAll.BoolValue = _hbShutter.ReadBooleanText("ShutterGroupAll", false);
    }

    if (!_hba.ExistsText("DirChange"))
    {
      ConfigRowDirChange.Visible = false;
    }
    else
    {
      BoolChangeDir.BoolValue = _hba.ReadBooleanText("DirChange", "False");
    }

    // The time row is hidden when none of these five keys exists; otherwise each sub row is shown
    // only if its own key exists.
    if (!_hba.ExistsText("TimeToHeightUp") &&
        !_hba.ExistsText("TimeToHeightDn") &&
        !_hba.ExistsText("TimeToLamPosUp") &&
        !_hba.ExistsText("TimeToLamPosDn") &&
        !_hba.ExistsText("ChangeDirTimeinMS"))
    {
      ConfigRowTime.Visible = false;
    }
    else
    {
      if (!_hba.ExistsText("TimeToHeightUp"))
      {
        ConfigSubRowTimeToHeightUp.Visible = false;
      }
      else
      {
        FloatTimeToHeightUp.FloatValue = _hba.ReadFloatText("TimeToHeightUp", 0);
      }
      if (!_hba.ExistsText("TimeToHeightDn"))
      {
        ConfigSubRowTimeToHeightDn.Visible = false;
      }
      else
      {
        FloatTimeToHeightDn.FloatValue = _hba.ReadFloatText("TimeToHeightDn", 0);
      }
      if (!_hba.ExistsText("TimeToLamPosUp"))
      {
        ConfigSubRowTimeToLamPosUp.Visible = false;
      }
      else
      {
        FloatTimeToLamPosUp.FloatValue = _hba.ReadFloatText("TimeToLamPosUp", 0);
      }
      if (!_hba.ExistsText("TimeToLamPosDn"))
      {
        ConfigSubRowTimeToLamPosDn.Visible = false;
      }
      else
      {
        FloatTimeToLamPosDn.FloatValue = _hba.ReadFloatText("TimeToLamPosDn", 0);
      }
      if (!_hba.ExistsText("ChangeDirTimeinMS"))
      {
        ConfigSubRowChangeDirTimeInMs.Visible = false;
      }
      else
      {
        IntChangeDirTimeInMs.IntValue = _hba.ReadIntegerText("ChangeDirTimeinMS", 1000);
      }
      if (!_hba.ExistsText("DelayTimeInMs"))
      {
        ConfigSubRowDelayTimeInMs.Visible = false;
      }
      else
      {
        IntDelayTimeInMs.IntValue = _hba.ReadIntegerText("DelayTimeInMs", 0);
      }
      // Marks the last visible sub row in display order, checked from the bottom up, so only one
      // sub row gets the flag; if only TimeToHeightUp exists, that row is the one marked.
      if (ConfigSubRowDelayTimeInMs.Visible)
      {
        ConfigSubRowDelayTimeInMs.IsLastSubRow = true;
      }
      else if (ConfigSubRowChangeDirTimeInMs.Visible)
      {
        ConfigSubRowChangeDirTimeInMs.IsLastSubRow = true;
      }
      else if (ConfigSubRowTimeToLamPosDn.Visible)
      {
        ConfigSubRowTimeToLamPosDn.IsLastSubRow = true;
      }
      else if (ConfigSubRowTimeToLamPosUp.Visible)
      {
        ConfigSubRowTimeToLamPosUp.IsLastSubRow = true;
      }
      else if (ConfigSubRowTimeToHeightDn.Visible)
      {
        ConfigSubRowTimeToHeightDn.IsLastSubRow = true;
      }
      else if (ConfigSubRowTimeToHeightUp.Visible)
      {
        ConfigSubRowTimeToHeightUp.IsLastSubRow = true;
      }
    }

    if (!_hbShutter.ExistsText("ShutterLocal"))
    {
      ConfigRowLocalFunction.Visible = false;
    }
    else
    {
      BoolLocal.BoolValue = _hbShutter.ReadBooleanText("ShutterLocal", false);
    }
  }

  /// <summary>
  /// Each tab saves its own part first; then only visible rows are written, so settings hidden by a
  /// missing key or a DontShow flag keep their stored values.
  /// </summary>
  void SaveClicked(object sender, EventArgs e)
  {
    ConfigTabCommon.Save();
    ConfigTabVisu.Save();
    if (ConfigTabWeather.Visible)
    {
      ConfigTabWeather.Save();
    }
    ConfigTabPrg.Save();
    ConfigTabInterface.Save();
    ConfigTabShare.Save();
    ConfigTabFunctionDesc.Save();

    if (ConfigRowHeight.Visible)
    {
      _hbShutter.HeightDisabled = !BoolHeightEnabled.BoolValue;
      _hbShutter.ClosePopUpOnUpStopDown = BoolClosePopUpOnUpStopDown.BoolValue;
    }

    if (ConfigRowLamPos.Visible)
    {
      _hbShutter.LamPosDisabled = !BoolLamPosEnabled.BoolValue;
      _hbShutter.LamPos180 = BoolLamPos180.BoolValue;
      _hbShutter.LamPosManual = BoolLamPosManual.BoolValue;
      _hbShutter.LamPosDownTilt = BoolLamPosDownTilt.BoolValue;
    }

    if (ConfigRowCentralFunction.Visible)
    {
      // Booleans are stored as "1" or "0".
      _hbShutter.WriteText("ShutterGroupAll",
                           BoolGroupAll.BoolValue ? "1" : "0",
                           false);
    }

    if (ConfigRowDirChange.Visible)
    {
      _hba.WriteText("DirChange", BoolChangeDir.BoolValue ? "1" : "0");
    }

    if (ConfigRowTime.Visible)
    {
      if (ConfigSubRowTimeToHeightUp.Visible)
      {
        _hba.WriteText("TimeToHeightUp", FloatTimeToHeightUp.FloatValue + "");
      }
      if (ConfigSubRowTimeToHeightDn.Visible)
      {
        _hba.WriteText("TimeToHeightDn", FloatTimeToHeightDn.FloatValue + "");
      }
      if (ConfigSubRowTimeToLamPosUp.Visible)
      {
        _hba.WriteText("TimeToLamPosUp", FloatTimeToLamPosUp.FloatValue + "");
      }
      if (ConfigSubRowTimeToLamPosDn.Visible)
      {
        _hba.WriteText("TimeToLamPosDn", FloatTimeToLamPosDn.FloatValue + "");
      }
      if (ConfigSubRowChangeDirTimeInMs.Visible)
      {
        _hba.WriteText("ChangeDirTimeinMS", IntChangeDirTimeInMs.IntValue + "");
      }
      if (ConfigSubRowDelayTimeInMs.Visible)
      {
        _hba.WriteText("DelayTimeInMs", IntDelayTimeInMs.IntValue + "");
      }
    }

    if (ConfigRowLocalFunction.Visible)
    {
      _hbShutter.WriteText("ShutterLocal",
        BoolLocal.BoolValue ? "1" : "0",
        false);
    }
  }

  /// <summary>
  /// Combines the folder with the entry name and requires the resolved path to lie inside the
  /// folder. The base gets one trailing separator so a sibling such as Shutter2 does not pass a
  /// prefix check against Shutter; an entry such as ..\x resolves outside and is rejected with a
  /// 400. An empty entry resolves to the folder itself, which lacks the trailing separator and is
  /// also rejected.
  /// </summary>
  private static string GetShutterPath(string baseFolder, string entryName)
  {
    string path = Path.Combine(baseFolder, entryName);
    string fullBase = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
    if (!Path.GetFullPath(path).StartsWith(fullBase, StringComparison.OrdinalIgnoreCase))
    {
      throw new HttpException(400, "Bad Request");
    }
    return path;
  }

  protected void ButtonChangeShutterTypeClicked(object sender, EventArgs e)
  {
    // Builds the popup URL from the application root, passing the encoded folder path and, when
    // given, the BackAds query value unchanged after encoding.
    string url = ResolveUrl("~") + "Panels/Computer/Assistants/Common/PopUpChangeShutterType.aspx?path=" + Visi2Helper.UrlEncode(_hba.HauseBasePath);
    string param = Request.QueryString["BackAds"];
    if (!string.IsNullOrEmpty(param))
    {
      url += "&BackAds=" + Visi2Helper.UrlEncode(param);
    }
    string script = "showPopUp('" + url + "', 400, 230, 200, 100);";
    // Registered as a startup script, so the popup opens when the postback response loads in the
    // browser.
    ScriptManager.RegisterStartupScript(Page, Page.GetType(), "rename", script, true);
  }
}
