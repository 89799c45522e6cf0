using System;
using System.IO;
using System.Web;
using System.Web.UI;

public partial class Panels_Computer_Assistants_SetDirector_ConfigDirector : Visi2PageBase
{
	private String routerPath;
    InterfacesAndClasses.HouseBaseAccess hba;

    protected void Page_Init(Object sender, EventArgs e)
    {
        // Event handler für Buttons in der Steuerzeile neben den Seitenreitern
        ((MasterPages_Config)Master).SaveClicked += new EventHandler(OnSaveClicked);

        if (!String.IsNullOrEmpty(Request.QueryString[InterfacesAndClasses.resources.SetDirectorResources.SetDirectorPath]))
        {
            routerPath = Visi2Helper.UrlDecode(Request.QueryString[InterfacesAndClasses.resources.SetDirectorResources.SetDirectorPathEncoded]);
        }

        string outFolder = System.IO.Path.Combine(Visi2Helper.HouseBasePath, InterfacesAndClasses.resources.SetDirectorResources.HKBe_Mike2, InterfacesAndClasses.resources.SetDirectorResources.TypeOut);
        string entryFolder = System.IO.Path.Combine(outFolder, routerPath);
        // Combine returns routerPath unchanged when it is rooted, and ".." segments can climb out
        // of outFolder, so the check below runs on the resolved path before any storage access.
        if (!IsWithinFolder(entryFolder, outFolder))
        {
            throw new HttpException(400, "Bad Request");
        }

        // Every tab and the custom parameters row share this one access object, so they all read
        // and write the same entry folder.
        hba = new InterfacesAndClasses.HouseBaseAccess(entryFolder);

        ConfigRowCustomParameters.HouseBaseAccess = hba;

        ConfigTabCustomParameters.Title = InterfacesAndClasses.resources.SetDirectorResources.CustomParameters + HouseBaseHelper.GetDescriptionOrEntryName(hba);
        ConfigTabCommon.Hba = hba;
        ConfigTabVisu.Hba = hba;
        ConfigTabPrg.Hba = hba;
        ConfigTabInterface.Hba = hba;
        ConfigTabFunctionDesc.Hba = hba;

        ConfigTabDiretor.Title = InterfacesAndClasses.resources.SetDirectorResources.Director + HouseBaseHelper.GetDescriptionOrEntryName(hba);

		TextBoxShortDesc.Text                    = hba.ReadText(InterfacesAndClasses.resources.SetDirectorResources.HD_ShortDesc, String.Empty);

		DirectorValue.Caption					= hba.ReadText     (InterfacesAndClasses.resources.SetDirectorResources.HD_Val_Caption, String.Empty);
        DirectorValue.SlowSteps                 = hba.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Val_SlowSteps, 0.1f);
        DirectorValue.FastSteps                 = hba.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Val_FastSteps, 1.0f);
        DirectorValue.Unit                      = hba.ReadText     (InterfacesAndClasses.resources.SetDirectorResources.HD_Val_Unit, String.Empty);
                       
		float minValue                          = hba.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Min_Value, 0f);
		float maxValue                          = hba.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Max_Value, 999f);
		float globalMinValue					= hba.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Val_MinValue, 0f);
		float globalMaxValue                    = hba.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Val_MaxValue, 999f);
        float globalCurrentValue                = hba.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Val_Value, 0);

		//Falls eine Grenze falsch ist, wird sie auf den Standardwert gesetzt
		if (globalMinValue < minValue || globalMinValue > maxValue)
			globalMinValue = minValue;
		DirectorValue.MinValue = globalMinValue;

		// A maximum above the limit or below the minimum falls back to the limit. Example: limits
		// 0..100, minimum 20 and stored maximum 10 give a maximum of 100.
		if (globalMaxValue > maxValue || globalMaxValue < globalMinValue)
			globalMaxValue = maxValue;
		DirectorValue.MaxValue = globalMaxValue;
		
		//Gültigkeitsprüfung des aktuellen Werts. Wenn nicht gültig: automatisch kappen
		if (globalCurrentValue < globalMinValue)
			globalCurrentValue = globalMinValue;
		if (globalCurrentValue > globalMaxValue)
			globalCurrentValue = globalMaxValue;

		// Concatenating with an empty string formats the float in the culture of the current
		// thread.
		DirectorValue.Value = String.Empty + globalCurrentValue;


        // The presets button is hidden without the StatDirector right. Its click handler itself
        // does not check the right.
        if (!SecurityHelper.HasRight(InterfacesAndClasses.resources.SetDirectorResources.StatDirector, null))
        {
            ButtonPresets.Visible = false;
        }

        TextBoxUnit.Text = hba.ReadText(InterfacesAndClasses.resources.SetDirectorResources.HD_Unit, String.Empty);

        // These rows are shown only when the key exists in storage. On save, the Visible flag
        // decides whether the key is written, so keys that were never present are not created.
        if (!hba.ExistsText(InterfacesAndClasses.resources.SetDirectorResources.HD_DataType))
        {
            ConfigRowEISDataType.Visible = false;
        }
        else
        {
            // The stored value is selected, or added to the list first if it is not one of the
            // list's options, so unknown values survive a save.
            Visi2Helper.ListBoxSelectOrInsertValue(ListBoxEISDataType, hba.ReadText(InterfacesAndClasses.resources.SetDirectorResources.HD_DataType, String.Empty));
        }
        
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxValueFormat, hba.ReadText(InterfacesAndClasses.resources.SetDirectorResources.HD_Format, InterfacesAndClasses.resources.SetDirectorResources.StandardConfigDirectorTextDecimalMarker));

        FloatMinValue.FloatValue = hba.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Min_Value, 0.0f);
        FloatMaxValue.FloatValue = hba.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Max_Value, 999.0f);

        FloatFastSteps.FloatValue = hba.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_FastSteps, 1.0f);
        FloatSlowSteps.FloatValue = hba.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_SlowSteps, 0.1f);

        if (!hba.ExistsText(InterfacesAndClasses.resources.SetDirectorResources.HD_PrgInput))
        {
            ConfigRowRuleInput.Visible = false;
        }
        else
        {
            PrgRuleInput.Program = hba.ReadText(InterfacesAndClasses.resources.SetDirectorResources.HD_PrgInput, String.Empty);
        }

        if (!hba.ExistsText(InterfacesAndClasses.resources.SetDirectorResources.HD_PrgOutput))
        {
            ConfigRowRuleOutput.Visible = false;
        }
        else
        {
            PrgRuleOutput.Program = hba.ReadText(InterfacesAndClasses.resources.SetDirectorResources.HD_PrgOutput, String.Empty);
        }
        
        // GRAFIKEN
        PrepareGraphicsTab();
	}

    private static bool IsWithinFolder(string path, string baseFolder)
    {
        char[] separators = new char[] { Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar };
        // Both sides get exactly one trailing separator, so a sibling folder such as "Out2" never
        // passes as inside "Out". The folder itself also passes, e.g. an empty routerPath.
        string fullBase = Path.GetFullPath(baseFolder).TrimEnd(separators) + Path.DirectorySeparatorChar;
        string fullPath = Path.GetFullPath(path).TrimEnd(separators) + Path.DirectorySeparatorChar;
        // The comparison ignores case, so "C:\Data\Out\x\" starts with "c:\data\out\". A path that
        // cannot be resolved makes GetFullPath throw rather than return false.
        return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }

    private void PrepareGraphicsTab()
    {
        this.ConfigTabGraphics.Title = InterfacesAndClasses.resources.SetDirectorResources.ConfigTitleTabGraphics + HouseBaseHelper.GetDescriptionOrEntryName(hba);
        // The tab starts hidden and is shown only once at least one matching graphic is found. It
        // also stays hidden when the folder is missing.
        this.ConfigTabGraphics.Visible = false;

        if (!Directory.Exists(Path.Combine(hba.HauseBasePath, InterfacesAndClasses.resources.SetDirectorResources.SubDir)))
        {
            return;
        }

        foreach (string fileName in Directory.GetFiles(Path.Combine(hba.HauseBasePath, InterfacesAndClasses.resources.SetDirectorResources.SubDir)))
        {
            // The extension check lowercases only the file name, so the resource value has to be
            // lowercase to match.
            if (fileName.ToLower().EndsWith(InterfacesAndClasses.resources.SetDirectorResources.GifTypeExtension))
            {
                // min. 1 Grafik ist nun vorhanden
                this.ConfigTabGraphics.Visible = true;

                // neues ConfigRowControl erstellen und anzeigen
                UserControls_Config_ConfigRowControl objCMGRC = (UserControls_Config_ConfigRowControl)LoadControl(InterfacesAndClasses.CodeBehindFunctions.CONTROLSPATH_CONFIG + "/ConfigRowControl.ascx");

                // This drops the first three characters of the file name without extension. A name
                // shorter than that makes Substring throw.
                objCMGRC.Title = Path.GetFileNameWithoutExtension(fileName).Substring(3);

                System.Web.UI.WebControls.Image objImage = new System.Web.UI.WebControls.Image();
                // The full server path is URL-encoded into the handler query, and the handler call
                // strings enclose it.
                objImage.ImageUrl = InterfacesAndClasses.resources.SetDirectorResources.GifHandlerCall + Visi2Helper.UrlEncode(fileName) + InterfacesAndClasses.resources.SetDirectorResources.GifHandlerCallEnd;
                objImage.AlternateText = objCMGRC.Title;
                // The image is placed into the row's named placeholder. This assumes
                // ConfigRowControl.ascx contains a control with that ID, otherwise FindControl
                // yields null.
                objCMGRC.FindControl(InterfacesAndClasses.resources.SetDirectorResources.PlaceHolderCMControl).Controls.Add(objImage);

                PlaceHolderGraphics.Controls.Add(objCMGRC);
            }
        }
    }

    #region Save Data
    /// <summary>
    /// The tabs save first, then this page's fields. The limits must be written before the current
    /// value is clamped and before ValidateGlobalValues runs.
    /// </summary>
    private void OnSaveClicked(Object sender, EventArgs e)
    {
        ConfigTabCommon.Save();
        ConfigTabVisu.Save();
        ConfigTabPrg.Save();
        ConfigTabInterface.Save();
        ConfigTabFunctionDesc.Save();        

        hba.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_ShortDesc, TextBoxShortDesc.Text);

        hba.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_Unit, TextBoxUnit.Text);

        if (ConfigRowEISDataType.Visible)
        {
            hba.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_DataType, ListBoxEISDataType.SelectedValue);
        }

        // This compares against the stored format before it is overwritten on the next line. A
        // stored format that is missing counts as FormatAuto, so choosing FormatAuto then writes
        // no HD_NbrTotal.
        bool changeMaxValue = !hba.ReadText(InterfacesAndClasses.resources.SetDirectorResources.HD_Format, InterfacesAndClasses.resources.SetDirectorResources.FormatAuto).Equals(ListBoxValueFormat.SelectedValue);
        hba.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_Format, ListBoxValueFormat.SelectedValue);
        if (changeMaxValue)
        {
            ChangeMaxNbrTotalWithFormat(ListBoxValueFormat.SelectedValue);
        }

        hba.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_Min_Value, String.Empty + FloatMinValue.FloatValue);
        // The maximum is raised to the minimum before it is saved, so the stored range is never
        // inverted. Example: a minimum of 10 and a maximum of 5 store 10..10.
        if (FloatMaxValue.FloatValue < FloatMinValue.FloatValue)
        {
            FloatMaxValue.FloatValue = FloatMinValue.FloatValue;
        }
        hba.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_Max_Value, String.Empty + FloatMaxValue.FloatValue);

        // The value is parsed in the culture of the current thread, the same culture the load path
        // used to write it. The clamp below uses the limits just saved, not the load-time bounds.
        float maximumValue = float.Parse(DirectorValue.Value);
        if (maximumValue < FloatMinValue.FloatValue)
        {
            maximumValue = FloatMinValue.FloatValue;
        }
        else if (maximumValue > FloatMaxValue.FloatValue)
        {
            maximumValue = FloatMaxValue.FloatValue;
        }
        hba.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_Val_Value, String.Empty + maximumValue);

        // bei etwaigen Versionsunterschieden können bereits vorhandene Parameter ungültige Werte aufweisen
        ValidateGlobalValues();

        hba.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_FastSteps, String.Empty + FloatFastSteps.FloatValue);

        hba.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_SlowSteps, String.Empty + FloatSlowSteps.FloatValue);

        // Regeln aktualisieren, wenn vorhanden
        if (ConfigRowRuleInput.Visible)
        {
            hba.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_PrgInput, PrgRuleInput.Program);
        }
        // Regeln aktualisieren, wenn vorhanden
        if (ConfigRowRuleOutput.Visible)
        {
            hba.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_PrgOutput, PrgRuleOutput.Program);
        }

        ConfigRowCustomParameters.Save();
    }

    /// <summary>
    /// This reads every folder under TypeDirector, pulls each stored minimum, maximum and current
    /// value into the saved limits, and writes back only the fields that change. If any field
    /// changed, the browser gets one message.
    /// </summary>
    private void ValidateGlobalValues()
    {
        float globalMinValue = hba.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Min_Value, 0f);
        float globalMaxValue = hba.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Max_Value, 999);
        bool globalValueChanged = false;

        InterfacesAndClasses.HouseBaseAccess coDir;
        // alle Einstellwerte laden
        foreach (String folder in Directory.GetDirectories(Path.Combine(hba.HauseBasePath, InterfacesAndClasses.resources.SetDirectorResources.TypeDirector)))
        {
            coDir = new InterfacesAndClasses.HouseBaseAccess(folder);
            float minValue = coDir.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Min_Value, 0f);
            // Here a missing maximum reads as 0, not 999, so a folder without one is reset to the
            // limit maximum by the check below.
            float maxValue = coDir.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Max_Value, 0f);
            float currentValue = coDir.ReadFloatText(InterfacesAndClasses.resources.SetDirectorResources.HD_Val_Value, 0f);

            // The same order applies as on load: the minimum first, then the maximum against the
            // corrected minimum, then the current value against both.
            if (minValue < globalMinValue || minValue > globalMaxValue)
            {
                globalValueChanged = true;
                minValue = globalMinValue;
                coDir.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_Min_Value, String.Empty + minValue);
            }
            if (maxValue > globalMaxValue || maxValue < minValue)
            {
                globalValueChanged = true;
                maxValue = globalMaxValue;
                coDir.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_Max_Value, String.Empty + maxValue);
            }
            if (currentValue < minValue)
            {
                globalValueChanged = true;
                currentValue = minValue;
                coDir.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_Val_Value, String.Empty + currentValue);
            }
            if (currentValue > maxValue)
            {
                globalValueChanged = true;
                currentValue = maxValue;
                coDir.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_Val_Value, String.Empty + currentValue);
            }
        }

        if (globalValueChanged)
        {
            ScriptManager.RegisterStartupScript(this.Page, this.GetType(), InterfacesAndClasses.resources.SetDirectorResources.unzulFGSw,
                InterfacesAndClasses.resources.SetDirectorResources.unzulFGSwMessage, true);
        }
    }

    private void ChangeMaxNbrTotalWithFormat(String format)
    {
        // A null or empty selection is treated as FormatAuto, so Replace never runs on null.
        if (String.IsNullOrEmpty(format))
        {
            format = InterfacesAndClasses.resources.SetDirectorResources.FormatAuto;
        }
        format = format.Replace(InterfacesAndClasses.resources.SetDirectorResources.common, String.Empty);
        format = format.Replace(InterfacesAndClasses.resources.SetDirectorResources.space, String.Empty);
        // The size grows by 10 for each character of the format after the configured separators
        // are removed. Example: a remaining format of 4 characters gives 30 + 40 = 70, and an
        // empty one gives 30.
        int nbrTotal =  30 + 10 * format.Length;

        hba.WriteText(InterfacesAndClasses.resources.SetDirectorResources.HD_NbrTotal, nbrTotal.ToString());
    }
    #endregion

    protected void ButtonPresetsClicked(Object sender, EventArgs e)
    {
        string funktion = InterfacesAndClasses.resources.SetDirectorResources.ShowVotingSetDotAssistent;
        // The entry name and the current absolute URL are encoded so they can pass as query values
        // in the assistant call.
        funktion += InterfacesAndClasses.resources.SetDirectorResources.ShowVotingSetPresetsPath + Visi2Helper.UrlEncode(hba.EntryName);
        funktion += InterfacesAndClasses.resources.SetDirectorResources.ShowVotingSetPresetsReturnUrl + Visi2Helper.UrlEncode(Request.Url.AbsoluteUri);
        // An empty key registers this script under the same key on every click.
        System.Web.UI.ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "", InterfacesAndClasses.resources.SetDirectorResources.UIManagerWindowScript + funktion + InterfacesAndClasses.resources.SetDirectorResources.ClosingBracket, true);
    }
}
