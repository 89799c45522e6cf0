using System;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using BradeTix;

namespace Interface_RalneTo
{
    public partial class bradeTix_4D : UserControl
    {
        /// <summary>
        /// What a key did. The key handlers (bradeTix_4D.KeysAndSensors.cs) raise BeginDown on the push,
        /// StepUpdate on each repeat while held and ToEnd on the release, then one of CommandOff,
        /// CommandToLow and CommandToHigh by how long the key was held (no repeat, up to nine, ten
        /// or more). The other names are the same events as the button handlers read them: Push,
        /// PushPushed and Release (and a button's scripts R1 to R3), the clicks A, B and C, the last
        /// being also the release after a long hold. No key event here stands for LongPush.
        /// </summary>
        internal enum PressKind
        {
            BeginDown,
            StepUpdate,
            ToEnd,
            CommandOff,
            CommandToLow,
            CommandToHigh,
            LongPush,
            Push = BeginDown,
            PushPushed = StepUpdate,
            Release = ToEnd,
            R1 = BeginDown,
            R2 = StepUpdate,
            R3 = ToEnd,
            A = CommandOff,
            B = CommandToLow,
            C = CommandToHigh,
            LongRelease = CommandToHigh,
        }

        /// <summary>
        /// Reads the switch's panels (and with show the lists its buttons step through, then shows
        /// the active panel). Each folder "Simple00&lt;name&gt;" below the switch is the panel
        /// &lt;name&gt;, four buttons of one kind; the folders whose name starts with "00" are the
        /// scene buttons, four to a page, and each page is a panel "00&lt;page&gt;". Sorted, the
        /// pages come first, so a page's index in the panel list is its number.
        /// </summary>
        private void InitializeControls(bool show)
        {
            panelMap.Clear();
            sceneMap.Clear();
            foreach (string folder in Directory.GetDirectories(houseAccess.HauseBasePath))
            {
                string name = Path.GetFileName(folder);
                if (name.StartsWith("Simple00"))
                    panelMap[name.Substring(8)] = folder;
                else if (name.StartsWith("00"))
                    sceneMap[name] = name;
            }
            for (int page = 0; page * 4 < sceneMap.Count; page++)
                panelMap["00" + page.ToString("D2")] = houseAccess.HauseBasePath;

            if (show)
            {
                LoadHouseLists(houseAccess);
                LoadBaseFolders(houseAccess);
                LoadSelectedItem(true);
            }
        }

        /// <summary>
        /// Makes the panel at panelIndex the active one (an index of -1 keeps the panel chosen by
        /// name); with show it is shown.
        /// </summary>
        private void LoadSelectedItem(bool show)
        {
            if (panelIndex >= 0 && panelIndex < panelMap.Count)
                actPanel = (string)panelMap.GetKey(panelIndex);
            if (show)
                changeActive(true);
        }

        /// <summary>
        /// Shows the active panel again: when the sync timer runs out after a button's action
        /// (false) or when another panel became the active one (true), which is kept as the
        /// switch's CurrentPanelName.
        /// </summary>
        private void changeActive(bool panelChanged)
        {
            syncTimer.Stop();
            if (panelChanged && !string.IsNullOrEmpty(actPanel))
                houseAccess.WriteText("CurrentPanelName", actPanel);
            UpdateDisplay(false);
        }

        /// <summary>
        /// Draws the active panel's four buttons into the preview (button 1 upper left to button 4
        /// lower right) and sets the keys' LEDs from the buttons' colours; with reload the panels
        /// are read again first, because a scene press may have deleted its panel.
        /// </summary>
        private void UpdateDisplay(bool reload)
        {
            try
            {
                if (reload)
                    InitializeControls(false);
                Bitmap image = new Bitmap(previewBox.Width, previewBox.Height);
                using (Graphics g = Graphics.FromImage(image))
                {
                    g.Clear(Color.Black);
                    int w = image.Width / 2;
                    int h = image.Height / 2;
                    for (int button = 1; button <= 4; button++)
                    {
                        string folder = ButtonFolder(button);
                        if (folder == null)
                            continue;
                        DrawTileContent(folder, g, (button - 1) % 2 * w, (button - 1) / 2 * h, w, h);
                        SetLedFromConfig(folder, (ePositionId)button);
                    }
                }
                previewBox.Image = image;
                if (previewImage != null)
                    previewImage.Dispose();
                previewImage = image;
            }
            catch (Exception ex)
            {
                errorReporter.RaiseError("UpdateDisplay", 0, ex.ToString(), ex.Source);
            }
        }

        /// <summary>
        /// The folder of a button of the active panel: "Adresse&lt;n&gt;" in a simple panel, the
        /// scene button of the page's slot in a scene panel, null where there is none.
        /// </summary>
        private string ButtonFolder(int button)
        {
            if (string.IsNullOrEmpty(actPanel))
                return null;
            if (actPanel.Substring(0, 1) != "0")
                return Path.Combine(Path.Combine(houseAccess.HauseBasePath, "Simple00" + actPanel), "Adresse" + button);
            int position = panelIndex * 4 + button - 1;
            if (actPanel.StartsWith("00") && position >= 0 && position < sceneMap.Count)
                return Path.Combine(houseAccess.HauseBasePath, (string)sceneMap.GetByIndex(position));
            return null;
        }

        /// <summary>
        /// Writes a line of the switch's timing log to the trace output.
        /// </summary>
        private static void AppendLog(string line)
        {
            Trace.WriteLine(line);
        }
    }
}
