/*
 * Serves the MediaTube settings page. On every request it resolves the settings service, clears
 * the error text and shows whether MediaTube is active; on the first load it also fills the
 * address, port and sound device, reads the stored API templates and version, and hands them to
 * FillControls to build five string config rows. The click handlers save the port or the sound
 * device through the same service. Each handler first checks that LiteralError is empty, so an
 * error raised earlier in the same request blocks the save.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;

public partial class Panels_Computer_Media_Config_ConfigMediaTube : System.Web.UI.Page
{
    /// <summary>
    /// Set at the start of Page_Load; the click handlers use it and can rely on it because ASP.NET
    /// raises postback events after Load.
    /// </summary>
    private ePlatform.Services.ISettingsService SettingsService { get; set; }

    /// <summary>
    /// These five start as "" on each new page instance and get values only from the config row on
    /// a first load, so FillControls(false) without that load builds rows with empty templates.
    /// </summary>
    private string storedApiServer = "";
    private string storedSyncApi = "";
    private string storedCommandApi = "";
    private string storedStartStopApi = "";
    private string storedGetFileNameApi = "";

    protected void Page_Load(object sender, EventArgs e)
    {
        SettingsService = (ePlatform.Services.ISettingsService)StartUp.ServiceProvider.GetService(typeof(ePlatform.Services.ISettingsService));
        // The error literal keeps its text in view state, so an earlier request's error is cleared
        // here: only an error of this request blocks the saves below.
        LiteralError.Text = "";
        bool isMediaTube = Functions.IsMediaTubeActive();
        // Set on every request, including postbacks, so the on/off status always matches
        // Functions.IsMediaTubeActive for the current request.
        LitStarte.Text = (isMediaTube ? "on" : "off");
        DataSet ds;
        if (isMediaTube)
        {
            try
            {
                ds = SettingsService.GetConfigMediaTube();
                // The sound device is read only when the MediaTube config has a row and this is a
                // first load, so on postbacks the list keeps the selection the user posted.
                if (!IsPostBack && ds.Tables[0].Rows.Count > 0)
                {
                    TextBoxIp.Text = ds.Tables[0].Rows[0]["IpAddress"].ToString();
                    TextBoxPort.Text = ds.Tables[0].Rows[0]["Port"].ToString();

                    //get sound devices
                    ds = SettingsService.GetConfigSoundDevice(Functions.GetServerIP());
                    DataTable dt = ds.Tables[0];
                    int soundDevice = 0;
                    // A DBNull SoundDevice keeps the default of 0, which selects the first list
                    // entry.
                    if (!DBNull.Value.Equals(dt.Rows[0]["SoundDevice"]))
                        soundDevice = Convert.ToInt32(dt.Rows[0]["SoundDevice"], CultureInfo.CurrentCulture);

                    // The stored number is used directly as a list position: a stored 2 selects
                    // the third entry. ButtonSaveSoundDevice_Click saves the index, so the two
                    // stay in step.
                    ListBoxSoundDevice.SelectedIndex = soundDevice;
                }
            }
            catch (Exception ex)
            {
                // The error only sets LiteralError, and the first-load block below still runs; the
                // save handlers later see the non-empty text and do nothing.
                LiteralError.Text = Functions.GetErrorMessage(ex.Message, ex.StackTrace);
            }
        }

        // The status above is reloaded on every request; the address, port, sound device, templates,
        // update time and config rows are loaded only on the first load.
        if (!IsPostBack)
        {
            try
            {
                //Get config
                ds = SettingsService.GetConfigMediaTubeConfig();
                if (ds.Tables[0].Rows.Count > 0)
                {
                    DataRow dr = ds.Tables[0].Rows[0];

                    // Convert.ToString turns a DBNull column into an empty string, so a missing
                    // template becomes an empty row rather than an error.
                    storedApiServer = Convert.ToString(dr["PostApiServer"], CultureInfo.CurrentCulture);
                    storedSyncApi = Convert.ToString(dr["PostSyncApi"], CultureInfo.CurrentCulture);
                    storedCommandApi = Convert.ToString(dr["PostCommandApi"], CultureInfo.CurrentCulture);
                    storedStartStopApi = Convert.ToString(dr["PostStartStopApi"], CultureInfo.CurrentCulture);
                    storedGetFileNameApi = Convert.ToString(dr["GetFileNameApi"], CultureInfo.CurrentCulture);

                    double apiVersion = Convert.ToDouble(dr["ApiVersion"], CultureInfo.CurrentCulture);
                    // An ApiVersion of 0 is read as 1.0, the same version the reset defaults use.
                    // The result is shown in TextBoxApiVersion and the strings above fill the
                    // template rows.
                    if (apiVersion == 0.0)
                        apiVersion = 1.0;
                    TextBoxApiVersion.Text = apiVersion.ToString(CultureInfo.CurrentCulture);
                }
            }
            catch (Exception ex)
            {
                LiteralOut.Text = "Address is invalid. Copy URL and enter in browser.";
                LiteralError.Text = ex.Message;

                // Returning here skips the last-update text and FillControls, so after a failed
                // config read no template rows are built.
                return;
            }

            // A null result leaves LitMetaDataUpdate with its markup text; only a returned time is
            // formatted into the CALLWRITE_LASTUPDATE resource string.
            DateTime? dtMediaUpdate = new ePlatform.Services.EpDateTime(Functions.GetDBConnectionString()).CallWriteOnOutput(0L);
            if (dtMediaUpdate.HasValue)
                LitMetaDataUpdate.Text = String.Format(CultureInfo.CurrentCulture, GetGlobalResourceObject("Resource", "CALLWRITE_LASTUPDATE").ToString(), dtMediaUpdate);

            FillControls(false);
        }
    }

    /// <summary>
    /// Rebuilds the five template rows. With reset false the values read on the first load are used; with reset true the
    /// built-in templates and API version 1.0 are filled in and the last-update text is cleared.
    /// </summary>
    protected void FillControls(bool reset)
    {
        List<ClientServer.Stream.Background> listBackground = new List<ClientServer.Stream.Background>();
        for (int i = 1; i < 5; i++)
        {
            ClientServer.Stream.Background background = new ClientServer.Stream.Background
            {
                Id = "-" + i,
                Description = GetGlobalResourceObject("Resource", "CONFIG_COLOR_BACKGROUND_" + i).ToString()
            };

            listBackground.Add(background);
        }

        // Clearing first means a second call in the same request, such as one with reset true,
        // replaces the five rows instead of adding five more.
        ConfigRowDynamic.Controls.Clear();

        // The rows get local copies, so a reset changes only what is shown and the stored fields
        // keep the values read from the config row.
        string apiServer = storedApiServer;
        string syncApi = storedSyncApi;
        string commandApi = storedCommandApi;
        string startStopApi = storedStartStopApi;
        string getFileNameApi = storedGetFileNameApi;

        //defaults
        if (reset)
        {
            LitMetaDataUpdate.Text = "";

            // The templates hold &amp; entities rather than bare ampersands, and *...* markers
            // such as *server* and *player* stand where values are filled in.
            apiServer = "http://*server*/8HouseBase/pRedir.aspx?mime=text/html&amp;pasw=11&amp;cmd=";
            syncApi = "RequestPlayer&amp;player_id=*player*&amp;v=*version*";
            commandApi = "SendPlayerCommand&amp;player_id=*audionet_id*&amp;command=*command*";
            startStopApi = "StartStopMediaTubePlayer&amp;start=*start*";
            getFileNameApi = "get_file_name&amp;url=*file*";
            TextBoxApiVersion.Text = "1.0";
        }

        string titleApiServer = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_POST_API_SERVER"), CultureInfo.CurrentCulture);
        string titleSyncApi = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_POST_SYNC_API"), CultureInfo.CurrentCulture);
        string titleCommandApi = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_POST_COMMAND_API"), CultureInfo.CurrentCulture);
        string titleStartStopApi = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_POST_START_STOP_API"), CultureInfo.CurrentCulture);
        string titleGetFileNameApi = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_GET_FILENAME_API"), CultureInfo.CurrentCulture);

        //Configure the Rows
        var uc = AddStringConfigRow(titleApiServer, apiServer);
        // The Tag strings set in these handlers match the config column names read in Page_Load
        // (PostApiServer, PostSyncApi and so on). Only this first row is marked IsApiServer.
        uc.Init += delegate (object sender, EventArgs e)
        {
            ((usercontrols_config_configrowstringcontrol_ascx)sender).Tag = "PostApiServer";
            ((usercontrols_config_configrowstringcontrol_ascx)sender).Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_POST_API_SERVER_DESC"), CultureInfo.CurrentCulture);
            ((usercontrols_config_configrowstringcontrol_ascx)sender).IsApiServer = true;
        };

        uc = AddStringConfigRow(titleSyncApi, syncApi);
        uc.Init += delegate (object sender, EventArgs e)
        {
            ((usercontrols_config_configrowstringcontrol_ascx)sender).Tag = "PostSyncApi";
            ((usercontrols_config_configrowstringcontrol_ascx)sender).Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_POST_SYNC_API_DESC"), CultureInfo.CurrentCulture);
        };

        uc = AddStringConfigRow(titleCommandApi, commandApi);
        uc.Init += delegate (object sender, EventArgs e)
        {
            ((usercontrols_config_configrowstringcontrol_ascx)sender).Tag = "PostCommandApi";
            ((usercontrols_config_configrowstringcontrol_ascx)sender).Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_POST_COMMAND_API_DESC"), CultureInfo.CurrentCulture);
        };

        uc = AddStringConfigRow(titleStartStopApi, startStopApi);
        uc.Init += delegate (object sender, EventArgs e)
        {
            ((usercontrols_config_configrowstringcontrol_ascx)sender).Tag = "PostStartStopApi";
            ((usercontrols_config_configrowstringcontrol_ascx)sender).Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_POST_START_STOP_API_DESC"), CultureInfo.CurrentCulture);
        };

        uc = AddStringConfigRow(titleGetFileNameApi, getFileNameApi);
        uc.Init += delegate (object sender, EventArgs e)
        {
            ((usercontrols_config_configrowstringcontrol_ascx)sender).Tag = "GetFileNameApi";
            ((usercontrols_config_configrowstringcontrol_ascx)sender).Subtitle = Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIATUBE_GET_FILENAME_API_DESC"), CultureInfo.CurrentCulture);
        };
    }

    protected void ButtonSavePort_Click(object sender, EventArgs e)
    {
        if (LiteralError.Text == "")
        {
            int port = 0;
            // When TryParse fails it leaves port at 0, so text such as "abc" and the text "0" both
            // take the error branch.
            Int32.TryParse(TextBoxPort.Text, out port);
            if (port == 0)
                LiteralError.Text = Convert.ToString(GetGlobalResourceObject("Resource", "EC_TEM_VALUE_NOT_POSSIBLE"), CultureInfo.CurrentCulture);
            else
            {
                // The text as typed is saved, not the parsed number.
                SettingsService.UpdateMediaTubePort(TextBoxPort.Text);
                // Redirecting to the same URL with endResponse false lets the current request
                // finish. The browser then makes a fresh GET in which IsPostBack is false, so
                // Page_Load reloads the saved values.
                Response.Redirect(Request.Url.ToString(), false);
            }
        }
    }

    protected void ButtonSaveSoundDevice_Click(object sender, EventArgs e)
    {
        if (LiteralError.Text == "")
        {
            // The selected index is saved as text under the server's IP address. If nothing is
            // selected the index is -1, and "-1" is what gets stored.
            SettingsService.UpdateSoundDevice(Functions.GetServerIP(), (ListBoxSoundDevice.SelectedIndex).ToString(CultureInfo.CurrentCulture));
        }
    }


    protected void ConfigTabCommon_OnFastButtonTestClick(int btnId)
    {
        if (LiteralError.Text == "")
        {
            // Id 0 saves the port, id 1 only puts the default port in the text box, and any other
            // id does nothing.
            switch (btnId)
            {
                case 0:
                    int port = 0;
                    Int32.TryParse(TextBoxPort.Text, out port);
                    if (port == 0)
                        Response.Write(String.Format(CultureInfo.CurrentCulture, "alert('{0}');", GetGlobalResourceObject("Resource", "EC_TEM_VALUE_NOT_POSSIBLE")));
                    else
                    {
                        SettingsService.UpdateMediaTubePort(TextBoxPort.Text);
                        Response.Redirect(Request.Url.ToString(), false);
                    }

                    break;
                case 1:
                    // Only the text box changes; nothing is stored until the port is saved.
                    TextBoxPort.Text = "33000";
                    break;
            }
        }
    }
}
