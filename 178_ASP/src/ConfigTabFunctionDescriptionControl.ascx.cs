/*
 * Shows and edits a set of text entries stored through a HouseBaseAccess object, grouped by
 * location, connected device and field device, each with number and description fields, plus pins
 * for the two device kinds. Assigning Hba stores the accessor and fills every text box from its
 * stored entries at once, and Page_Init fills them again. Page_Load only sets the captions, on
 * every request. Save writes each text box back under the same key it was read from, so Hba must
 * be assigned before Save is called.
 */
using System;
using InterfacesAndClasses;

public partial class UserControls_Config_ConfigTabFunctionDescriptionControl : System.Web.UI.UserControl
{
  private HouseBaseAccess _hba;

  /// <summary>
  /// Refills the boxes from storage here, before ASP.NET applies posted form values, so text a user
  /// typed on a postback still wins over the stored text.
  /// </summary>
  protected void Page_Init(object sender, EventArgs e)
  {
    InitTab();
  }

  protected void Page_Load(object sender, EventArgs e)
  {
    // Captions come from the resource file on every request, so they follow the current UI culture
    // and need no view state.
    Location.Text = Resources.Resource.CONFIG_DESCRIPTION_LOCATION;
    connection.Text = Resources.Resource.CONFIG_DESCRIPTION_CONNECTION;
    number.Text = Resources.Resource.CONFIG_DESCRIPTION_NUMBER;
    Description.Text = Resources.Resource.DESCRIPTION;
    locationSmall.Text = Resources.Resource.CONFIG_DESCRIPTION_LOCATION;
    Device.Text = Resources.Resource.DEVICE;
    Channel.Text = Resources.Resource.CONFIG_DESCRIPTION_CHANNEL;
    Switch.Text = Resources.Resource.CONFIG_DESCRIPTION_SWITCH;
    number2.Text = Resources.Resource.CONFIG_DESCRIPTION_NUMBER;
    description2.Text = Resources.Resource.DESCRIPTION;
    location3.Text = Resources.Resource.CONFIG_DESCRIPTION_LOCATION;
    device2.Text = Resources.Resource.DEVICE;
    channel2.Text = Resources.Resource.CONFIG_DESCRIPTION_CHANNEL;
    FieldDevice.Text = Resources.Resource.CONFIG_DESCRIPTION_FIELD_DEVICE;
    number3.Text = Resources.Resource.CONFIG_DESCRIPTION_NUMBER;
    description3.Text = Resources.Resource.DESCRIPTION;
    device2.Text = Resources.Resource.DEVICE;
    channel3.Text = Resources.Resource.CONFIG_DESCRIPTION_CHANNEL;
    device3.Text = Resources.Resource.DEVICE;
    location4.Text = Resources.Resource.CONFIG_DESCRIPTION_LOCATION;
    connection2.Text = Resources.Resource.CONFIG_DESCRIPTION_CONNECTION;
  }

  /// <summary>
  /// Charakteristiken am Tab vordefinieren
  /// </summary>
  private void InitTab()
  {
    // Without an accessor there is nothing to read, so the tab keeps whatever its markup shows;
    // the fill runs again once Hba is set.
    if (null == _hba)
    {
      return;
    }

    // Titel initialisieren
    ConfigTabFunctionDesc.Title = Resources.Resource.CONFIG_SETTINGS_FOR + " " + HouseBaseHelper.GetDescriptionOrEntryName(Hba);
    // A missing entry reads as the empty default, so the matching box shows blank rather than
    // failing.
    TextBoxDesc.Text = Hba.ReadText("PDT_FuncDesc", String.Empty);
    TextBox_PDT_Loc_Location_Num.Text = Hba.ReadText("PDT_Loc_Location_Num", String.Empty);
    TextBox_PDT_Loc_Location_Desc.Text = Hba.ReadText("PDT_Loc_Location_Desc", String.Empty);
    TextBox_PDT_Loc_Device_Num.Text = Hba.ReadText("PDT_Loc_Device_Num", String.Empty);
    TextBox_PDT_Loc_Device_Desc.Text = Hba.ReadText("PDT_Loc_Device_Desc", String.Empty);
    TextBox_PDT_Loc_Ch_Num.Text = Hba.ReadText("PDT_Loc_Ch_Num", String.Empty);
    TextBox_PDT_Loc_Ch_Desc.Text = Hba.ReadText("PDT_Loc_Ch_Desc", String.Empty);
    TextBox_PDT_CDev_Location_Num.Text = Hba.ReadText("PDT_CDev_Location_Num", String.Empty);
    TextBox_PDT_CDev_Location_Desc.Text = Hba.ReadText("PDT_CDev_Location_Desc", String.Empty);
    TextBox_PDT_CDev_Device_Num.Text = Hba.ReadText("PDT_CDev_Device_Num", String.Empty);
    TextBox_PDT_CDev_Device_Desc.Text = Hba.ReadText("PDT_CDev_Device_Desc", String.Empty);
    TextBox_PDT_CDev_Ch_Num.Text = Hba.ReadText("PDT_CDev_Ch_Num", String.Empty);
    TextBox_PDT_CDev_Ch_Desc.Text = Hba.ReadText("PDT_CDev_Ch_Desc", String.Empty);
    TextBox_PDT_CDev_Pin.Text = Hba.ReadText("PDT_CDev_Pin", String.Empty);
    TextBox_PDT_FDev_Location_Num.Text = Hba.ReadText("PDT_FDev_Location_Num", String.Empty);
    TextBox_PDT_FDev_Location_Desc.Text = Hba.ReadText("PDT_FDev_Location_Desc", String.Empty);
    TextBox_PDT_FDev_Device_Num.Text = Hba.ReadText("PDT_FDev_Device_Num", String.Empty);
    TextBox_PDT_FDev_Device_Desc.Text = Hba.ReadText("PDT_FDev_Device_Desc", String.Empty);
    TextBox_PDT_FDev_Ch_Num.Text = Hba.ReadText("PDT_FDev_Ch_Num", String.Empty);
    TextBox_PDT_FDev_Ch_Desc.Text = Hba.ReadText("PDT_FDev_Ch_Desc", String.Empty);
    TextBox_PDT_FDev_Pin.Text = Hba.ReadText("PDT_FDev_Pin", String.Empty);
  }

  /// <summary>
  /// The setter reloads every box at once. If it is called after posted values have been applied,
  /// the stored text replaces what the user typed, and a later Save writes the stored text back
  /// unchanged.
  /// </summary>
  public HouseBaseAccess Hba
  {
    get { return _hba; }
    // The field is set before InitTab runs, because InitTab checks _hba and then reads through the
    // Hba property.
    set { _hba = value; InitTab(); }
  }

  /// <summary>
  /// Gibt den Bezeichner des Tabs zurück oder setzt diesen
  /// </summary>
  public string Tab
  {
    // Tab, Title and Subtitle pass straight through to the inner tab control and keep no copy of
    // their own.
    get { return ConfigTabFunctionDesc.Tab; }
    set { ConfigTabFunctionDesc.Tab = value; }
  }

  /// <summary>
  /// Gibt den Titel des Tabs zurück oder setzt den
  /// </summary>
  public string Title
  {
    get { return ConfigTabFunctionDesc.Title; }
    set { ConfigTabFunctionDesc.Title = value; }
  }

  /// <summary>
  /// Gibt den Untertitel des Tabs zurück oder setzt den
  /// </summary>
  public string Subtitle
  {
    get { return ConfigTabFunctionDesc.Subtitle; }
    set { ConfigTabFunctionDesc.Subtitle = value; }
  }

  /// <summary>
  /// Gibt die Kontrolle des ConfigTab-UserControls zurück
  /// </summary>
  public UserControls_Config_ConfigTabControl ControlConfigTab
  {
    get { return ConfigTabFunctionDesc; }
  }

  /// <summary>
  /// Speichert Konfiguration
  /// </summary>
  public void Save()
  {
    // Each key here must match the key and text box used for the same entry in InitTab; otherwise
    // a value is read from one entry and saved to another.
    Hba.WriteOrDeleteText("PDT_FuncDesc", TextBoxDesc.Text);
    Hba.WriteOrDeleteText("PDT_Loc_Location_Num", TextBox_PDT_Loc_Location_Num.Text);
    Hba.WriteOrDeleteText("PDT_Loc_Location_Desc", TextBox_PDT_Loc_Location_Desc.Text);
    Hba.WriteOrDeleteText("PDT_Loc_Device_Num", TextBox_PDT_Loc_Device_Num.Text);
    Hba.WriteOrDeleteText("PDT_Loc_Device_Desc", TextBox_PDT_Loc_Device_Desc.Text);
    Hba.WriteOrDeleteText("PDT_Loc_Ch_Num", TextBox_PDT_Loc_Ch_Num.Text);
    Hba.WriteOrDeleteText("PDT_Loc_Ch_Desc", TextBox_PDT_Loc_Ch_Desc.Text);
    Hba.WriteOrDeleteText("PDT_CDev_Location_Num", TextBox_PDT_CDev_Location_Num.Text);
    Hba.WriteOrDeleteText("PDT_CDev_Location_Desc", TextBox_PDT_CDev_Location_Desc.Text);
    Hba.WriteOrDeleteText("PDT_CDev_Device_Num", TextBox_PDT_CDev_Device_Num.Text);
    Hba.WriteOrDeleteText("PDT_CDev_Device_Desc", TextBox_PDT_CDev_Device_Desc.Text);
    Hba.WriteOrDeleteText("PDT_CDev_Ch_Num", TextBox_PDT_CDev_Ch_Num.Text);
    Hba.WriteOrDeleteText("PDT_CDev_Ch_Desc", TextBox_PDT_CDev_Ch_Desc.Text);
    Hba.WriteOrDeleteText("PDT_CDev_Pin", TextBox_PDT_CDev_Pin.Text);
    Hba.WriteOrDeleteText("PDT_FDev_Location_Num", TextBox_PDT_FDev_Location_Num.Text);
    Hba.WriteOrDeleteText("PDT_FDev_Location_Desc", TextBox_PDT_FDev_Location_Desc.Text);
    Hba.WriteOrDeleteText("PDT_FDev_Device_Num", TextBox_PDT_FDev_Device_Num.Text);
    Hba.WriteOrDeleteText("PDT_FDev_Device_Desc", TextBox_PDT_FDev_Device_Desc.Text);
    Hba.WriteOrDeleteText("PDT_FDev_Ch_Num", TextBox_PDT_FDev_Ch_Num.Text);
    Hba.WriteOrDeleteText("PDT_FDev_Ch_Desc", TextBox_PDT_FDev_Ch_Desc.Text);
    Hba.WriteOrDeleteText("PDT_FDev_Pin", TextBox_PDT_FDev_Pin.Text);
  }
}
