/*
 * Edits the director preset of one house entry: a lower and upper bound, a manual value and a
 * picture mode picked from seven icon buttons. The host assigns HouseAccess before Page_Init runs.
 * Page_Init then derives a second store for the picture-mode settings under that entry's base
 * path, clamps the stored values into the editors and, on the first request, presses the button
 * for the stored mode. Icon clicks leave at most one button pressed and copy its mode into a
 * hidden field, and Save clamps the edited values again before writing them. The preset button
 * saves, runs the director preset script and raises SetPresetClicked, and the delete button
 * removes the entry's directory.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.Security;
using System.IO;
using InterfacesAndClasses;

public class Panels_Computer_Assistants_SetDirector_ConfigTabPresetControl : System.Web.UI.UserControl
{
    protected UserControls_Config_DirectorControl DirectorValue;
    protected UserControls_Config_ConfigRowControl ConfigRowValue;
    protected System.Web.UI.WebControls.HiddenField HiddenFieldPictureMode;
    protected UserControls_Button ButtonIconFerien;
    protected UserControls_Button ButtonIconKochen;
    protected UserControls_Button ButtonIconKomfort;
    protected UserControls_Button ButtonIconKomfortPlus;
    protected UserControls_Button ButtonIconNacht;
    protected UserControls_Button ButtonIconParty;
    protected UserControls_Button ButtonIconTag;
    protected UserControls_Config_FloatControl FloatMinValue;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowMinValue;
    protected UserControls_Config_FloatControl FloatMaxValue;
    protected UserControls_Config_ConfigSubRowControl ConfigSubRowMaxValue;
    protected UserControls_Config_ConfigRowControl ConfigRowMinMaxValue;
    protected UserControls_Button ButtonSetPreset;
    protected UserControls_Config_ConfigRowControl ConfigRowSetPreset;
    protected UserControls_Button ButtonDeletePreset;
    protected UserControls_Config_ConfigRowControl ConfigRowDeletePreset;
    protected UserControls_Config_ConfigTabControl ConfigTab;

    /// <summary>
    /// Store of the entry being edited, supplied through HouseAccess; Page_Init dereferences it, so
    /// it has to be set before initialisation.
    /// </summary>
    HouseBaseAccess m_hba;
    /// <summary>
    /// Store for the shared picture-mode settings (outer bounds, unit, step sizes, Type,
    /// DirectorSt); it is created in Page_Init and is null before then.
    /// </summary>
    HouseBaseAccess m_pictureConfigHba;

    protected void Page_Init(object sender, System.EventArgs e)
    {
        // Built from m_hba's base path, so HouseAccess must already be assigned or this line
        // throws.
        m_pictureConfigHba = new InterfacesAndClasses.HouseBaseAccess(System.IO.Path.Combine(m_hba.HauseBasePath, "WohnräumePictureModeDaten", "WohnräumePictureMode"));

        // Main tab config
        ConfigTab.Tab = HouseAccess.EntryName;
        ConfigTab.Title = "Direktorconfig tab preset content for: " + HouseAccess.EntryName;
        // When this entry is the one named by the picture config's Type, the tab key ends in Main
        // and the title is extended.
        if (MusicConfigType)
        {
            ConfigTab.Tab += "Main";
            ConfigTab.Title += "in main content";
        }

        // read values
        float floatMinValue = m_pictureConfigHba.ReadFloatText("MinValue", 0);
        // Outer bounds default to 0 and 999 when not stored; the preset bounds below use the same
        // defaults.
        float floatMaxValue = m_pictureConfigHba.ReadFloatText("MaxValue", 999);
        float presetMinValue = m_hba.ReadFloatText("DirectorMinValue", 0);
        float presetMaxValue = m_hba.ReadFloatText("DirectorMaxValue", 999);
        float value = m_hba.ReadFloatText("DirectorHandEinstellung", 0);

        // check values
        if(presetMinValue < floatMinValue || presetMinValue > floatMaxValue)
        {
            presetMinValue = floatMinValue;
        }
        if (presetMaxValue > floatMaxValue || presetMaxValue < presetMinValue)
        {
            presetMaxValue = floatMaxValue;
        }
        if (value < presetMinValue)
        {
            value = presetMinValue;
        }
        if (value > presetMaxValue)
        {
            value = presetMaxValue;
        }

        // fill values
        FloatMinValue.FloatValue = presetMinValue;
        FloatMinValue.Unit = m_pictureConfigHba.ReadText("Unit", String.Empty);
        // Subtitles show the outer picture-config limits, which Save enforces, not the preset
        // values.
        ConfigSubRowMinValue.Subtitle = "Abzuglicher Einstellwert (Min: " + floatMinValue + " " + FloatMinValue.Unit + ")";

        FloatMaxValue.FloatValue = presetMaxValue;
        FloatMaxValue.Unit = m_pictureConfigHba.ReadText("Unit", String.Empty);
        ConfigSubRowMaxValue.Subtitle = "Zusätzlicher Einstellwert (Max: " + floatMaxValue + " " + FloatMaxValue.Unit + ")";

        DirectorValue.Caption = m_hba.EntryName;
        DirectorValue.SlowSteps = m_pictureConfigHba.ReadFloatText("SlowSteps", 0.1f);
        DirectorValue.FastSteps = m_pictureConfigHba.ReadFloatText("FastSteps", 1f);
        DirectorValue.Unit = m_pictureConfigHba.ReadText("Unit", String.Empty);
        // The value editor's range is the clamped preset bounds, not the outer limits.
        DirectorValue.MinValue = FloatMinValue.FloatValue;
        DirectorValue.MaxValue = FloatMaxValue.FloatValue;
        // Converted to text with the current culture; Save parses it back with float.Parse under
        // the same culture.
        DirectorValue.Value = value + String.Empty;

        // initial PictureMode
        // but do not get initial value of button from configuration if ist's an PostBack
        if (!IsPostBack)
        {
            string pictureMode = m_hba.ReadText("PictureMode", String.Empty);

            HiddenFieldPictureMode.Value = pictureMode;
            object buttonPressed = null;

            // Matching ignores case and surrounding spaces, and both komfort+ and komfortplus
            // select the KomfortPlus button; an empty or unknown mode leaves buttonPressed null.
            switch (pictureMode.Trim().ToLower())
            {
                case "ferien":
                    buttonPressed = ButtonIconFerien;
                    break;

                case "kochen":
                    buttonPressed = ButtonIconKochen;
                    break;

                case "komfort":
                    buttonPressed = ButtonIconKomfort;
                    break;

                case "komfort+":
                case "komfortplus":
                    buttonPressed = ButtonIconKomfortPlus;
                    break;

                case "nacht":
                    buttonPressed = ButtonIconNacht;
                    break;

                case "party":
                    buttonPressed = ButtonIconParty;
                    break;

                case "tag":
                    buttonPressed = ButtonIconTag;
                    break;
            }



            // ButtonPressed rewrites the hidden field with the canonical name, so a stored
            // komfortplus becomes Komfort+ and an unknown mode becomes empty with no button
            // pressed.
            ButtonPressed(buttonPressed);
        }

        // Without the DeleteKontrolleur right, the whole delete row is removed from its parent's
        // control tree and is not rendered.
        if (!SecurityHelper.HasRight("DeleteKontrolleur", (string)null))
        {
            // hide button when no rights available
            ConfigRowDeletePreset.Parent.Controls.Remove(ConfigRowDeletePreset);
        }
    }

    protected void Page_Load(object sender, System.EventArgs e)
    {
    }

    /// <summary>
    /// True when the picture config's Type text equals this entry's name after both are lowercased.
    /// </summary>
    bool MusicConfigType
    {
        get
        {
            return (m_pictureConfigHba.ReadText("Type", String.Empty).ToLower() == m_hba.EntryName.ToLower());
        }
    }

    /// <summary>
    /// The setter only stores the reference; it does not rebuild m_pictureConfigHba, which
    /// Page_Init derives from it.
    /// </summary>
    public InterfacesAndClasses.HouseBaseAccess HouseAccess
    {
        get
        {
            return m_hba;
        }
        set
        {
            m_hba = value;
  
        }
    }

    public void Save()
    {
        // Without the SaveKontrolleur right for this entry, nothing is written and no message is
        // shown.
        if (!SecurityHelper.HasRight("SaveKontrolleur", HouseAccess.EntryName))
        {
            return;
        }

        // correct minimum value
        float minValue = m_pictureConfigHba.ReadFloatText("MinValue", 0);
        float maxValue = m_pictureConfigHba.ReadFloatText("MaxValue", 999);

        float presetMinValue = FloatMinValue.FloatValue;
        if (presetMinValue < minValue || presetMinValue > maxValue)
        {
            presetMinValue = minValue;
        }
        m_hba.WriteText("DirectorMinValue", presetMinValue + String.Empty);

        // correct maximum value
        float presetMaxValue = FloatMaxValue.FloatValue;
        if (presetMaxValue > maxValue || presetMaxValue < presetMinValue)
        {
            presetMaxValue = maxValue;
        }
        m_hba.WriteText("DirectorMaxValue", presetMaxValue + String.Empty);

        // correct value
        float stValue = float.Parse(DirectorValue.Value);
        
        // Example: with preset bounds 10 to 20, an entered 25 is stored as 20 and an entered 4 is
        // stored as 10.
        if (stValue < presetMinValue)
        {
            stValue = presetMinValue;
        } else if(stValue > presetMaxValue)
        {
            stValue =  presetMaxValue;
        }

        // write preset, do not modify anything in main configuration
        m_hba.WriteText("DirectorHandEinstellung", stValue + String.Empty);
        m_hba.WriteText("PictureMode", HiddenFieldPictureMode.Value);
        // Every completed save clears PersistentError for the entry.
        m_hba.WriteText("PersistentError", String.Empty);

        // write the main configuration - only if this control is the Music one
        // stValue if valid yet, Max-Value-Validation must be done again if the main is applied here
        if (MusicConfigType)
        {
            // DirectorSt defaults to the value just saved when it is absent, and is then fitted
            // into the new preset bounds, since narrowed bounds can leave an older stored value
            // outside them.
            float mStValue = m_pictureConfigHba.ReadFloatText("DirectorSt", stValue);

            // The preset script runs before the adjusted DirectorSt is written back.
            Visi2Helper.ScriptRunner.SetDirectorPreset(m_hba.EntryName);

            if (mStValue < presetMinValue)
            {
                mStValue = presetMinValue;
            }
            else if (mStValue > presetMaxValue)
            {
                mStValue = presetMaxValue;
            }

            m_pictureConfigHba.WriteText("DirectorSt", mStValue + String.Empty);
        }

    }

    protected void ButtonDeletePresetClicked(object sender, System.EventArgs e)
    {
        try
        {
            // the contents of this config tab will be deleted too
            System.IO.Directory.Delete(m_hba.HauseBasePath, true);

            // delete the main config too if there is no preset context anymore
            if (System.IO.Directory.Exists(m_pictureConfigHba.HauseBasePath) && !System.IO.Directory.GetDirectories(Path.Combine(m_pictureConfigHba.HauseBasePath, "Kontrolleur")).Any())
            {
                if (m_pictureConfigHba.ExistsText("DirectorMinValue"))
                {
                    m_pictureConfigHba.DeleteText("DirectorMinValue");
                }
                if (m_pictureConfigHba.ExistsText("DirectorMaxValue"))
                {
                    m_pictureConfigHba.DeleteText("DirectorMaxValue");
                }
                if (m_pictureConfigHba.ExistsText("DirectorSt"))
                {
                    m_pictureConfigHba.DeleteText("DirectorSt");
                }
            }

            // reload
            Response.Redirect(this.Request.RawUrl);
        }
        catch
        {
            // Any exception in the block only produces a browser alert; whatever was already
            // deleted stays deleted.
            ScriptManager.RegisterStartupScript(this.Page, this.GetType(), "alert", "alert('Die Einstellung konnte nicht gelöscht werden');", true);
        }
    }

    protected void ButtonSetPresetClicked(object sender, System.EventArgs e)
    {
        // Save returns early when the save right is missing, but the preset script still runs and
        // SetPresetClicked is still raised.
        Save();

        Visi2Helper.ScriptRunner.SetDirectorPreset(m_hba.EntryName);

        // Subscribers receive the preset button's own sender and event args.
        if (m_eventSetPreset != null)
            m_eventSetPreset(sender, e);
    }

    private event System.EventHandler m_eventSetPreset;
    /// <summary>
    /// Handlers are combined into the private delegate field that ButtonSetPresetClicked invokes.
    /// </summary>
    public event System.EventHandler SetPresetClicked
    {
        add
        {
            m_eventSetPreset = (System.EventHandler)System.Delegate.Combine(m_eventSetPreset, value);
        }
        remove
        {
            m_eventSetPreset = (System.EventHandler)System.Delegate.Remove(m_eventSetPreset, value);
        }
    }

    protected void ButtonIconClicked(object sender, System.EventArgs e)
    {
        // The sender is a control inside an icon button, and its Parent is the UserControls_Button
        // that ButtonPressed compares with the fields by reference.
        object sg = ((Control)sender).Parent;

        ButtonPressed(sg);
    }

    /// <summary>
    /// Sets each of the seven buttons' Pressed to whether it is the same object as e, so at most
    /// one stays pressed and null clears them all.
    /// </summary>
    private void ButtonPressed(object e)
    {
        //Reset all Buttons
        ((UserControls_Button)ButtonIconFerien).Pressed = e == ButtonIconFerien ? true : false;
        ((UserControls_Button)ButtonIconKochen).Pressed = e == ButtonIconKochen ? true : false;
        ((UserControls_Button)ButtonIconKomfort).Pressed = e == ButtonIconKomfort ? true : false;
        ((UserControls_Button)ButtonIconKomfortPlus).Pressed = e == ButtonIconKomfortPlus ? true : false;
        ((UserControls_Button)ButtonIconNacht).Pressed = e == ButtonIconNacht ? true : false;
        ((UserControls_Button)ButtonIconParty).Pressed = e == ButtonIconParty ? true : false;
        ((UserControls_Button)ButtonIconTag).Pressed = e == ButtonIconTag ? true : false;

        // The pressed button's mode name, or empty when none is pressed, goes into the hidden
        // field, which Save writes as PictureMode.
        string pictureMode = String.Empty;

        if (((UserControls_Button)ButtonIconFerien).Pressed)
        {
            pictureMode = "Ferien";
        }
        else if (((UserControls_Button)ButtonIconKochen).Pressed)
        {
            pictureMode = "Kochen";
        }
        else if (((UserControls_Button)ButtonIconKomfort).Pressed)
        {
            pictureMode = "Komfort";
        }
        else if (((UserControls_Button)ButtonIconKomfortPlus).Pressed)
        {
            pictureMode = "Komfort+";
        }
        else if (((UserControls_Button)ButtonIconNacht).Pressed)
        {
            pictureMode = "Nacht";
        }
        else if (((UserControls_Button)ButtonIconParty).Pressed)
        {
            pictureMode = "Party";
        }
        else if (((UserControls_Button)ButtonIconTag).Pressed)
        {
            pictureMode = "Tag";
        }

        HiddenFieldPictureMode.Value = pictureMode;
    }
}
