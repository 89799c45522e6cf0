using HouseBaseData.Actors;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace HouseBaseData.Controls
{
    /// <summary>
    /// Scene storage node. A scene folder sits at &lt;root&gt;/Controls/Scenes/&lt;name&gt; and
    /// keeps its devices in the text attributes DimmerValues, RelaisValues and ShutterValues.
    /// </summary>
    public class HBScene : HBNode
    {
        public HBScene(string houseBasePath) : base(houseBasePath)
        {
        }

        public HBScene(HBNode node) : base(node)
        {
        }

        /// <summary>
        /// Uses the globally configured HouseBaseRoot and goes through the HBRoot constructor, so
        /// the migration below runs.
        /// </summary>
        public HBScene() : this(new HBRoot(HouseBaseRoot))
        {
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="HBScene" /> class.
        /// </summary>
        /// <param name="hbRoot"> The Root </param>
        public HBScene(HBRoot hbRoot) : base(Path.Combine(hbRoot.HouseBasePath,"Controls", "Scenes"))
        {
            MigrateToNewerVersion();
        }

        /// <summary>
        /// Runs once per data folder. Writing HbVersion 8.0 makes later calls skip the block, and a
        /// missing HbVersion reads as 0, which counts as older.
        /// </summary>
        private void MigrateToNewerVersion()
        {
            // Nothing is created when the Scenes folder does not exist yet.
            if (!Exists())
                return;

            if (GlobalParameters.CurrentHbVersion >= 8 && ReadFloatText("HbVersion", 0) < 8)
            {
                new HBNode(Path.Combine(HouseBasePath, "TopLeft")).MakePath();
                new HBNode(Path.Combine(HouseBasePath, "TopRight")).MakePath();
                new HBNode(Path.Combine(HouseBasePath, "BottomLeft")).MakePath();
                new HBNode(Path.Combine(HouseBasePath, "BottomRight")).MakePath();
                WriteText("HbVersion", "8.0");
                WriteEventLog("Default scenes TopLeft, TopRight, BottomLeft and BottomRight created");
            }
        }

        /// <summary>
        /// Gets or sets the description.
        /// </summary>
        /// <value>
        /// The description.
        /// </value>
        public string Description
        {
            get
            {
                return ReadText("Description", "");
            }
            set
            {
                WriteText("Description", value);
            }
        }

        /// <summary>
        /// Gets or sets the room.
        /// </summary>
        /// <value>
        /// The room.
        /// </value>
        public string Room
        {
            get
            {
                return ReadText("Room", "");
            }
            set
            {
                WriteText("Room", value);
            }
        }

        /// <summary>
        /// Gets or sets the program that is launched when the scene is launch over HSE.
        /// </summary>
        /// <value>
        /// The program that is launched when the scene is launch over HSE.
        /// </value>
        public string PrgOn
        {
            get
            {
                return ReadText("PrgOn", "");
            }
            set
            {
                WriteText("PrgOn", value);
            }
        }

        /// <summary>
        /// Gets or sets the program that is launched when the scene is turned off over HSE.
        /// </summary>
        /// <value>
        /// The program that is launched when the scene is turned off over HSE.
        /// </value>
        public string PrgOff
        {
            get
            {
                return ReadText("PrgOff", "");
            }
            set
            {
                WriteText("PrgOff", value);
            }
        }

        /// <summary>
        /// Finds all scenes.
        /// </summary>
        /// <returns>
        /// The list of found scenes.
        /// </returns>
        public static List<HBScene> FindAll()
        {
            return FindAll(HouseBaseRoot);
        }

        /// <summary>
        /// Finds all scenes.
        /// </summary>
        /// <param name="houseBaseRoot">The houseBaseroot folder.</param>
        /// <returns>
        /// The list of found scenes.
        /// </returns>
        public static List<HBScene> FindAll(string houseBaseRoot)
        {
            // Each direct subfolder of the Scenes folder is one scene.
            return
                new HBScene(new HBRoot(houseBaseRoot))
                       .SubNodes.Select(subNode => new HBScene(subNode.HouseBasePath)).ToList();
        }

        /// <summary>
        /// Finds the house scene by ControlBaseName.
        /// </summary>
        /// <param name="name">The name.</param>
        /// <returns>
        /// The found scene, or null.
        /// </returns>
        public static HBScene FindByName(string name)
        {
            return FindByName(name, HouseBaseRoot);
        }

        /// <summary>
        /// Finds the house scene by ControlBaseName.
        /// </summary>
        /// <param name="name">The name.</param>
        /// <param name="houseBaseRoot">The houseBaseRoot folder.</param>
        /// <returns>
        /// The found scene, or null.
        /// </returns>
        public static HBScene FindByName(string name, string houseBaseRoot)
        {
            // Case-insensitive under the current culture. Returns the first match, or null when
            // there is none.
            return FindAll(houseBaseRoot).FirstOrDefault(o => o.EntryName.Equals(name, StringComparison.CurrentCultureIgnoreCase));
        }

        /// <summary>
        /// Finds the specified scene or returns a new one.
        /// </summary>
        /// <param name="name">The name.</param>
        /// <param name="description">The description.</param>
        /// <param name="houseBaseRoot">The houseBaseRoot folder</param>
        /// <returns></returns>
        public static HBScene CreateOrGetScene(string name, string description = "", string houseBaseRoot = null)
        {
            houseBaseRoot ??= HouseBaseRoot;
            var foundScene = FindByName(name, houseBaseRoot);
            if (foundScene == null)
            {
                // CreateNewScene already stores a non-empty description. This line also writes an
                // empty one.
                foundScene = CreateNewScene(name, description, houseBaseRoot);
                foundScene.Description = description;
            }
            return foundScene;
        }

        /// <summary>
        /// Creates the new scene.
        /// </summary>
        /// <param name="name">The name.</param>
        /// <param name="description">The description.</param>
        /// <param name="houseBaseRoot"></param>
        /// <returns></returns>
        public static HBScene CreateNewScene(string name, string description = "", string houseBaseRoot = null)
        {
            houseBaseRoot ??= HouseBaseRoot;
            // The new scene folder is created as a child of <root>/Controls/Scenes.
            var newScene = new HBScene(new HBScene(new HBRoot(houseBaseRoot)).CreateSubNode(name, false));
            if (!string.IsNullOrEmpty(description))
            {
                newScene.Description = description;
            }
            return newScene;
        }

        /// <summary>
        /// Gets or sets the dimmer scenes.
        /// </summary>
        /// <value>
        /// The dimmer scenes.
        /// </value>
        public List<DimmerScene> DimmerScenes
        {
            get
            {
                List<DimmerScene> list = [];
                // One line per dimmer. The format is "Name=Value" for plain dimmers, or
                // "Name=Value=R=G=B=TreatType=Temperature" for color dimmers.
                string[] lines = ReadText("DimmerValues", "").Split(new[] { Environment.NewLine }, StringSplitOptions.RemoveEmptyEntries);
                foreach (string line in lines)
                {
                    var trimmedLine = RemoveNewLines(line.Trim());
                    if (string.IsNullOrEmpty(trimmedLine))
                    {
                        continue;
                    }
                    DimmerScene dimmerScene;

                    // More than one "=" selects the color format. A name that itself contains "="
                    // would shift every field.
                    if (System.Text.RegularExpressions.Regex.Matches(trimmedLine, "=").Count > 1)
                    {
                        // Dimmer is colored light 
                        var parts = trimmedLine.Split('=');
                        // TreatType is parsed case-insensitively. Temperature defaults to 2700 and
                        // is clamped to 0..10000, so a six-field line reads with temperature 2700.
                        if (parts.Length > 5 && System.Enum.TryParse<DimmerScene.TreatColorType>(parts[5], true, out var treatAsColorType))
                        {
                            dimmerScene = new DimmerScene
                            {
                                Name = parts[0],
                                Value = ParseWithLimitCheck(parts[1]),
                                ColorRed = ParseWithLimitCheck(parts[2]),
                                ColorGreen = ParseWithLimitCheck(parts[3]),
                                ColorBlue = ParseWithLimitCheck(parts[4]),
                                TreatAsColorType = treatAsColorType,
                                ColorTemperature = ParseWithLimitCheck(parts.Length > 6 ? parts[6] : null, 0, 10000, 2700)
                            };
                        }
                        else
                        {
                            // When TreatType is missing or unparsable, the mode falls back to
                            // ColorAndBrightness and ColorTemperature stays 0.
                            dimmerScene = new DimmerScene
                            {
                                Name = parts[0],
                                Value = ParseWithLimitCheck(parts[1]),
                                ColorRed = ParseWithLimitCheck(parts[2]),
                                ColorGreen = ParseWithLimitCheck(parts[3]),
                                ColorBlue = ParseWithLimitCheck(parts[4]),
                                TreatAsColorType = DimmerScene.TreatColorType.ColorAndBrightness
                            };
                        }
                    }
                    else
                    {
                        // Dimmer is regular brightness dimmer
                        var parts = trimmedLine.Split('=');
                        dimmerScene = new DimmerScene
                        {
                            Name = parts[0],
                            Value = ParseWithLimitCheck(parts[1]),
                            TreatAsColorType = DimmerScene.TreatColorType.Brightness
                        };
                    }
                    if (dimmerScene == null)
                        continue;
                    // Entries whose dimmer no longer exists are dropped here. Any
                    // read-modify-write through this property therefore also removes them from
                    // storage.
                    var dimmer = HBDimmer.FindByName(dimmerScene.Name, IOAccess.DetermineHouseBaseRoot(HouseBasePath));
                    if (dimmer != null && dimmer.Exists())
                    {
                        dimmerScene.ColorType = dimmer.ColorChanger;
                        dimmerScene.Description = dimmer.DisplayName;
                        dimmerScene.HouseBasePath = dimmer.HouseBasePath;
                        list.Add(dimmerScene);
                    }
                }
                return list;
            }
            set
            {
                var line = string.Empty;
                foreach (var scene in value)
                {
                    // White dimmers are saved in the two-field form. Every other ColorType is
                    // saved with all seven fields.
                    if (scene.ColorType == HBDimmer.ColorType.White)
                    {
                        line += scene.Name + "=" + scene.Value + Environment.NewLine;
                    }
                    else
                    {
                        line += scene.Name + "=" + scene.Value + "="
                                + scene.ColorRed + "=" + scene.ColorGreen + "=" + scene.ColorBlue + "=" + scene.TreatAsColorType
                                + "=" + scene.ColorTemperature + Environment.NewLine;
                    }
                }
                // Strips the final newline. An empty list is written as empty text.
                line = line.Length == 0 ? line : line.Substring(0, line.LastIndexOf(Environment.NewLine, StringComparison.Ordinal));
                WriteText("DimmerValues", line);
            }
        }

        /// <summary>
        /// Clamps to min..max, and returns defaultValue for null, blank or non-numeric input. With
        /// the defaults, "300" becomes 255, "-5" becomes 0 and "abc" becomes 255.
        /// </summary>
        public int ParseWithLimitCheck(string input, int min = 0, int max = 255, int defaultValue = 255)
        {
            if (string.IsNullOrWhiteSpace(input))
                return defaultValue;

            if (!int.TryParse(input, out var result))
                return defaultValue;

            if (result < min)
                return min;

            if (result > max)
                return max;

            return result;
        }

        /// <summary>
        /// Gets or sets the relais scenes.
        /// </summary>
        /// <value>
        /// The relais scenes.
        /// </value>
        public List<RelaisScene> RelaisScenes
        {
            get
            {
                List<RelaisScene> list = [];
                string[] lines = ReadText("RelaisValues", "").Split(new[] { Environment.NewLine }, StringSplitOptions.RemoveEmptyEntries);
                foreach (string line in lines)
                {
                    var trimmedLine = RemoveNewLines(line.Trim());
                    if (string.IsNullOrEmpty(trimmedLine))
                    {
                        continue;
                    }
                    var parts = trimmedLine.Split('=');
                    // Any value other than exactly "0" counts as on. A line without "=" throws
                    // when parts[1] is read.
                    var relaisScene = new RelaisScene { Name = parts[0].Replace("\n", ""), IsOn = parts[1] != "0" };
                    // Three levels up from <root>/Controls/Scenes/<scene> is the installation
                    // root.
                    HBNode relaisDevice = HBRelais.FindByName(relaisScene.Name, Path.Combine(HouseBasePath, "..", "..", ".."));
                    if (relaisDevice != null && relaisDevice.Exists())
                    {
                        relaisScene.Description = relaisDevice.DisplayName;
                        relaisScene.HouseBasePath = relaisDevice.HouseBasePath;
                        list.Add(relaisScene);
                    }
                }
                return list;
            }
            set
            {
                string line = string.Empty;
                foreach (var scene in value)
                {
                    line += scene.Name + "=" + (scene.IsOn ? "1" : "0") + Environment.NewLine;
                }
                // As with dimmers, an empty list is written as empty text.
                line = line.Length == 0 ? line : line.Remove(line.LastIndexOf(Environment.NewLine, StringComparison.InvariantCulture));
                WriteText("RelaisValues", line);
            }
        }

        /// <summary>
        /// Gets or sets the shutter scenes.
        /// </summary>
        /// <value>
        /// The shutter scenes.
        /// </value>
        public List<ShutterScene> ShutterScenes
        {
            get
            {
                List<ShutterScene> list = [];
                string[] lines = ReadText("ShutterValues", "").Split(new[] { Environment.NewLine }, StringSplitOptions.RemoveEmptyEntries);
                foreach (string line in lines)
                {
                    var trimmedLine = RemoveNewLines(line.Trim());
                    if (string.IsNullOrEmpty(trimmedLine))
                    {
                        continue;
                    }

                    var parts = trimmedLine.Split('=');
                    // Unlike dimmer values, these are not clamped. A non-numeric or missing field
                    // throws.
                    var sceneElement = new ShutterScene { Name = RemoveNewLines(parts[0]), Height = int.Parse(parts[1]), Blinds = int.Parse(parts[2]) };
                    // Entries for shutters that no longer exist are dropped, and are lost on the
                    // next write.
                    HBNode shutterDevice = HBShutter.FindByName(sceneElement.Name, Path.Combine(HouseBasePath, "..", "..", ".."));
                    if (shutterDevice != null && shutterDevice.Exists())
                    {
                        sceneElement.Description = shutterDevice.DisplayName;
                        sceneElement.HouseBasePath = shutterDevice.HouseBasePath;
                        list.Add(sceneElement);
                    }
                }
                return list;
            }
            set
            {
                string line = string.Empty;
                foreach (var scene in value)
                {
                    line += scene.Name + "=" + scene.Height + "=" + scene.Blinds + Environment.NewLine;
                }
                // An empty list is written as empty text here as well.
                line = line.Length == 0 ? line : line.Substring(0, line.LastIndexOf(Environment.NewLine, StringComparison.Ordinal));
                WriteText("ShutterValues", line);
            }
        }

        /// <summary>
        /// Adds a dimmer to the scene.
        /// </summary>
        /// <param name="name">The name of the dimmer.</param>
        /// <param name="houseBaseRoot"></param>
        public void AddDimmer(string name, string houseBaseRoot = null)
        {
            // Does nothing when the dimmer is unknown, or when it is already in the scene
            // (compared case-insensitively).
            var dimmer = HBDimmer.FindByName(name, houseBaseRoot);
            if (dimmer == null)
                return;
            // The list is read, appended to and written back whole, so entries for missing devices
            // disappear at the same time.
            var scenes = DimmerScenes;
            if (scenes.Any(o => o.Name.Equals(name, StringComparison.CurrentCultureIgnoreCase)))
                return;
            var sceneItem = new DimmerScene
            {
                Name = name,
                ColorType = dimmer.ColorChanger,
                Value = dimmer.ActValue
            };
            // Other color types keep only Value, so their RGB and temperature fields are saved as
            // 0.
            switch (sceneItem.ColorType)
            {
                case HBDimmer.ColorType.ColorRGBV:
                    sceneItem.ColorRed = dimmer.Color.R;
                    sceneItem.ColorGreen = dimmer.Color.G;
                    sceneItem.ColorBlue = dimmer.Color.B;
                    break;

                case HBDimmer.ColorType.TunableWhite:
                    sceneItem.ColorTemperature = dimmer.ProcTemperature;
                    break;

                case HBDimmer.ColorType.CctDimmer:
                    sceneItem.ColorRed = dimmer.Color.R;
                    sceneItem.ColorGreen = dimmer.Color.G;
                    sceneItem.ColorBlue = dimmer.Color.B;
                    sceneItem.ColorTemperature = dimmer.ProcTemperature;
                    break;
            }
            scenes.Add(sceneItem);
            DimmerScenes = scenes;
        }

        /// <summary>
        /// Adds a relais scene.
        /// </summary>
        /// <param name="name">The name.</param>
        /// <param name="houseBaseRoot"></param>
        public void AddRelaisScene(string name, string houseBaseRoot = null)
        {
            // Same rules as AddDimmer: unknown or already-present names leave the scene unchanged.
            var shutter = HBRelais.FindByName(name, houseBaseRoot);
            if (shutter == null)
                return;
            var scenes = RelaisScenes;
            if (scenes.Any(o => o.Name.Equals(name, StringComparison.CurrentCultureIgnoreCase)))
                return;
            var sceneItem = new RelaisScene
            {
                Name = name,
                IsOn = shutter.ActValue
            };
            scenes.Add(sceneItem);
            RelaisScenes = scenes;
        }

        /// <summary>
        /// Adds a shutter scene.
        /// </summary>
        /// <param name="name">The name.</param>
        /// <param name="houseBaseRoot"></param>
        public void AddShutterScene(string name, string houseBaseRoot = null)
        {
            // Same rules as AddDimmer: unknown or already-present names leave the scene unchanged.
            var shutter = HBShutter.FindByName(name, houseBaseRoot);
            if (shutter == null)
                return;
            var scenes = ShutterScenes;
            if (scenes.Any(o => o.Name.Equals(name, StringComparison.CurrentCultureIgnoreCase)))
                return;
            var sceneItem = new ShutterScene
            {
                Name = name,
                Height = shutter.VisiHeight,
                Blinds = shutter.VisiLamPos
            };
            // Negative positions read from the device are stored as 0, because these values are
            // never clamped when read back.
            if (sceneItem.Height < 0) sceneItem.Height = 0;
            if (sceneItem.Blinds < 0) sceneItem.Blinds = 0;
            scenes.Add(sceneItem);
            ShutterScenes = scenes;
        }

        /// <summary>
        /// Removes the dimmer from scene.
        /// </summary>
        /// <param name="name">The name.</param>
        public void RemoveDimmerFromScene(string name)
        {
            RemoveFromScene("DimmerValues", name);
        }

        /// <summary>
        /// Removes the relais fromscene.
        /// </summary>
        /// <param name="name">The name.</param>
        public void RemoveRelaisFromScene(string name)
        {
            RemoveFromScene("RelaisValues", name);
        }

        /// <summary>
        /// Removes the shutter fromscene.
        /// </summary>
        /// <param name="name">The name.</param>
        public void RemoveShutterFromScene(string name)
        {
            RemoveFromScene("ShutterValues", name);
        }

        /// <summary>
        /// Removes the dimmer fromscene.
        /// </summary>
        /// <param name="attribute">The attribute.</param>
        /// <param name="name">The name.</param>
        private void RemoveFromScene(string attribute, string name)
        {
            var attr = ReadText(attribute, "");
            // Matches only the first line starting with "name=", case-insensitively. The name is
            // escaped, and a null name is treated as empty. With Multiline, "$" stops before "\n",
            // so a "\r" can stay in the match.
            System.Text.RegularExpressions.Match match = System.Text.RegularExpressions.Regex.Match(attr, "^" + System.Text.RegularExpressions.Regex.Escape(name ?? string.Empty) + "=.*$",
                                                                       System.Text.RegularExpressions.RegexOptions.Multiline |
                                                                       System.Text.RegularExpressions.RegexOptions.IgnoreCase);
            if (match.Success)
            {
                //remove the line
                string line = match.Value;
                // Only the matched line is removed.
                attr = attr.Remove(match.Index, match.Length);
                WriteText(attribute, attr);
            }
            // read lines and remove empty lines
            WriteAllLines(attribute, ReadAllLines(attribute, "", false, StringSplitOptions.RemoveEmptyEntries), true);
        }
        #region "Internal Classes"

        public class DimmerScene
        {
            #region Enums

            /// <summary>
            /// The member names are stored as text in DimmerValues and parsed back
            /// case-insensitively, so renaming one breaks existing data.
            /// </summary>
            public enum TreatColorType { Brightness, Color, ColorAndBrightness, ColorTemperature, ColorTemperatureAndBrightness };

            #endregion Enums

            /// <summary>
            /// Gets or sets the name of the dimmer.
            /// </summary>
            /// <value>
            /// The name.
            /// </value>
            public string Name { get; set; }

            /// <summary>
            /// Gets or sets the description.
            /// </summary>
            /// <value>
            /// The description.
            /// </value>
            public string Description { get; set; }

            /// <summary>
            /// Gets or sets the value.
            /// </summary>
            /// <value>
            /// The value.
            /// </value>
            public int Value { get; set; }

            /// <summary>
            /// Gets or sets the red value.
            /// </summary>
            /// <value>
            /// The red value.
            /// </value>
            public int ColorRed { get; set; }

            /// <summary>
            /// Gets or sets the green value.
            /// </summary>
            /// <value>
            /// The green value.
            /// </value>
            public int ColorGreen { get; set; }

            /// <summary>
            /// Gets or sets the blue value.
            /// </summary>
            /// <value>
            /// The blue value.
            /// </value>
            public int ColorBlue { get; set; }

            /// <summary>
            /// Gets or sets the color temperature.
            /// </summary>
            /// <value>
            /// The temperature.
            /// </value>
            public int ColorTemperature { get; set; }

            /// <summary>
            /// Gets or sets the house base path of the dimmer
            /// </summary>
            /// <value>
            /// The house base path of the dimmer
            /// </value>
            public string HouseBasePath { get; set; }

            /// <summary>
            /// Gets or sets the type of the color.
            /// </summary>
            /// <value>
            /// The type of the color.
            /// </value>
            public HBDimmer.ColorType ColorType { get; set; }

            /// <summary>
            /// Gets or sets a value indicating whether the scene shall handle color or brightness in case color and brightness component is available.
            /// </summary>
            /// <value>
            /// The way color and brightness are treated.
            /// </value>
            public TreatColorType TreatAsColorType { get; set; }
        }

        public class RelaisScene
        {
            /// <summary>
            /// Gets or sets the name of the relais.
            /// </summary>
            /// <value>
            /// The name.
            /// </value>
            public string Name { get; set; }

            /// <summary>
            /// Gets or sets the description.
            /// </summary>
            /// <value>
            /// The description.
            /// </value>
            public string Description { get; set; }

            /// <summary>
            /// Gets or sets the house base path of the relais
            /// </summary>
            /// <value>
            /// The house base path of the relais
            /// </value>
            public string HouseBasePath { get; set; }

            /// <summary>
            /// Gets or sets a value indicating whether this <see cref="RelaisScene" /> is ison.
            /// </summary>
            /// <value>
            ///   <c>true</c> if ison; otherwise, <c>false</c>.
            /// </value>
            public bool IsOn { get; set; }
        }

        public class ShutterScene
        {
            /// <summary>
            /// Gets or sets the name of the shutter.
            /// </summary>
            /// <value>
            /// The name.
            /// </value>
            public string Name { get; set; }

            /// <summary>
            /// Gets or sets the description.
            /// </summary>
            /// <value>
            /// The description.
            /// </value>
            public string Description { get; set; }

            /// <summary>
            /// Gets or sets the house base path of the shutter
            /// </summary>
            /// <value>
            /// The house base path of the shutter
            /// </value>
            public string HouseBasePath { get; set; }

            /// <summary>
            /// Gets or sets the height.
            /// </summary>
            /// <value>
            /// The height.
            /// </value>
            public int Height { get; set; }

            /// <summary>
            /// Gets or sets the blinds.
            /// </summary>
            /// <value>
            /// The blinds.
            /// </value>
            public int Blinds { get; set; }
        }

        #endregion "Internal Classes"
    }
}
