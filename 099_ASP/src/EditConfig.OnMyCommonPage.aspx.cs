/*
 * Saves the settings of one video source from this page. SaveConfig checks the typed name and
 * rejects it if a live source already uses it. It then creates the section and stores the allowed
 * and forbidden lists and the description. For a new source it also copies includes and excludes,
 * then saves and turns the ads field into TV states. ToStates re-parses the stored ads and states
 * of the matching section, and OnSaved closes the page.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

using InterfacesAndClasses2;
using HouseBaseData;
using PanelBaseData;
using UserControls;
using Devices.Video;
using Configuration;

public partial class Panels_Computer_Video_EditConfig : MyCommonPage
{
    protected void OnSaved()
    {
        CloseCurrent("ref=VIDEO");
    }

    private void SaveConfig()
    {
        string source = TextBoxNewSourceName.Text.Trim();
        // An invalid name shows a message and nothing is written.
        if(Source.Invalid(source))
        {
            Show(Resources.Resource.INVALID_NAME);
            return;
        }

        // Only sources with a live source object are compared, so a name held only by a non-live
        // source is accepted.
        foreach(var s in Video.GetSources())
            if(s.source?.Live == true && source.Eq(s.od["source.Name"]))
            {
                Show(Resources.Resource.INVALID_NAME);
                return;
            }
                
        // The section must exist before values are set on it.
        Video.Config.GetCreateSection(source);

        // Each non-empty line of the text box becomes one entry; carriage returns from
        // Windows line ends are treated as separators too.
        string[] allowed = TextBoxAllowedMMIs.Text.Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries);
        Video.Config.SetValues(source, new MTV(VIDEO.ALLOWED_MMIS, allowed));

        string[] forbidden = TextBoxForbiddenMMIs.Text.Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries);
        Video.Config.SetValues(source, new MTV(VIDEO.FORBIDDEN_MMIS, forbidden));

        string description = TextBoxDescription.Text.Unisex().Trim();
        // An empty description is stored as null.
        Video.Config.SetValue(source, VIDEO.DESCRIPTION, description == "" ? null : description);

        // Copy includes and excludes.
        if(ButtonNew.Clicked)
        {
            // These defaults are the section's own values, so with the first entry selected the
            // lists are written back unchanged.
            IEnumerable<string> excludes = Video.Config.GetValues(source, VIDEO.EXCLUDES);
            IEnumerable<string> includes = Video.Config.GetValues(source, VIDEO.INCLUDES);
            if(ListBoxSources.SelectedIndex != 0) // Not "Not in use".
            {
                excludes = Video.Config.GetValues(ListBoxSources.SelectedValue, VIDEO.EXCLUDES);
                includes = Video.Config.GetValues(ListBoxSources.SelectedValue, VIDEO.INCLUDES);
            }
            Video.Config.SetValues(source, new MTV(VIDEO.EXCLUDES, excludes));
            Video.Config.SetValues(source, new MTV(VIDEO.INCLUDES, includes));
        }

        Video.Config.Save(source);
        AdsToStates(source);
    }

    private void AdsToStates(string sectionName)
    {
        // Process ads.
        ConfigUtils.Ads2TVStates config = new ConfigUtils.Ads2TVStates(Pid, sectionName);
        // State keys are stored and saved only when ParseAds returns null; any other result leaves
        // the configuration as it was.
        if(config.ParseAds(BackAds.Value) == null)
        {
            Video.Config.SetValue(sectionName, ConfigUtils.Ads2TVStates.TV_STATES, config.Keys);
            config.Save();
        }
    }

    private void ToStates()
    {
        foreach(var kvp in Video.Config.GetAllSections())
        {
            if(!Source.Eq(kvp.Key)) continue;
            // A matching section with a null value ends the whole method, not just this iteration.
            if(kvp.Value == null) return;
            ConfigUtils.Ads2TVStates config = new ConfigUtils.Ads2TVStates(Pid, kvp.Value);
            // A missing ads value is parsed as an empty string.
            config.ParseKeys(kvp.Value[VIDEO.ADS] ?? "");
            config.ParseKeys(StateKeyUtils.Wrap(kvp.Value[VIDEO.TV_STATES]));
            // A failed save is only logged, and the loop goes on.
            if(config.Save() != StateKeyUtils.SaveResult.OK)
            {
                Utils.GetDefaultLogger("Video", typeof(Panels_Computer_Video_EditConfig)).
                    Debug("WARNING Failed to copy input " + kvp.Key + " to states");
            }
        }
    }
}
