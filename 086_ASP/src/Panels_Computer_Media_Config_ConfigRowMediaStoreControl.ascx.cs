/*
 * Edits the media store settings of one entry, reading and writing them through an
 * InterfacesAndClasses.HouseBaseAccess. The host must assign HouseBase before Init and UpdatePanel
 * before the delete button is clicked. Page_Init fills the controls from stored values, and
 * Page_Load sets titles and the last-index text. SaveMediaStore, called by the host, writes the
 * edited values back and deletes any numeric setting that falls outside its range. IsMediaClient,
 * decided from EntryName, switches the file-path key and some layout.
 */
using ASP;
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.SessionState;
using System.Web.Security;
using System.Web.Profile;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using App.Protection;

public class Panels_Computer_Media_Config_ConfigRowMediaStoreControl : System.Web.UI.UserControl {
	
	#region Private
	
	/// <summary>
	/// _hba is the backing field for HouseBase. Nearly every method dereferences it, so it must be
	/// set before Init.
	/// </summary>
	private InterfacesAndClasses.HouseBaseAccess _hba;
	/// <summary>
	/// _updatePanel is the backing field for UpdatePanel, whose ClientID goes into the script that
	/// the delete handler registers.
	/// </summary>
	private System.Web.UI.UpdatePanel _updatePanel;
	
    /// <summary>
    /// Control declaration.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxFilePath;
    
    /// <summary>
    /// Control declaration.
    /// </summary>
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowFilePath;
    
    /// <summary>
    /// Control declaration.
    /// </summary>
    protected global::System.Web.UI.WebControls.Literal LiteralLastIndexDone;
    
    /// <summary>
    /// Control declaration.
    /// </summary>
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolAutoScan;
    
    /// <summary>
    /// Control declaration.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxScanWaitAfterChangeInMin;
    
    /// <summary>
    /// Control declaration.
    /// </summary>
    protected global::ASP.usercontrols_config_boolcontrol_ascx BoolDailyIndexEnabled;
    
    /// <summary>
    /// Control declaration.
    /// </summary>
    protected global::System.Web.UI.WebControls.TextBox TextBoxDailyIndexHour;
    
    /// <summary>
    /// Control declaration.
    /// </summary>
    protected global::ASP.usercontrols_config_configsubrowcontrol_ascx ConfigSubRowDailyIndexHour;
    
    /// <summary>
    /// Control declaration.
    /// </summary>
    protected global::ASP.usercontrols_button_ascx ButtonDeleteMediaStore;
    
    /// <summary>
    /// Control declaration.
    /// </summary>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivDeleteIndex;
    
    /// <summary>
    /// Control declaration.
    /// </summary>
    protected global::ASP.usercontrols_config_configrowcontrol_ascx ConfigRowMediaStore;
	
	#endregion
	
    /// <summary>
    /// Page_Init.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
		// The values are loaded in Init, before postback data is applied. On a postback, the
		// user's edits then overwrite these stored values, and SaveMediaStore sees the edits.
		if(this.IsMediaClient())
        {
			ConfigSubRowFilePath.Title = RuntimeGuard.DecryptString(33598);
			TextBoxFilePath.Text = HouseBase.ReadText(RuntimeGuard.DecryptString(33620), string.Empty);
		}
        else
        {
			ConfigSubRowFilePath.Title = RuntimeGuard.DecryptString(33640);
			TextBoxFilePath.Text = HouseBase.ReadText(RuntimeGuard.DecryptString(33674), string.Empty);
		}
		BoolAutoScan.BoolValue			  = HouseBase.ReadBooleanText(RuntimeGuard.DecryptString(33704), RuntimeGuard.DecryptString(33724));
		TextBoxScanWaitAfterChangeInMin.Text = HouseBase.ReadText(RuntimeGuard.DecryptString(33736), RuntimeGuard.DecryptString(33788));
		BoolDailyIndexEnabled.BoolValue 	  = HouseBase.ReadBooleanText(RuntimeGuard.DecryptString(33796), RuntimeGuard.DecryptString(33834));
		TextBoxDailyIndexHour.Text           = HouseBase.ReadText(RuntimeGuard.DecryptString(33846), RuntimeGuard.DecryptString(33878));
	}

    /// <summary>
    /// Page_Load.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
		ConfigRowMediaStore.Title   = HouseBase.EntryName;
        if(this.IsMediaClient())
        {
		    ConfigRowMediaStore.Subtitle = RuntimeGuard.DecryptString(33884);
		}
		LiteralLastIndexDone.Text  = HouseBase.ReadText(RuntimeGuard.DecryptString(33908), string.Empty);
		// The suffix is appended only when a last-index value was read. An empty value leaves the
		// literal blank.
		if(!string.IsNullOrEmpty(LiteralLastIndexDone.Text))
        {
			LiteralLastIndexDone.Text += RuntimeGuard.DecryptString(33938) + HouseBase.ReadText(RuntimeGuard.DecryptString(33946), RuntimeGuard.DecryptString(33978)) + RuntimeGuard.DecryptString(33984);
		}
		// For a media client, the daily-hour subrow is marked as the last one and an attribute is
		// set on the delete block.
		if(this.IsMediaClient())
        {
            ConfigSubRowDailyIndexHour.IsLastSubRow = true;
		    DivDeleteIndex.Attributes[RuntimeGuard.DecryptString(34006)] = RuntimeGuard.DecryptString(34020);
		}
	}
	
   /// <summary>
   /// Save MediaStore configuration
   /// </summary>
	public void SaveMediaStore()
    {
    	// If the directory does not exist, the path is not saved and the box keeps the typed text.
    	// The remaining settings are still written.
    	if(System.IO.Directory.Exists(TextBoxFilePath.Text))
        {
    		// TrimEnd removes any run of trailing characters found in the decrypted set, so the
    		// stored path has none of them at its end.
    		var text = TextBoxFilePath.Text.TrimEnd(RuntimeGuard.DecryptString(34048).ToCharArray());
			string key = this.IsMediaClient() ? RuntimeGuard.DecryptString(34084) : RuntimeGuard.DecryptString(34054);
    		// The application-wide entry is cleared only when the stored path actually differs
    		// from the new one.
    		if (HouseBase.ReadText(key, string.Empty) !=text)
            {
                Application[RuntimeGuard.DecryptString(34104)] = null;
            }
    		HouseBase.WriteText(key, text);
    		TextBoxFilePath.Text = text;
    	}
  
	    HouseBase.WriteText(RuntimeGuard.DecryptString(34136), BoolAutoScan.BoolValue.ToString());
	    var i = 0;
	    // TryParse leaves i at 0 on failure. Thus "15" is written as "15", while "", "abc" and
	    // "-3" all delete the setting.
	    int.TryParse(TextBoxScanWaitAfterChangeInMin.Text, out i);
	    if(i>0)
	    {
	    	HouseBase.WriteText(RuntimeGuard.DecryptString(34156), i.ToString());
	    }else{
	    	HouseBase.DeleteText(RuntimeGuard.DecryptString(34208));	    	
	    }
	    
	    HouseBase.WriteText(RuntimeGuard.DecryptString(34260), BoolDailyIndexEnabled.BoolValue.ToString());
	    // i is reused and TryParse overwrites it, so a failed parse gives 0. "7" writes "7", ""
	    // writes "0", and "25" or "-1" delete the setting.
	    int.TryParse(TextBoxDailyIndexHour.Text, out i);
	    if(i>=0 && i<=24)
	    {
	    	HouseBase.WriteText(RuntimeGuard.DecryptString(34298), i.ToString());
	    }else{
	    	HouseBase.DeleteText(RuntimeGuard.DecryptString(34330));	    	
	    }

	}
	
    /// <summary>
    /// The InterfacesAndClasses.HouseBaseAccess for the entry.
    /// </summary>
	public InterfacesAndClasses.HouseBaseAccess HouseBase
	{
		get { return _hba; }
		set { _hba = value; }
	}

    /// <summary>
    /// The UpdatePanel that contains the control.
    /// </summary>
	public System.Web.UI.UpdatePanel UpdatePanel
	{
		get { return _updatePanel; }
		set { _updatePanel = value; }
	}
	
    /// <summary>
    /// Determines if the entry is a media client.
    /// </summary>
	private bool IsMediaClient()
    {
		// The check compares the lowercased EntryName for equality, so it throws if HouseBase or
		// EntryName is null.
		return HouseBase.EntryName.ToLower().Equals(RuntimeGuard.DecryptString(34362));
	}

   /// <summary>
   /// Delete indexmarkers for the entry 
   /// </summary>
	protected void ButtonDeleteMediaStoreClicked(object sender, EventArgs e)
    {
		if(System.IO.Directory.Exists(HouseBase.HauseBasePath))
        {
			// This removes the entry's whole HouseBase folder recursively.
			System.IO.Directory.Delete(HouseBase.HauseBasePath, true);
		}
		
		// A second HouseBaseAccess is opened at a fixed path under Visi2Helper.HouseBasePath only
		// to read a folder location.
		var hbaSource = new InterfacesAndClasses.HouseBaseAccess(System.IO.Path.Combine(Visi2Helper.HouseBasePath, RuntimeGuard.DecryptString(34376), RuntimeGuard.DecryptString(34396), RuntimeGuard.DecryptString(34426), RuntimeGuard.DecryptString(34452)));
		var hbaFolder = hbaSource.ReadText(RuntimeGuard.DecryptString(34466), string.Empty);
		
		// The file to delete is named from EntryName, so each entry removes only its own client
		// file.
		var hbaClient = System.IO.Path.Combine(hbaFolder, RuntimeGuard.DecryptString(34486), RuntimeGuard.DecryptString(34500), HouseBase.EntryName + RuntimeGuard.DecryptString(34514));
		if(System.IO.File.Exists(hbaClient))
			System.IO.File.Delete (hbaClient);
			
		// The script concatenates UpdatePanel.ClientID, so UpdatePanel must be assigned by the
		// host. The final true makes the script manager add the script tags.
		ScriptManager.RegisterStartupScript(this, typeof(string), RuntimeGuard.DecryptString(34540),
			RuntimeGuard.DecryptString(34572) + UpdatePanel.ClientID + RuntimeGuard.DecryptString(34604), true);
	}
}
