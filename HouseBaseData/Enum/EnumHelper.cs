/*
 * Sorts web panel addresses into a top-level menu category plus a subcategory string, and pulls
 * query parameter values out of those addresses. ParseFromUrl lowers the address and tests it
 * against a fixed chain of page path fragments. Panel, media, video, info and map pages take their
 * subcategory from a parameter value that GetBetween cuts out of the original address, so the
 * value keeps its letter case. Configuration and assistant pages take a fixed enum member name
 * instead. Both methods are static and share no state, so calls can come in any order.
 */
using System;
using System.Collections.Generic;

namespace HouseBaseData.Enum
{
    /// <summary>
    /// Holds no fields, so every call depends only on its arguments.
    /// </summary>
    public class EnumHelper
    {
        /// <summary>
        /// Maps a web panel address to its top-level menu category and a subcategory string. The
        /// first matching branch wins, so order matters: broad fragments such as
        /// "Status/Status.aspx" are tested after the longer Computer/Assistants paths. An address
        /// that matches nothing returns Unknown with an empty subcategory.
        /// </summary>
        public static KeyValuePair<TopLevelCategories, string> ParseFromUrl(string url)
        {
            // These defaults survive only when no branch matches. A null url throws at the first
            // ToLower call, before any branch runs, so the returned subcategory is never null.
            TopLevelCategories topLevelCategory = TopLevelCategories.Unknown;
            string subCategory = string.Empty;
            // Both sides are lowered, so the fragment's letter case here doesn't matter and only
            // serves readability.
            if (url.ToLower().Contains("Panels/Computer/Panel/ShowPanel.aspx".ToLower()))
            {
                // GetBetween matches "Panel=" without regard to case and cuts the value from the
                // original address, so "ShowPanel.aspx?panel=Hall&x=1" gives "Hall" with its
                // capital kept.
                topLevelCategory = TopLevelCategories.Panel;
                // GetBetween returns the whole address when "Panel=" is absent, so a panel address
                // without that parameter yields the full address as subcategory.
                subCategory = GetBetween(url, "Panel=", "&");
            }
            else if (url.ToLower().Contains("Panels/Computer/Media/ShowMedia.aspx".ToLower()) ||
                     url.ToLower().Contains("/visi2/Panels/Computer/Media/audio.aspx".ToLower()))
            {
                // Two pages lead to Audio. The second fragment includes the "/visi2/" root, so an
                // audio.aspx under another root does not match. Without a mediatube= parameter,
                // the whole address becomes the subcategory.
                topLevelCategory = TopLevelCategories.Audio;
                subCategory = GetBetween(url, "mediatube=", "&");
            }
            else if (url.ToLower().Contains("Panels/Computer/Video/ShowVideo.aspx".ToLower()))
            {
                // The value of consumer= up to the next "&" is used, or the rest of the address
                // when no "&" follows it.
                topLevelCategory = TopLevelCategories.Video;
                subCategory = GetBetween(url, "consumer=", "&");
            }
            else if (url.ToLower().Contains("Panels/Computer/InfoPanel/ShowInfoPanel.aspx".ToLower()))
            {
                // The lowered "computer/infopanel/showinfopanel.aspx" does not contain the first
                // branch's "computer/panel/showpanel.aspx", so these addresses reach this branch.
                // They read the same Panel= parameter.
                topLevelCategory = TopLevelCategories.Information;
                subCategory = GetBetween(url, "Panel=", "&");
            }
            else if (url.ToLower().Contains("Panels/Computer/Map/ShowMap.aspx".ToLower()) ||
                     url.ToLower().Contains("mobile/ShowMap.aspx".ToLower()))
            {
                // A map page without a map= or room= parameter falls through and stays Unknown
                // with an empty subcategory.
                if (url.ToLower().Contains("map=".ToLower()) || url.ToLower().Contains("room=".ToLower()))
                {
                    topLevelCategory = TopLevelCategories.Building;
                    // map= is preferred when both parameters are present. The prefix is kept so
                    // that map and room names can't collide: "ShowMap.aspx?room=Kitchen&x=1" gives
                    // "room=Kitchen".
                    if (url.IndexOf("map=", StringComparison.CurrentCultureIgnoreCase) >= 0)
                    {
                        // The IndexOf test and GetBetween both ignore case, but the prefix is
                        // written in lower case. So "ShowMap.aspx?Map=Ground&z=2" gives
                        // "map=Ground".
                        subCategory = "map=" + GetBetween(url, "map=", "&");
                    }
                    else
                    {
                        // Only reached when map= is absent, so room= is known to be present.
                        // "ShowMap.aspx?room=Kitchen" has no "&" after the value and gives
                        // "room=Kitchen".
                        subCategory = "room=" + GetBetween(url, "room=", "&");
                    }
                }
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/System/System.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                // Configuration and assistant subcategories use the enum member name ("G" format),
                // so renaming a member changes the stored string.
                subCategory = Configuration.System.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/FunctionWizards/NewAssistant.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Script.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/Interface/Interfaces.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Interfaces.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/Devices/Devices.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Devices.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/Documentation/Documentation.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Documentation.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/Memo/Memo.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Memo.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/Rooms/Rooms.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Room.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/SetProcess/Processes.aspx".ToLower()))
            {
                // This SetProcess page gives Process. The ProcessControl page further down gives
                // ProcessControl, and the two fragments don't overlap.
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Process.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/computer/Assistants/Processors/Processors.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Processor.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/Messageing/MessagePrg.aspx".ToLower()))
            {
                // This page lives in the same Messageing folder as the Assistent pages further
                // down. Its distinct page name, MessagePrg.aspx, routes it to Configuration
                // instead.
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Messaging.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/PanelData/PanelConfig.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Terminal.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/Functions/Functions.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Functions.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/DeviceControl/DeviceControls.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.DeviceControl.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Media/Config/MediaMixers.aspx".ToLower()))
            {
                // The path sits under Media, but it contains neither ShowMedia.aspx nor
                // audio.aspx, so the Audio branch above does not catch it.
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.MediaMixers.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/Diagnosis/BusAddresses.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.BusAddresses.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/Lists/ListMain.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Lists.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/ImportExport/ImportExport.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.ImportExport.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/Telephony/ShowPBXManager.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Telephone.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/ProcessControl/ProcessControl.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.ProcessControl.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/Security/ConfigUserLevels.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.UserRights.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/Cloud/ConfigCloud.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Cloud.ToString("G");
            }
            else if (url.ToLower().Contains("Panels/Computer/Assistants/HouseBaseBrowser/HBBrowser_MainFrame.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Configuration;
                subCategory = Configuration.Browser.ToString("G");
            }
            else if (url.ToLower().Contains("Status/Status.aspx".ToLower()))
            {
                // From here on, the fragments carry no "Panels/Computer" prefix. Any address
                // ending in these folder and page names matches, whatever its root.
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.Status.ToString("G");
            }
            else if (url.ToLower().Contains("Groups/Groups.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.Group.ToString("G");
            }
            else if (url.ToLower().Contains("TimeSwitch/TimeSwitch.aspx".ToLower()) ||
                     url.ToLower().Contains("mobile/Assistants/Timeswitch/Timeswitch.aspx".ToLower()))
            {
                // The lowered mobile fragment already contains "timeswitch/timeswitch.aspx", so
                // both spellings land in this branch.
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.Timeswitch.ToString("G");
            }
            else if (url.ToLower().Contains("SunSwitch/Sunswitch.aspx".ToLower()) ||
                     url.ToLower().Contains("mobile/Assistants/SunSwitch/SunSwitch.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.Sunswitch.ToString("G");
            }
            else if (url.ToLower().Contains("WakeUp/WakeUp.aspx".ToLower()) ||
                     url.ToLower().Contains("mobile/Assistants/WakeUps.aspx".ToLower()))
            {
                // The mobile page is named WakeUps.aspx, which the first fragment does not cover,
                // so it needs its own test. Both give Alarmclock.
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.Alarmclock.ToString("G");
            }
            else if (url.ToLower().Contains("Calendar/ConfigCalendars.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.Calendar.ToString("G");
            }
            else if (url.ToLower().Contains("Scenes/Scenes.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.Scene.ToString("G");
            }
            else if (url.ToLower().Contains("AttendSim/AttendSim.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.AttendSim.ToString("G");
            }
            else if (url.ToLower().Contains("LogAndRecord/Records.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.Recording.ToString("G");
            }
            else if (url.ToLower().Contains("IdentityManagement/Identities.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.Persons.ToString("G");
            }
            else if (url.ToLower().Contains("Alarm/ConfigAlarms.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.Alarmzone.ToString("G");
            }
            else if (url.ToLower().Contains("Messageing/Messageing.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Assistent;
                // Messageing.aspx gives Address, and Messaging.aspx below gives Message. Only the
                // page spelling tells them apart, so merging the two fragments would change the
                // result.
                subCategory = Assistants.Address.ToString("G");
            }
            else if (url.ToLower().Contains("Statistics/Statistics.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.Statistics.ToString("G");
            }
            else if (url.ToLower().Contains("Messageing/Messaging.aspx".ToLower()))
            {
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.Message.ToString("G");
            }
            else if (url.ToLower().Contains("Security/SetSecurity.aspx".ToLower()))
            {
                // ConfigUserLevels.aspx in the Security folder was already taken by the UserRights
                // branch, and only SetSecurity.aspx reaches here.
                topLevelCategory = TopLevelCategories.Assistent;
                subCategory = Assistants.Security.ToString("G");
            }

            // The pair is built fresh on every call and holds no reference to the input.
            return new KeyValuePair<TopLevelCategories, string>(topLevelCategory, subCategory);
        }

        /// <summary>
        /// Returns the text between the first occurrence of start and the first occurrence of end
        /// after it. If start is missing, the input is returned unchanged. If end is missing or
        /// empty, everything after start is returned.
        /// </summary>
        public static string GetBetween(string text, string start, string end, bool caseInsensitive = true,
                                        bool ifNoEndUseStart = true, bool includeStartAndEnd = false)
        {
            // When caseInsensitive is false, workText is the original text, and the separators
            // must match letter for letter.
            string workText = text;
            string startSeperator = start;
            string endSeperator = end;

            // ParseFromUrl relies on the default of true in each of its calls.
            if (caseInsensitive)
            {
                // Indices are computed on the lowered copy but applied to the original text. This
                // relies on ToLower keeping the string length the same.
                workText = text.ToLower();
                endSeperator = end.ToLower();
                startSeperator = start.ToLower();
            }

            if (!workText.Contains(startSeperator)) return text;

            // With ifNoEndUseStart false, a missing end returns the whole input instead of the
            // rest after start. For example, "?Panel=Hall" with "Panel=" and "&" returns
            // "?Panel=Hall" unchanged.
            if (!ifNoEndUseStart)
            {
                // Here the first check is already guaranteed by the return above, so only a
                // missing end separator has effect.
                if (!workText.Contains(startSeperator) || !workText.Contains(endSeperator)) return text;
            }
            // Contains also compares ordinally, so the check above guarantees this finds an index
            // of zero or more.
            int startIndex = workText.IndexOf(startSeperator, StringComparison.Ordinal);
            // For example, "?Panel=A" finds "panel=" at index 1, and startIndex moves to 7, just
            // after the separator.
            if (!includeStartAndEnd) startIndex += startSeperator.Length;
            // For example, "?Panel=Hall" with "&" has no end separator, and everything from index
            // 7 on, "Hall", is returned.
            if (!workText.Contains(endSeperator)) return text.Substring(startIndex);
            // The end separator is searched from start on. If it occurs only before start, or is
            // empty, endIndex stays below startIndex and the rest after start is returned. For
            // example, "a&Panel=X" gives "X" and "a&Panel=X&b=1" gives "X".
            int endIndex = endSeperator.Length == 0 ? -1 : workText.IndexOf(endSeperator, startIndex, StringComparison.Ordinal);
            // When the separators are kept, the end's length is added so the cut ends after it.
            // For "a[b]c" with "[" and "]", startIndex is 1 and endIndex is 3 + 1 = 4, which gives
            // "[b]".
            if (includeStartAndEnd) endIndex += endSeperator.Length;

            // For example, "x?Panel=Hall&y=1" with "Panel=" and "&" gives startIndex 8 and
            // endIndex 12, which returns "Hall".
            return startIndex > endIndex ? text.Substring(startIndex) : text.Substring(startIndex, endIndex - startIndex);
        }
    }
}
