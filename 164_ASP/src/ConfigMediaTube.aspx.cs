/*
 * Edits the stored settings of one media tube entry under Actors/MediaTubes, chosen by the
 * entryname query value, together with its Announce subfolder and two global programs kept in the
 * MediaTubes root. Page_Init checks the edit right, validates the entry path, builds the
 * HouseBaseAccess handles, hooks the master page's SaveClicked event to SaveData and rebuilds the
 * dynamic source, media store and mixer controls on every request. Page_Load fills the fields only
 * on the first request. SaveData writes back only the rows and tabs that are visible, so the
 * visibility chosen by IsBlueSound and by which keys exist also decides what gets saved. Mixer
 * rows are linked by control ID naming: each ...Mixer list box has a matching ...Output list box,
 * an optional ...Input list box and an optional HiddenField, and the stored value has the form
 * mixer/output[/input].
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Web;
using System.Web.UI;
using HouseBaseData;
using HouseBaseData.Actors;
using InterfacesAndClasses;
using System.Linq;
using Resources;
using ASP;

public partial class Panels_Computer_Media_Config_ConfigMediaTube : Visi2PageBase
{
  #region objects on page

  /// <summary>
  /// Typed view of the running application instance, cast from the current HttpContext.
  /// </summary>
  protected global_asax ApplicationInstance
  {
    get
    {
      return (global_asax)HttpContext.Current.ApplicationInstance;
    }
  }

  /// <summary>
  /// Typed view of the current request's profile, cast from the current HttpContext.
  /// </summary>
  protected System.Web.Profile.DefaultProfile Profile
  {
    get
    {
      return (System.Web.Profile.DefaultProfile)HttpContext.Current.Profile;
    }
  }

  /// <summary>
  /// Hides the base Master with the config master page type so that Page_Init can subscribe to its
  /// SaveClicked event.
  /// </summary>
  public new MasterPages_Config Master
  {
    get
    {
      return ((MasterPages_Config)(base.Master));
    }
  }

  #endregion

  #region fields

  /// <summary>
  /// Referrer URL taken on the first request only. Page_Load reads it in the same non-postback
  /// pass, so it is never needed on postbacks.
  /// </summary>
  private string _referer;

  /// <summary>
  /// Cache for IsBlueSound. Null means the Type key has not been read yet.
  /// </summary>
  private bool? _isBlueSound = null;

  /// <summary>
  /// HouseBaseAccess of current MediaTube.
  /// </summary>
  private HouseBaseAccess _hba;

  /// <summary>
  /// HouseBaseAccess of base dir Actors/MediaTubes
  /// </summary>
  private HouseBaseAccess _hbaMediaTubesRoot;


  /// <summary>
  /// Access to the tube's Announce subfolder. LoadData creates the folder if it is missing before
  /// reading from it.
  /// </summary>
  private HouseBaseAccess _hbaAnnounce;

  /// <summary>
  /// Text, that displays, when there was an error while loading.
  /// </summary>
  private string _errorWhileLoading;

  #endregion

  #region properties

  /// <summary>
  /// Lazily reads the Type key once, compares it in lower case and caches the result. If _hba is
  /// still null it returns false without caching, so a later call after Page_Init reads the real
  /// value. Page_Init, LoadData and SaveData's visibility rules all depend on this flag.
  /// </summary>
  private bool IsBlueSound
  {
    get
    {
      if (_isBlueSound == null)
      {
        // Guards calls made before Page_Init has created _hba.
        if (_hba == null)
          return false;
        string type = _hba.ReadText("Type", string.Empty);
        _isBlueSound = type.ToLower().Equals("bluesound.tube");
      }
      return _isBlueSound.Equals(true);
    }

  }
  
  #endregion

  #region page load/init

  protected void Page_Init(object sender, EventArgs e)
  {
    // Stops the request before any file access when the user lacks the edit right for
    // configuration.
    SecurityHelper.CheckRight(HouseBaseData.Enum.TopLevelCategories.Configuration,
                      HouseBaseData.Enum.UserRightCategory.Edit);

    if (!IsPostBack)
    {
      // get URL Referrer for later redirect
      _referer = Request.UrlReferrer != null ? Request.UrlReferrer.ToString() : string.Empty;
    }

    // The tube folder is the MediaTubes root joined with the decoded entryname. IsInsideFolder
    // must accept it before any HouseBaseAccess is built on it.
    string mediaTubesPath = Path.Combine(Visi2Helper.HouseBasePath,
                                            "Actors",
                                            "MediaTubes");
    string tubePath = Path.Combine(mediaTubesPath,
                                   Visi2Helper.UrlDecode(Request.QueryString["entryname"]));
    // A name such as "..\Other" resolves to a folder beside MediaTubes, fails the prefix check and
    // ends the request with status 400.
    if (!IsInsideFolder(mediaTubesPath, tubePath))
      throw new HttpException(400, "Invalid entry name.");
    _hba = new HouseBaseAccess(tubePath);
    // Announce settings live in a subfolder of the tube's own folder, separate from the tube keys.
    _hbaAnnounce = new HouseBaseAccess(Path.Combine(_hba.HauseBasePath, "Announce"));
    _hbaMediaTubesRoot = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath,
                                            "Actors",
                                            "MediaTubes"));
    // Saving is started by the master page's button and not by a control on this page. The
    // subscription has to be repeated on every request because Page_Init runs each time.
    Master.SaveClicked += SaveData;

    // onchange event on file upload
    FileUploadSounds.Attributes["onchange"] = "document.getElementById('" + ButtonFileUploadSounds.ClientID + "').click();";

    // init common controls
    ConfigTabCommon.Hba = _hba;
    ConfigTabVisu.Hba = _hba;
    ConfigTabFunctionDesc.Hba = _hba;

    // Runs in Init on every request, before the IsBlueSound branch, so the master tube row is set
    // up for both tube kinds.
    InitTubeList();

    // additional configs
    if (IsBlueSound)
    {
      ConfigTabExternalSources.Visible = false;
      ConfigTabMediaStores.Visible = false;
      ConfigTabMixer.Visible = false;
      ConfigTabPrograms.Visible = false;
      ConfigTabGlobal.Visible = false;
    }
    else
    {
      // Dynamic controls are created in Init on every request so they exist again on postbacks and
      // keep their posted values and events.
      InitExternalSources();
      InitMediaStores();
      InitMixers();
    }
  }

  /// <summary>
  /// Returns true only when path resolves strictly below baseFolder, compared without regard to
  /// case. The separator appended to the base stops a sibling such as "MediaTubes2" from matching
  /// the "MediaTubes" prefix. A path equal to the base itself lacks that trailing separator and so
  /// returns false.
  /// </summary>
  private static bool IsInsideFolder(string baseFolder, string path)
  {
    string fullBase = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
    string fullPath = Path.GetFullPath(path);
    return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
  }

  protected void Page_Load(object sender, EventArgs e)
  {
    if (!IsPostBack)
    {
      LoadData();
      // When the user came back from the external source config page, a startup script opens the
      // external sources tab once the document is ready.
      if (!string.IsNullOrEmpty(_referer) && _referer.Contains("ConfigExternalSource")){
        // mark second tab
        string startupScript = "$(document).ready(function () {selectTab('" + ConfigTabExternalSources.ClientID + "')});";
        ScriptManager.RegisterStartupScript(this.Page,
                                              this.GetType(),
                                              "selectTab",
                                              startupScript,
                                              true);    
      }

      if (!string.IsNullOrEmpty(_errorWhileLoading))
      {
        ScriptManager.RegisterStartupScript(this.Page,
                                            this.GetType(),
                                            "showError",
                                            "altavioAlert('" + Visi2Helper.UrlEncode(_errorWhileLoading) + "');",
                                            true);
      }
    }
  }

  #endregion

  #region init/load data

  /// <summary>
  /// Shows the master tube row only when the tube already has a MasterTube key. The list starts
  /// with a "none" choice whose value is empty, followed by every tube that FindAllHauptzonen
  /// returns (description as text, entry name as value). The stored value is then selected, or
  /// inserted if it is not among them.
  /// </summary>
  private void InitTubeList()
  {
    if (!_hba.ExistsText("MasterTube"))
    {
      ConfigRowMasterTube.Visible = false;
      return;
    }

    ListBoxMasterTube.Items.Add(new System.Web.UI.WebControls.ListItem(Resources.Resource.CONFIG_MEDIATUBE_CHOICE_NONE, string.Empty));
    List<HouseBaseData.Actors.HBMediaTube> humanGuideTubes = HouseBaseData.Actors.HBMediaTube.FindAllHauptzonen();
    foreach (HouseBaseData.Actors.HBMediaTube tube in humanGuideTubes)
    {
      ListBoxMasterTube.Items.Add(new System.Web.UI.WebControls.ListItem(tube.LocalizedDescription, tube.EntryName));
    }

    string currentValue = _hba.ReadText("MasterTube", string.Empty);
    Visi2Helper.ListBoxSelectOrInsertValue(ListBoxMasterTube, currentValue);
  }

  /// <summary>
  /// Reads optional device names from AvailableSoundDevices.txt, one "value=name" pair per line.
  /// For example, "3=Speakers" gives the text "Speakers (3)" with value "3". An item whose value
  /// already exists only gets its text replaced. Lines without exactly one '=' are skipped.
  /// </summary>
  private void InitSoundDevices()
  {
    // fill available sound devices, if there is a file with names
    string path = Path.Combine(Visi2Helper.HouseBasePath,
                                            "Actors",
                                            "MediaTubes",
                                            "AvailableSoundDevices.txt");
    if (File.Exists(path))
    {
      foreach (string line in File.ReadAllLines(path))
      {
        if (!string.IsNullOrEmpty(line))
        {
          string[] parts = line.Split('=');
          if (parts.Length == 2)
          {
            System.Web.UI.WebControls.ListItem item = ListBoxSoundDevice.Items.FindByValue(parts[0]);
            if (item != null)
            {
              item.Text = parts[1].Trim() + " (" + parts[0] + ")";
            }
            else
            {
              item = new System.Web.UI.WebControls.ListItem(parts[1].Trim() + " (" + parts[0] + ")", parts[0]);
              ListBoxSoundDevice.Items.Add(item);
            }
          }
        }
      }
    }

    // Set from stored value
    Visi2Helper.ListBoxSelectOrInsertValue(ListBoxSoundDevice, _hba.ReadIntegerText("SoundDevice", 0));
  }

  /// <summary>
  /// Fills the controls from storage on the first request only. It also sets the Visible flags that
  /// SaveData later checks, so a row hidden here is never written.
  /// </summary>
  private void LoadData()
  {
    string groupTitle = Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(_hba);
    ConfigTabVisu.Title = groupTitle;
    ConfigTabFunctionDesc.Title = groupTitle;
    ConfigTabCommon.Title = groupTitle;
    ConfigTabMixer.Title = groupTitle;
    ConfigTabPrograms.Title = groupTitle;
    ConfigTabExternalSources.Title = groupTitle;

    // The output row appears only if either key already exists, so tubes without sound output keys
    // never gain them through SaveData.
    if (_hba.ExistsText("SoundDevice") || _hba.ExistsText("SelectSpeaker"))
    {
      InitSoundDevices();
      Visi2Helper.ListBoxSelectOrInsertValue(ListBoxSelectSpeaker, _hba.ReadIntegerText("SelectSpeaker", 0));
    }
    else
    {
      ConfigRowOutput.Visible = false;
    }

    if (IsBlueSound)
    {
      // IP and port
      TextBoxIp.Text = _hba.ReadText("Ip", string.Empty);
      // Port defaults to 11000 when the key is absent.
      TextBoxPort.Text = _hba.ReadText("Port", "11000");  
    }
    else
    {
      ConfigRowNetwork.Visible = false;
    }

    // StopDelay
    if (IsBlueSound)
    {
      ConfigRowStopDelayInSec.Visible = false;
      ConfigRowRadioReconnectTimeoutInMin.Visible = false;
    }
    else
    {
      // Defaults are 120 seconds for the stop delay and 60 minutes for the radio reconnect
      // timeout.
      IntStopDelayInSec.IntValue = _hba.ReadIntegerText("StopDelayInSec", 120);
      IntRadioReconnectTimeout.IntValue = _hba.ReadIntegerText("RadioReconnectTimeoutInMin", 60);
    }

    // Makes sure the Announce folder exists before it is read, so it is also present when SaveData
    // writes into it.
    if (!Directory.Exists(_hbaAnnounce.HauseBasePath))
      IOAccess.DirectoryCreate(_hbaAnnounce.HauseBasePath);


    BoolAnnounceActive.BoolValue = _hbaAnnounce.ReadBooleanText("Active", "false");
    if (IsBlueSound)
    {
      ConfigRowAnnounceSoundGain.Visible = false;
      ConfigRowAnnounceVoiceGain.Visible = false;
    }
    else
    {
      // The float is shown using its default ToString text. SaveData writes the text box content
      // back unchanged.
      TextBoxSoundGain.Text = _hbaAnnounce.ReadFloatText("SoundGain", 1.0f) + string.Empty;
      TextBoxVoiceGain.Text = _hbaAnnounce.ReadFloatText("VoiceGain", 1.0f) + string.Empty;
    }

    // Tubes of the IsBlueSound kind have no program editors; their tabs were hidden in Page_Init.
    if (IsBlueSound) return;

    PrgEditPlay.Program = _hba.ReadText("Prg_Play", string.Empty);
    PrgEditStop.Program = _hba.ReadText("Prg_Stop", string.Empty);
    PrgEditJukebox.Program = _hba.ReadText("Prg_Jukebox", string.Empty);
    PrgEditRadio.Program = _hba.ReadText("Prg_Radio", string.Empty);
    PrgEditBalance.Program = _hba.ReadText("Prg_ParBalance", string.Empty);
    PrgEditBass.Program = _hba.ReadText("Prg_ParBass", string.Empty);
    PrgEditMiddle.Program = _hba.ReadText("Prg_ParMiddle", string.Empty);
    PrgEditTrebles.Program = _hba.ReadText("Prg_ParTrebles", string.Empty);
    PrgEditVolume.Program = _hba.ReadText("Prg_ParVolume", string.Empty);

    // The global play and stop programs are shared by all tubes and are read from the MediaTubes
    // root, not from this tube.
    PrgEditGlobalPlay.Program = _hbaMediaTubesRoot.ReadText("Prg_GlobalPlay", string.Empty);
    PrgEditGlobalStop.Program = _hbaMediaTubesRoot.ReadText("Prg_GlobalStop", string.Empty);
  }

  #endregion

  #region save data

  /// <summary>
  /// Handler for the master page's SaveClicked event. The three common tabs always save themselves.
  /// Every other key is written only when its row or tab is visible, which mirrors the choices made
  /// in Page_Init and LoadData.
  /// </summary>
  private void SaveData(object sender, EventArgs e)
  {
    ConfigTabCommon.Save();
    ConfigTabVisu.Save();
    ConfigTabFunctionDesc.Save();

    // sound device
    if (ConfigRowOutput.Visible)
    {
      _hba.WriteText("SoundDevice", ListBoxSoundDevice.SelectedValue);
      _hba.WriteText("SelectSpeaker", ListBoxSelectSpeaker.SelectedValue);
    }

    // IP and port
    if (ConfigRowNetwork.Visible)
    {
      _hba.WriteText("Ip", TextBoxIp.Text);
      _hba.WriteText("Port", TextBoxPort.Text);
    }

    if (ConfigRowMasterTube.Visible)
    {
      _hba.WriteText("MasterTube", ListBoxMasterTube.SelectedValue);
    }
    
    // StopDelay
    if (ConfigRowStopDelayInSec.Visible)
    {
      _hba.WriteText("StopDelayInSec", IntStopDelayInSec.IntValue + string.Empty);
    }

    if (ConfigRowRadioReconnectTimeoutInMin.Visible)
    {
      _hba.WriteText("RadioReconnectTimeoutInMin", IntRadioReconnectTimeout.IntValue + string.Empty);
    }


    if (ConfigTabMixer.Visible)
    { // mixer
      SaveMixer();
    }

    // Ansage
    _hbaAnnounce.WriteText("Active", BoolAnnounceActive.BoolValue + string.Empty);
    if (ConfigRowAnnounceSoundGain.Visible)
    {
      _hbaAnnounce.WriteText("SoundGain", TextBoxSoundGain.Text);
    }
    if (ConfigRowAnnounceVoiceGain.Visible)
    {
      _hbaAnnounce.WriteText("VoiceGain", TextBoxVoiceGain.Text);
    }

    if (ConfigTabPrograms.Visible)
    {
      // Programs
      _hba.WriteOrDeleteText("Prg_Play", PrgEditPlay.Program);
      _hba.WriteOrDeleteText("Prg_Stop", PrgEditStop.Program);
      _hba.WriteOrDeleteText("Prg_Jukebox", PrgEditJukebox.Program);
      _hba.WriteOrDeleteText("Prg_Radio", PrgEditRadio.Program);
      _hba.WriteOrDeleteText("Prg_ParBalance", PrgEditBalance.Program);
      _hba.WriteOrDeleteText("Prg_ParBass", PrgEditBass.Program);
      _hba.WriteOrDeleteText("Prg_ParMiddle", PrgEditMiddle.Program);
      _hba.WriteOrDeleteText("Prg_ParTrebles", PrgEditTrebles.Program);
      _hba.WriteOrDeleteText("Prg_ParVolume", PrgEditVolume.Program);
    }

    if (ConfigTabGlobal.Visible)
    {
      // Programs global
      _hbaMediaTubesRoot.WriteOrDeleteText("Prg_GlobalPlay", PrgEditGlobalPlay.Program);
      _hbaMediaTubesRoot.WriteOrDeleteText("Prg_GlobalStop", PrgEditGlobalStop.Program);
    }

    // media stores
    if (ConfigTabMediaStores.Visible)
    {
      // Only the media store row controls are saved. Other children of the placeholder, such as
      // the "no Media" literal, are skipped by the type check.
      foreach (Control control in PlaceHolderMediaStores.Controls)
      {
        if (control is Panels_Computer_Media_Config_ConfigRowMediaStoreControl)
          ((Panels_Computer_Media_Config_ConfigRowMediaStoreControl)control).SaveMediaStore();
      }
    }


  }

  #endregion

  #region ExternalSources

  /// <summary>
  /// Adds one source row per subfolder of the tube's Sources folder, in the order
  /// Directory.GetDirectories returns them. If the folder is missing, the tab stays empty.
  /// </summary>
  private void InitExternalSources()
  {
    string path = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaTubes", _hba.EntryName, "Sources");
    if (!Directory.Exists(path)) return;
    foreach (string folder in Directory.GetDirectories(path))
    {
      PlaceHolderExternalSources.Controls.Add(CreateExternalSourceControl(folder));
    }
  }

  private Panels_Computer_Media_Config_ConfigRowSourceControl CreateExternalSourceControl(string path)
  {
    Panels_Computer_Media_Config_ConfigRowSourceControl control = (Panels_Computer_Media_Config_ConfigRowSourceControl)(LoadControl("~/Panels/Computer/Media/Config/ConfigRowSourceControl.ascx"));
    control.Hba = new HouseBaseAccess(path);
    control.UpdatePanel = ConfigTabExternalSources.UpdatePanel;
    // The ID is built from the entry name so that the recreated control keeps the same ID on every
    // postback.
    control.ID = "Source" + control.Hba.EntryName;
    return control;
  }

  #endregion

  #region MediaStores

  /// <summary>
  /// Builds the media store rows from Controls/MediaServices/MediaStores. The _Main row is always
  /// placed first, and any folder named _main in any letter case is skipped in the loop so that it
  /// is not added twice. If the root folder is missing, only a "no Media" literal is shown.
  /// </summary>
  private void InitMediaStores()
  {
    var path = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Controls", "MediaServices", "MediaStores");
    if (!System.IO.Directory.Exists(path))
    {
      PlaceHolderMediaStores.Controls.Add(new System.Web.UI.LiteralControl() { Text = "no Media" }); 
      return;
    }

    PlaceHolderMediaStores.Controls.Add(CreateMediaStoreControl(System.IO.Path.Combine(path, "_Main")));
    foreach (var folder in System.IO.Directory.GetDirectories(path))
    {
      if (!System.IO.Path.GetFileName(folder).ToLower().Equals("_main"))
      {
        PlaceHolderMediaStores.Controls.Add(CreateMediaStoreControl(folder));
      }
    }
  }

  private Panels_Computer_Media_Config_ConfigRowMediaStoreControl CreateMediaStoreControl(string path)
  {
    Panels_Computer_Media_Config_ConfigRowMediaStoreControl control = (Panels_Computer_Media_Config_ConfigRowMediaStoreControl)(LoadControl("~/Panels/Computer/Media/Config/ConfigRowMediaStoreControl.ascx"));
    control.Hba = new HouseBaseAccess(path);
    control.UpdatePanel = ConfigTabMediaStores.UpdatePanel;
    control.ID = "MediaStore" + control.Hba.EntryName;
    return control;
  }

  #endregion

  #region MixerInit

  /// <summary>
  /// Each of the ten mixer list boxes is refilled with all mixers before any saved value is
  /// applied, so LoadMixer can select from the full list.
  /// </summary>
  private void InitMixers()
  {
    FillListBoxMixer(ListBoxTubeSwitchMixer1);
    FillListBoxMixer(ListBoxTubeSwitchMixer2);
    FillListBoxMixer(ListBoxTubeSwitchMixer3);
    FillListBoxMixer(ListBoxTubeSwitchMixer4);
    FillListBoxMixer(ListBoxTubeSwitchMixer5);
    FillListBoxMixer(ListBoxTubeSwitchMixer6);
    FillListBoxMixer(ListBoxVolumeControlMixer);
    FillListBoxMixer(ListBoxBalanceControlMixer);
    FillListBoxMixer(ListBoxToneControlMixer);
    FillListBoxMixer(ListBoxPowerControlMixer);
       
    if (System.IO.File.Exists(System.IO.Path.Combine(_hba.HauseBasePath, "MixerTubeSwitch.txt")))
    {
      // Line n of MixerTubeSwitch.txt, read as ISO-8859-1, belongs to tube switch row n. Lines
      // after the sixth are ignored, so GetListBoxMixerByIndex is only called with 1 to 6.
      int index = 1;
      foreach (var line in System.IO.File.ReadAllLines(System.IO.Path.Combine(_hba.HauseBasePath, "MixerTubeSwitch.txt"), System.Text.Encoding.GetEncoding("ISO-8859-1")))
      {
        if (index > 6)
          break;

        var listBoxMixer = GetListBoxMixerByIndex(index++);
        LoadMixer(line, listBoxMixer);
      }
    }

    LoadMixer(_hba.ReadText("MixerVolumeControl", string.Empty), ListBoxVolumeControlMixer);
    LoadMixer(_hba.ReadText("MixerBalanceControl", string.Empty), ListBoxBalanceControlMixer);
    LoadMixer(_hba.ReadText("MixerToneControl", string.Empty), ListBoxToneControlMixer);
    LoadMixer(_hba.ReadText("MixerPowerControl", string.Empty), ListBoxPowerControlMixer);
  }

  /// <summary>
  /// Maps a row number from 1 to 6 to its tube switch list box. Any other number returns null.
  /// </summary>
  private System.Web.UI.WebControls.ListBox GetListBoxMixerByIndex(int index)
  {
    switch (index)
    {
      case 1: return ListBoxTubeSwitchMixer1;
      case 2: return ListBoxTubeSwitchMixer2;
      case 3: return ListBoxTubeSwitchMixer3;
      case 4: return ListBoxTubeSwitchMixer4;
      case 5: return ListBoxTubeSwitchMixer5;
      case 6: return ListBoxTubeSwitchMixer6;
    }
    return null;
  }

  /// <summary>
  /// Stores the raw saved value in the matching HiddenField, if one exists, before calling
  /// MixerChanged, because MixerChanged reads that field to pick the output and input. For example,
  /// "Mix1/Out2/In3" selects or inserts "Mix1" here, and MixerChanged then selects "Out2" and
  /// "In3". An empty value leaves the list on its blank first item.
  /// </summary>
  private void LoadMixer(string mixerAsString, System.Web.UI.WebControls.ListBox listBoxMixer)
  {
    // The HiddenField ID is the list box ID with "ListBox" replaced by "HiddenField".
    if (listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("ListBox", "HiddenField")) != null)
    {
      System.Web.UI.WebControls.HiddenField hiddenField = (System.Web.UI.WebControls.HiddenField)listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("ListBox", "HiddenField"));
      hiddenField.Value = mixerAsString;
    }

    if (!string.IsNullOrEmpty(mixerAsString))
    {
      string[] parts = mixerAsString.Split("/".ToCharArray());
      Visi2Helper.ListBoxSelectOrInsertValue(listBoxMixer, parts[0]);
      MixerChanged(listBoxMixer, null);
    }
    
  }
  
  /// <summary>
  /// Füllt die ListBox eines Mixers mit der Auswahl der vorhandenen Mixer
  /// </summary>
  /// <param name="listBox">Der Mixer, der gefüllt werden soll</param>
  private static void FillListBoxMixer(System.Web.UI.WebControls.ListBox listBox)
  {
    // Clears the list before filling it, so repeated calls on every request do not add duplicate
    // items. The empty first item stands for "no mixer", which GetMixerString turns into an empty
    // stored value.
    listBox.Items.Clear();
    listBox.Items.Add(string.Empty);

    string mixersDirName = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaMixers");
    if (!System.IO.Directory.Exists(mixersDirName))
    {
      return;
    }

    foreach (string mixerPathStr in System.IO.Directory.GetDirectories(mixersDirName))
    {
      HouseBaseAccess mixerHBA = new HouseBaseAccess(mixerPathStr);
      // Uses the Description key as the item text and falls back to the folder's entry name when
      // that key is missing or empty.
      string description = mixerHBA.ReadText("Description", mixerHBA.EntryName);
      if (string.IsNullOrEmpty(description))
        description = mixerHBA.EntryName;
      System.Web.UI.WebControls.ListItem entryMixer = new System.Web.UI.WebControls.ListItem(description, mixerHBA.EntryName);
      listBox.Items.Add(entryMixer);
    }
  }

  /// <summary>
  /// Wird aufgerufen, wenn sich der Mixer ändert. Es werden dann die Auswahllisten (Ausgänge) neu gefüllt
  /// </summary>
  /// <param name="sender"></param>
  /// <param name="e"></param>
  protected void MixerChanged(object sender, EventArgs e)
  {
    // Works for any mixer row, because the partner controls are found by ID. For example,
    // ListBoxVolumeControlMixer leads to ListBoxVolumeControlOutput. The output list must exist,
    // while the input list is optional.
    System.Web.UI.WebControls.ListBox listBoxMixer = (System.Web.UI.WebControls.ListBox)sender;

    System.Web.UI.WebControls.ListBox listBoxOutputs = (System.Web.UI.WebControls.ListBox)listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("Mixer", "Output"));
    System.Web.UI.WebControls.ListBox listBoxInputs = null;
    if (listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("Mixer", "Input")) != null)
    {
      listBoxInputs = (System.Web.UI.WebControls.ListBox)listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("Mixer", "Input"));
    }

    string saveValue = string.Empty;
    if (listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("ListBox", "HiddenField")) != null)
    {
      saveValue = ((System.Web.UI.WebControls.HiddenField)listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("ListBox", "HiddenField"))).Value;
    }

    
    // Ausgänge
    string path = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaMixers", listBoxMixer.SelectedValue, "Outputs");
    // Outputs are listed from the selected mixer's Outputs subfolders, after an empty first item.
    // If no mixer is selected, only the empty item remains.
    listBoxOutputs.Items.Clear();
    listBoxOutputs.Items.Add(string.Empty);
    if (!string.IsNullOrEmpty(listBoxMixer.SelectedValue) && System.IO.Directory.Exists(path))
    {
      foreach (string outputPathStr in System.IO.Directory.GetDirectories(path))
      {
        HouseBaseAccess outputHBA = new HouseBaseAccess(outputPathStr);
        string description = outputHBA.ReadText("Description", outputHBA.EntryName);
        if (string.IsNullOrEmpty(description))
          description = outputHBA.EntryName;
        listBoxOutputs.Items.Add(new System.Web.UI.WebControls.ListItem(description, outputHBA.EntryName));
      }
    }

    // Eingänge
    if (listBoxInputs != null)
    {
      listBoxInputs.Items.Clear();
      listBoxInputs.Items.Add(string.Empty);
    }

    // Inputs are listed from the selected mixer's InputsSelectable subfolders, and only for rows
    // that have an input list.
    path = System.IO.Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaMixers", listBoxMixer.SelectedValue, "InputsSelectable");
    if (listBoxInputs != null && System.IO.Directory.Exists(path))
    {
      foreach (string inputPathStr in System.IO.Directory.GetDirectories(path))
      {
        HouseBaseAccess inputHBA = new HouseBaseAccess(inputPathStr);
        string description = inputHBA.ReadText("Description", inputHBA.EntryName);
        if (string.IsNullOrEmpty(description))
          description = inputHBA.EntryName;
        listBoxInputs.Items.Add(new System.Web.UI.WebControls.ListItem(description, inputHBA.EntryName));
      }
    }

    if (!String.IsNullOrEmpty(saveValue))
    {
      string[] parts = saveValue.Split("/".ToCharArray());
      // The saved output and input are applied only when the saved mixer is still selected, or on
      // the first request. If a user switches a row to another mixer on a postback, its output and
      // input lists therefore stay unselected. Missing parts select the empty item: for "Mix1"
      // alone, both the output and the input are set to empty.
      if (parts[0] == listBoxMixer.SelectedValue || !IsPostBack)
      {
        string outputValue = parts.Length >= 2 ? parts[1] : string.Empty;
        Visi2Helper.ListBoxSelectOrInsertValue(listBoxOutputs, outputValue);
        string inputValue = parts.Length >= 3 ? parts[2] : string.Empty;
        if (listBoxInputs != null)
          Visi2Helper.ListBoxSelectOrInsertValue(listBoxInputs, inputValue);
      }
    }
  }
  #endregion

  #region MixerSave
  /// <summary>
  /// The six tube-switch entries are joined as CRLF-terminated lines into one text. Rows with no
  /// mixer add an empty line, so the line order matches the listbox numbers on the next load.
  /// </summary>
  private void SaveMixer()
  {
    string mixerTubeSwitchText = string.Empty;
    mixerTubeSwitchText += GetMixerString(ListBoxTubeSwitchMixer1, true);
    mixerTubeSwitchText += GetMixerString(ListBoxTubeSwitchMixer2, true);
    mixerTubeSwitchText += GetMixerString(ListBoxTubeSwitchMixer3, true);
    mixerTubeSwitchText += GetMixerString(ListBoxTubeSwitchMixer4, true);
    mixerTubeSwitchText += GetMixerString(ListBoxTubeSwitchMixer5, true);
    mixerTubeSwitchText += GetMixerString(ListBoxTubeSwitchMixer6, true);
    // If all six rows are empty, the text is six bare line breaks, which trim to nothing, so an
    // empty value is passed and the key is removed.
    _hba.WriteOrDeleteText("MixerTubeSwitch", mixerTubeSwitchText.Trim().Length == 0 ? string.Empty : mixerTubeSwitchText);

    _hba.WriteOrDeleteText("MixerVolumeControl", GetMixerString(ListBoxVolumeControlMixer));
    _hba.WriteOrDeleteText("MixerBalanceControl", GetMixerString(ListBoxBalanceControlMixer));
    _hba.WriteOrDeleteText("MixerToneControl", GetMixerString(ListBoxToneControlMixer));
    _hba.WriteOrDeleteText("MixerPowerControl", GetMixerString(ListBoxPowerControlMixer));
  }

  /// <summary>
  /// Builds the stored "mixer/output[/input]" string, e.g. "Mixer1/Out2" or "Mixer1/Out2/In3". The
  /// input part is left out when there is no input list or it is empty. Returns empty (or only the
  /// line break when addCrLfAndEnd is set) when no mixer is selected, which makes WriteOrDeleteText
  /// remove the key.
  /// </summary>
  private static string GetMixerString(System.Web.UI.WebControls.ListBox listBoxMixer, bool addCrLfAndEnd = false)
  {
    System.Web.UI.WebControls.ListBox listBoxOutputs = (System.Web.UI.WebControls.ListBox)listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("Mixer", "Output"));
    System.Web.UI.WebControls.ListBox listBoxInputs = null;
    if (listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("Mixer", "Input")) != null)
    {
      listBoxInputs = (System.Web.UI.WebControls.ListBox)listBoxMixer.Parent.FindControl(listBoxMixer.ID.Replace("Mixer", "Input"));
    }

    if (!String.IsNullOrEmpty(listBoxMixer.SelectedValue))
    {
      // If a mixer is chosen but no output is, the result ends in a bare slash, for example
      // "Mix1/".
      string returnText = listBoxMixer.SelectedValue + "/" + listBoxOutputs.SelectedValue;
      if (listBoxInputs != null && !String.IsNullOrEmpty(listBoxInputs.SelectedValue))
      {
        returnText += "/" + listBoxInputs.SelectedValue;
      }
      if (addCrLfAndEnd)
      {
        returnText += "\r\n";
      }
      return returnText;
    }
    return addCrLfAndEnd ? "\r\n" : string.Empty;
  }

  #endregion

  /// <summary>
  /// Switches the top window to the service tab and opens the media mixer config page there.
  /// </summary>
  protected void ButtonGotoMixerConfigClicked(object sender, EventArgs e)
  {
    // goto local mixer config
    ScriptManager.RegisterStartupScript(this.Page,
                                            this.Page.GetType(),
                                            "gotoMixers",
                                            "top.setTab('Service'); top.setTab2('Service', '/Visi2/Panels/Computer/Media/Config/MediaMixers.aspx', '', false);",
                                            true);
  }

  protected void ButtonCreateNewStoreClicked(object sender, EventArgs e)
  {
    // The popup receives the ClientID of the refresh button through postbackid, so it can trigger
    // a postback on this page after it creates a store.
    string urlNewController = "../../../Computer/Media/Config/PopUpNewMediaStore.aspx?postbackid=" + ButtonRefreshMediaStores.ClientID;
    string setsizeForNewController = "showPopUp('" + urlNewController + "', 500, 355);";
    ScriptManager.RegisterStartupScript(this.Page,
                                        this.Page.GetType(),
                                        "createNewStore",
                                        setsizeForNewController,
                                        true);// Anzeige Popup-Fenster
  }

  /// <summary>
  /// Has no body. The postback alone is enough, because Page_Init rereads the store folders on
  /// every request and so shows the new store.
  /// </summary>
  protected void ButtonRefreshMediaStoresClicked(object sender, EventArgs e)
  {
  }

  protected void ButtonCreateNewExternalSourceClicked(object sender, EventArgs e)
  {
    // The tube's entry name is URL-encoded into the popup query so that the new source is created
    // under this tube. The refresh button's ClientID is passed through postbackid in the same way
    // as for stores.
    string urlNewController = "../../../Computer/Media/Config/PopUpNewSource.aspx?mediatube=" + Visi2Helper.UrlEncode(_hba.EntryName) + "&postbackid=" + ButtonRefreshSources.ClientID;
    string setsizeForWlanController = "showPopUp('" + urlNewController + "', 500, 235);";
    ScriptManager.RegisterStartupScript(this.Page,
                                        this.Page.GetType(),
                                        "createNewSource",
                                        setsizeForWlanController,
                                        true);// Anzeige Popup-Fenster
  }

  /// <summary>
  /// Has no body. Page_Init rebuilds the source rows from the Sources folder on every postback.
  /// </summary>
  protected void ButtonRefreshSourcesClicked(object sender, EventArgs e)
  {
  }

  protected void ButtonFileUploadSoundsClicked(object sender, EventArgs e)
  {
    if (!string.IsNullOrEmpty(FileUploadSounds.FileName)) // if a file was inserted
    {
      try
      {
        // Uploaded sounds go into the shared Ressources/Sounds folder under the uploaded file's
        // name. An existing file with that name is never overwritten; only a message is shown.
        string filePath = System.IO.Path.Combine(Visi2Helper.HouseBasePath,"Ressources","Sounds",FileUploadSounds.FileName);
        if (System.IO.File.Exists(filePath)) // is there a file with this name already existing?
        {
          LabelFileUploadSounds.Attributes["style"] = "color:red";
          LabelFileUploadSounds.Text = string.Format(Resources.Resource.CONFIG_MSG_UPLOAD_FILE_ALREADY_EXISTS, FileUploadSounds.FileName);
        }
        else // save the file
        {
          // get the fileSize of the uploaded file to displayit to the user
          int fileSize = FileUploadSounds.PostedFile.ContentLength / 1024;
          FileUploadSounds.PostedFile.SaveAs(filePath);
          FileUploadSounds.PostedFile.InputStream.Dispose();
          FileUploadSounds.Dispose();
          LabelFileUploadSounds.Attributes["style"] = "color:green";
          LabelFileUploadSounds.Text = string.Format(Resources.Resource.MSG_SUCCESS_FILE_UPLOADED, System.IO.Path.GetFileName(filePath), fileSize);
        }
      }
      catch (Exception ex)
      { // something went wrong!
        LabelFileUploadSounds.Attributes["style"] = "color:red";
        LabelFileUploadSounds.Text = "ERROR: " + ex.Message;
      }
    }
    else // the user didn't selected a file
    {
      LabelFileUploadSounds.Attributes["style"] = "color:red";
      LabelFileUploadSounds.Text = Resources.Resource.MSG_ERR_PLEASE_SELECT_FILE;
    }
  }
}
