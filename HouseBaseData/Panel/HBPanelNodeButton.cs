/*
 * Models a panel button node and supplies the command choices a button can be bound to. Each
 * property reads and writes one named text setting, either on the node itself (text, programs,
 * picture, link, phone number) or on its StyleHouseBaseNode (colors, font, opacity, blink, flat).
 * Setters write only when the value differs from what is stored, and several of them wrap the
 * value in double quotes before writing. The static Get…Commands methods build ListItem arrays
 * whose Text is the label and whose Value is a command string with %device% and %speed%
 * placeholders left in it. The three GetCommandsForType overloads pick among those lists by device
 * type enum, by a non-device type name, or by a concrete HBNode.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData.Controls.MediaServices;
using HouseBaseData.Enum;
using System.Web.UI.WebControls;
using HouseBaseData.Actors;
using HouseBaseData.App_GlobalResources;
using System.Text.RegularExpressions;
using System.IO;

namespace HouseBaseData.Panel
{
    /// <summary>
    /// Class HbPanelNodeButton
    /// </summary>
    public class HBPanelNodeButton : HBPanelNode
    {
      
        /// <summary>
        /// Contructor Button
        /// </summary>
        public HBPanelNodeButton(string houseBasePath) : base(houseBasePath)
        {
        }

        /// <summary>
        /// A per-instance list that starts with None and lists the device types the command lists
        /// below cover; every button object gets its own list from this initializer.
        /// </summary>
        public List<HouseBaseType> UsedHouseBaseTypes= new List<HouseBaseType>() { HouseBaseType.None, HouseBaseType.RcuSender, HouseBaseType.Director, HouseBaseType.MediaTube, HouseBaseType.Shutter, HouseBaseType.Alarm, HouseBaseType.Camera , HouseBaseType.RcuSender , HouseBaseType.Whiteware , HouseBaseType.MediaTube , HouseBaseType.Relais , HouseBaseType.Dimmer };

            /// <summary>
        /// Gets or sets the button text.
        /// </summary>
        /// <value>The text.</value>
        public string Text
        {
            // The button caption is kept under the node's own "Text" key, and string.Empty is
            // passed as the fallback value for ReadText.
            get { return ReadText("Text", string.Empty); }
            // The stored value is compared first, so assigning the current caption again issues no
            // WriteText call.
            set { if (ReadText("Text", string.Empty) != value) WriteText("Text", value); }
        }

        /// <summary>
        /// Gets or sets the background color.
        /// </summary>
        /// <value>The background color.</value>
        public string BackGroundColor
        {
            // Color and font settings live on StyleHouseBaseNode, a separate node from the one
            // holding Text and the programs, so they are read and written through that node's
            // ReadText and WriteText.
            get { return StyleHouseBaseNode.ReadText("ButtonBGColor", string.Empty); }
            // The written value is wrapped in double quotes unless it already starts with one: red
            // is stored as "red", while "red" is stored unchanged. The change check compares the
            // value as passed, before quoting. Because StartsWith is called on it, the value must
            // not be null.
            set { if (StyleHouseBaseNode.ReadText("ButtonBGColor", string.Empty) != value) StyleHouseBaseNode.WriteText("ButtonBGColor", value.StartsWith("\"") ? value : "\"" + value + "\""); }
        }

        /// <summary>
        /// Gets or sets the color of the font.
        /// </summary>
        /// <value>The color of the font.</value>
        public string FontColor
        {
            get { return StyleHouseBaseNode.ReadText("ButtonFGColor", string.Empty); }
            // Same quoting rule as BackGroundColor, stored under ButtonFGColor on the style node.
            set { if (StyleHouseBaseNode.ReadText("ButtonFGColor", string.Empty) != value) StyleHouseBaseNode.WriteText("ButtonFGColor", value.StartsWith("\"") ? value : "\"" + value + "\""); }
        }

        /// <summary>
        /// Gets or sets the color of the press background.
        /// </summary>
        /// <value>The color of the press background.</value>
        public string PressBackgroundColor
        {
            get { return StyleHouseBaseNode.ReadText("PressBGColor", string.Empty); }
            // The press and blink colors below use the same quote-unless-already-quoted rule, each
            // under its own style key.
            set { if (StyleHouseBaseNode.ReadText("PressBGColor", string.Empty) != value) StyleHouseBaseNode.WriteText("PressBGColor", value.StartsWith("\"") ? value : "\"" + value + "\""); }
        }

        /// <summary>
        /// Gets or sets the color of the press font.
        /// </summary>
        /// <value>The color of the press font.</value>
        public string PressFontColor
        {
            get { return StyleHouseBaseNode.ReadText("PressFGColor", string.Empty); }
            set { if (StyleHouseBaseNode.ReadText("PressFGColor", string.Empty) != value) StyleHouseBaseNode.WriteText("PressFGColor", value.StartsWith("\"") ? value : "\"" + value + "\""); }
        }

        /// <summary>
        /// Gets or sets the color of the blink background.
        /// </summary>
        /// <value>The color of the blink background.</value>
        public string BlinkBackgroundColor
        {
            get { return StyleHouseBaseNode.ReadText("BlinkBGColor", string.Empty); }
            set { if (StyleHouseBaseNode.ReadText("BlinkBGColor", string.Empty) != value) StyleHouseBaseNode.WriteText("BlinkBGColor", value.StartsWith("\"") ? value : "\"" + value + "\""); }
        }

        /// <summary>
        /// Gets or sets the color of the blink font.
        /// </summary>
        /// <value>The color of the blink font.</value>
        public string BlinkFontColor
        {
            get { return StyleHouseBaseNode.ReadText("BlinkFGColor", string.Empty); }
            set { if (StyleHouseBaseNode.ReadText("BlinkFGColor", string.Empty) != value) StyleHouseBaseNode.WriteText("BlinkFGColor", value.StartsWith("\"") ? value : "\"" + value + "\""); }
        }

        /// <summary>
        /// Gets or sets the on click.
        /// </summary>
        /// <value>The on click.</value>
        public string PrgOnClick
        {
            // Program text is stored on the node itself and written exactly as given, with no
            // quoting, unlike the color settings.
            get { return ReadText("PrgClick", string.Empty); }
            set { if (ReadText("PrgClick", string.Empty) != value) WriteText("PrgClick", value); }
        }

        /// <summary>
        /// Gets or sets the on press.
        /// </summary>
        /// <value>The on press.</value>
        public string PrgOnPress
        {
            // Stored raw under PrgPress, next to PrgClick, on the node's own keys.
            get { return ReadText("PrgPress", string.Empty); }
            set { if (ReadText("PrgPress", string.Empty) != value) WriteText("PrgPress", value); }
        }

        /// <summary>
        /// Gets or sets the pressed condition.
        /// </summary>
        /// <value>The pressed condition.</value>
        public string Pressed
        {
            // Kept as free text under "Pressed"; the setter neither checks nor quotes it.
            get { return ReadText("Pressed", string.Empty); }
            set { if (ReadText("Pressed", string.Empty) != value) WriteText("Pressed", value); }
        }

        /// <summary>
        /// Gets or sets whether the button is inverted when pressed.
        /// </summary>
        /// <value>The invert if pressed flag.</value>
        public string InvertIfPressed
        {
        // Stored as a string, not a bool, so any text written here is kept as is.
        get { return ReadText("InvertIfPressed", string.Empty); }
        set { if (ReadText("InvertIfPressed", string.Empty) != value) WriteText("InvertIfPressed", value); }
        }

        /// <summary>
        /// Gets or sets the picture of the button.
        /// </summary>
        /// <value>The picture.</value>
        public string Symbol
        {
            // The picture is stored under the key "Picture" even though the property is named
            // Symbol.
            get { return ReadText("Picture", string.Empty); }
            // Quoting is decided only after the change check, so the value is compared in its raw
            // form.
            set { if (ReadText("Picture", string.Empty) != value) {

                // If Path.HasExtension throws on the given text, the exception is swallowed and
                // the value is written without quotes.
                try
                {
                        // A value with a file extension, such as icon.png, is treated as a file
                        // name; a value without one, such as icon, is left as written.
                        if (Path.HasExtension(value))
                        {
                            // Example: icon.png becomes "icon.png" before it is stored.
                            value = "\"" + value + "\"";
                        }
                        }
                        catch (Exception)
                        {
                        }
                        // Runs whether or not quoting happened, so the new picture is always
                        // written once the value has changed.
                        WriteText("Picture", value); } }
        }

        /// <summary>
        /// Gets or sets the on click.
        /// </summary>
        /// <value>The on click.</value>
        public string OpenLinkOnClick
        {
            // Link target stored raw under LinkClick, with no quoting.
            get { return ReadText("LinkClick", string.Empty); }
            set { if (ReadText("LinkClick", string.Empty) != value) WriteText("LinkClick", value); }
        }

        /// <summary>
        /// Gets or sets the phone nr call button.
        /// </summary>
        /// <value>The phone nr call button.</value>
        public string CallPhoneNrOnClick
        {
            // Read back as stored, so a number that matched one of the patterns below comes back
            // with its surrounding quotes.
            get { return ReadText("CallPhoneNr", string.Empty); }
            set {
                // Accepts an optional leading group made of an optional '(', an optional '+',
                // digits and an optional ')', followed by any mix of digits, '_', '-', '(' and
                // ')'. Example: +49(0)301234 matches, with +49 as the group and (0)301234 as the
                // rest. The empty string also matches, so it is stored as a pair of quotes.
                Regex r = new Regex(@"^(\(?\+?[0-9]*\)?)?[0-9_\-\(\)]*$");
                // A second form that allows spaces: an optional +country prefix followed by either
                // (digits) or -digits-, then an optional 0, a digit 1-9, and then digits, '-' or
                // spaces. Example: 0301 234 fails the first pattern because of the space but
                // matches this one.
                Regex r2 = new Regex(@"^(\+[1-9][0-9]*(\([0-9]*\)|-[0-9]*-))?[0]?[1-9][0-9\- ]*$");
                // A value matching either pattern is treated as a number literal; anything else,
                // for example text with letters or '*', is stored unquoted.
                if (r.IsMatch(value) || r2.IsMatch(value) )
                {
                    // Unlike the color setters, this adds quotes without checking whether the
                    // value already starts with one, so an input that is already quoted fails both
                    // patterns and is left as is.
                    value = "\"" + value + "\"";
                }
                // The change check runs after quoting, so it compares the quoted form with the
                // stored value.
                if (ReadText("CallPhoneNr", string.Empty) != value) WriteText("CallPhoneNr", value); }
        }

        /// <summary>
        /// Gets or sets the font face of the button.
        /// </summary>
        /// <value>The font face.</value>
        public string FontFace
        {
            get { return StyleHouseBaseNode.ReadText("ButtonFontFace", string.Empty); }
            // The font face gets the quoting rule of the color settings.
            set { if (StyleHouseBaseNode.ReadText("ButtonFontFace", string.Empty) != value) StyleHouseBaseNode.WriteText("ButtonFontFace", value.StartsWith("\"") ? value : "\"" + value + "\""); }
        }

        /// <summary>
        /// Gets or sets the size of the font of the button.
        /// </summary>
        /// <value>The size of the font.</value>
        public string FontSize
        {
            get { return StyleHouseBaseNode.ReadText("ButtonFontSize", string.Empty); }
            // Font size is written raw with no quotes, unlike the font face.
            set { if (StyleHouseBaseNode.ReadText("ButtonFontSize", string.Empty) != value) StyleHouseBaseNode.WriteText("ButtonFontSize", value); }
        }

        /// <summary>
        /// Gets or sets the transperency of the button.
        /// </summary>
        /// <value>The transperency.</value>
        public string Transperency
        {
            get { return StyleHouseBaseNode.ReadText("ButtonBGOpacity", string.Empty); }
            // Opacity is stored raw under ButtonBGOpacity.
            set { if (StyleHouseBaseNode.ReadText("ButtonBGOpacity", string.Empty) != value) StyleHouseBaseNode.WriteText("ButtonBGOpacity", value); }
        }

        /// <summary>
        /// Gets or sets the blink of the button.
        /// </summary>
        /// <value>The blink.</value>
        public string Blink
        {
            get { return StyleHouseBaseNode.ReadText("Blink", string.Empty); }
            // Blink, BlinkInterval and Flat are plain style values written without quoting.
            set { if (StyleHouseBaseNode.ReadText("Blink", string.Empty) != value) StyleHouseBaseNode.WriteText("Blink", value); }
        }

        /// <summary>
        /// Gets or sets the blink interval of the button.
        /// </summary>
        /// <value>The blink interval.</value>
        public string BlinkInterval
        {
            get { return StyleHouseBaseNode.ReadText("BlinkInterval", string.Empty); }
            set { if (StyleHouseBaseNode.ReadText("BlinkInterval", string.Empty) != value) StyleHouseBaseNode.WriteText("BlinkInterval", value); }
        }

        /// <summary>
        /// Gets or sets the flat of the button.
        /// </summary>
        /// <value>The flat.</value>
        public string Flat
        {
            get { return StyleHouseBaseNode.ReadText("Flat", string.Empty); }
            set { if (StyleHouseBaseNode.ReadText("Flat", string.Empty) != value) StyleHouseBaseNode.WriteText("Flat", value); }
        }

        /// <summary>
        /// Gets the alarm commands.
        /// </summary>
        public static ListItem[] GetAlarmCommands()
        {
            // Each ListItem pairs a label built from label members not declared in this class with
            // an AlarmZoneSet command for %device%. The second argument is the zone code text.
            ListItemCollection ret = new ListItemCollection();
            ret.Add(new ListItem(Alarm + " " + Armed, "AlarmZoneSet %device%, \"S1\", \"\""));
            ret.Add(new ListItem(Alarm + " " + Unarmed, "AlarmZoneSet %device%, \"R0\", \"\""));
            // Where a Value has a '|', a second expression follows it, here
            // AlarmZoneStatusIs(%device%,"1"), matching the label's wording for when the button
            // shows as pressed.
            ret.Add(new ListItem(Alarm + " " + Armed + "(" + PressedWhenArmed + ")", "AlarmZoneSet %device%, \"R1\", \"\" | AlarmZoneStatusIs (%device%,\"1\")"));
            ret.Add(new ListItem(Alarm + " " + Armed + "(" + PressedWhenAlarm + ")", "AlarmZoneSet %device%, \"AA\", \"\" |  AlarmZoneStatusIs (%device%,\"4\")"));
            ret.Add(new ListItem(Alarm + " " + Off, "AlarmZoneSet %device%, \"H0\", \"\""));
            ret.Add(new ListItem(Alarm + " " + Reset + " " + Armed, "AlarmZoneSet %device%, \"R1\", \"\""));
            ret.Add(new ListItem(Alarm + " " + Reset + " " + Unarmed, "AlarmZoneSet %device%, \"R0\", \" \""));
            // ListItemCollection only enumerates as non-generic IEnumerable, so Cast is needed
            // before ToArray. The array keeps insertion order, which is the order the choices are
            // listed in.
            return ret.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Gets the camera commands.
        /// </summary>
        public static ListItem[] GetCameraCommands()
        {
            ListItemCollection ret = new ListItemCollection();
            // The three camera entries have no '|' part, so no pressed expression comes with them.
            ret.Add(new ListItem(Start + " " + Record, "RecCameraVideo %device% , 0"));
            ret.Add(new ListItem(Stop + " " + Record, "StopCameraVideo %device%"));
            ret.Add(new ListItem(Picture + " " + Record, "RecCameraPhoto %device%"));
            return ret.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Gets the dimmer commands.
        /// </summary>
        public static ListItem[] GetDimmerCommands()
        {
            ListItemCollection ret = new ListItemCollection();
            // Dimmer commands carry %speed% alongside %device%; both stay as placeholders in the
            // text.
            ret.Add(new ListItem(On + " " + LastValue + "(" + PressedWhenOn + ")", "ToggleDimmerX  %device% , %speed% |GetDimmerValue(%device%)>0"));
            ret.Add(new ListItem(On + "100%(" + PressedWhenOn + ")", "SetDimmerValue %device%,255,%speed% |GetDimmerValue(%device%)>0"));
            ret.Add(new ListItem(On + "100%(" + PressedWhenFullOn + ")", "SetDimmerValue %device%,255,%speed% |GetDimmerValue(%device%)>250"));
            // The two Off entries send the same DimmerOff command and differ only in the
            // expression after '|': =-1 for the entry labelled as never pressed, =0 for the one
            // pressed when off.
            ret.Add(new ListItem(Off + "(" + PressedNot + ")", "DimmerOff %device%,%speed%|GetDimmerValue(%device%)=-1"));
            ret.Add(new ListItem(Off + "(" + PressedWhenOff + ")", "DimmerOff %device%,%speed%|GetDimmerValue(%device%)=0"));
            ret.Add(new ListItem(On + "/" + Off + "(" + PressedWhenOn + ")", "ToggleDimmerX %device%,%speed%|GetDimmerValue(%device%)>1"));
            ret.Add(new ListItem(On + "/" + Off + " 100%(" + PressedWhenOn + ")", "ToggleDimmer %device%,0,255,%speed%|GetdimmerValue(%device%)>1"));
            ret.Add(new ListItem(On + "/" + Off + " 100%(" + PressedWhenFullOn + ")", "ToggleDimmer %device%,0,255,%speed%|GetdimmerValue(%device%)>250"));
            // The set-value steps map 10% to 25 and go up by 25 per step, so 40% sends 100 and 90%
            // sends 225. Each entry's expression checks for that same value with "=".
            ret.Add(new ListItem(SetValueTo + "- 10%(" + PressedWhenSetValueReached + ")", "SetDimmerValue %device%,25,%speed%|GetDimmerValue(%device%)=25"));
            ret.Add(new ListItem(SetValueTo + "- 20%(" + PressedWhenSetValueReached + ")", "SetDimmerValue %device%,50,%speed%|GetDimmerValue(%device%)=50"));
            ret.Add(new ListItem(SetValueTo + "- 30%(" + PressedWhenSetValueReached + ")", "SetDimmerValue %device%,75,%speed%|GetDimmerValue(%device%)=75"));
            ret.Add(new ListItem(SetValueTo + "- 40%(" + PressedWhenSetValueReached + ")", "SetDimmerValue %device%,100,%speed%|GetDimmerValue(%device%)=100"));
            ret.Add(new ListItem(SetValueTo + "- 50%(" + PressedWhenSetValueReached + ")", "SetDimmerValue %device%,125,%speed%|GetDimmerValue(%device%)=125"));
            ret.Add(new ListItem(SetValueTo + "- 60%(" + PressedWhenSetValueReached + ")", "SetDimmerValue %device%,150,%speed%|GetDimmerValue(%device%)=150"));
            ret.Add(new ListItem(SetValueTo + "- 70%(" + PressedWhenSetValueReached + ")", "SetDimmerValue %device%,175,%speed%|GetDimmerValue(%device%)=175"));
            ret.Add(new ListItem(SetValueTo + "- 80%(" + PressedWhenSetValueReached + ")", "SetDimmerValue %device%,200,%speed%|GetDimmerValue(%device%)=200"));
            ret.Add(new ListItem(SetValueTo + "- 90%(" + PressedWhenSetValueReached + ")", "SetDimmerValue %device%,225,%speed%|GetDimmerValue(%device%)=225"));
            // The 100% step sends 255 and uses >250 instead of an exact equality, the same as the
            // full-on entries above.
            ret.Add(new ListItem(SetValueTo + "- 100%(" + PressedWhenFullOn + ")", "SetDimmerValue %device%,255,%speed%|GetDimmerValue(%device%)>250"));
            return ret.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Gets the relais commands.
        /// </summary>
        public static ListItem[] GetRelaisCommands()
        {
            ListItemCollection ret = new ListItemCollection();
            // Only the Off entries carry a '|' expression; On and the toggle have none.
            ret.Add(new ListItem(On, "RelaisOn %device%"));
            ret.Add(new ListItem(Off + " (" + PressedWhenOff + ")", "RelaisOff %device%|GetRelaisValue(%device%)=0"));
            ret.Add(new ListItem(Off + " (" + PressedNot + ")", "RelaisOff %device%|GetRelaisValue(%device%)=-1"));
            ret.Add(new ListItem(On + "/" + Off, "ToggleRelais %device%"));
            return ret.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Gets the shutter commands.
        /// </summary>
        public static ListItem[] GetShutterCommands()
        {
            ListItemCollection ret = new ListItemCollection();
            // Up and Down each come in two variants that send the same command with different
            // thresholds: >250 or <5 for fully up or down, >5 or <250 for not down or not up.
            ret.Add(new ListItem(Up + "(" + PressedWhenFullUp + ")", "ShutterUp %device%|GetShutterValue(%device%)>250"));
            ret.Add(new ListItem(Up + "(" + PressedWhenNotDown + ")", "ShutterUp %device%|GetShutterValue(%device%)>5"));
            ret.Add(new ListItem(Down + "(" + PressedWhenFullDown + ")", "ShutterDown %device%|GetShutterValue(%device%)<5"));
            ret.Add(new ListItem(Down + "(" + PressedWhenNotUp + ")", "ShutterDown %device%|GetShutterValue(%device%)<250"));
            ret.Add(new ListItem(Stop, "ShutterStop %device%"));
            // The percentage values come from TenP through HundretP, which are not declared in
            // this class; a height entry puts the value in the first slot and -1 in the second.
            ret.Add(new ListItem(Height + "- 10%", "SetShutterValue %device%," + TenP.ToString() + ",-1"));
            ret.Add(new ListItem(Height + "- 20%", "SetShutterValue %device%," + TwentyP.ToString() + ",-1"));
            ret.Add(new ListItem(Height + "- 30%", "SetShutterValue %device%," + ThirtyP.ToString() + ",-1"));
            ret.Add(new ListItem(Height + "- 40%", "SetShutterValue %device%," + FourtyP.ToString() + ",-1"));
            ret.Add(new ListItem(Height + "- 50%", "SetShutterValue %device%," + FiftyP.ToString() + ",-1"));
            ret.Add(new ListItem(Height + "- 60%", "SetShutterValue %device%," + SixtyP.ToString() + ",-1"));
            ret.Add(new ListItem(Height + "- 70%", "SetShutterValue %device%," + SeventyP.ToString() + ",-1"));
            ret.Add(new ListItem(Height + "- 80%", "SetShutterValue %device%," + EightyP.ToString() + ",-1"));
            ret.Add(new ListItem(Height + "- 90%", "SetShutterValue %device%," + NeighntyP.ToString() + ",-1"));
            ret.Add(new ListItem(Height + "- 100%", "SetShutterValue %device%," + HundretP.ToString() + ",-1"));
            // Blind-position entries swap the slots: -1 first, and the percentage value second.
            ret.Add(new ListItem(Blindposition + "- 10%", "SetShutterValue %device%,-1," + TenP.ToString()));
            ret.Add(new ListItem(Blindposition + "- 20%", "SetShutterValue %device%,-1," + TwentyP.ToString()));
            ret.Add(new ListItem(Blindposition + "- 30%", "SetShutterValue %device%,-1," + ThirtyP.ToString()));
            ret.Add(new ListItem(Blindposition + "- 40%", "SetShutterValue %device%,-1," + FourtyP.ToString()));
            ret.Add(new ListItem(Blindposition + "- 50%", "SetShutterValue %device%,-1," + FiftyP.ToString()));
            ret.Add(new ListItem(Blindposition + "- 60%", "SetShutterValue %device%,-1," + SixtyP.ToString()));
            ret.Add(new ListItem(Blindposition + "- 70%", "SetShutterValue %device%,-1," + SeventyP.ToString()));
            ret.Add(new ListItem(Blindposition + "- 80%", "SetShutterValue %device%,-1," + EightyP.ToString()));
            ret.Add(new ListItem(Blindposition + "- 90%", "SetShutterValue %device%,-1," + NeighntyP.ToString()));
            ret.Add(new ListItem(Blindposition + "- 100%", "SetShutterValue %device%,-1," + HundretP.ToString()));
            // The four tri-state entries send the same ShutterTriState command and differ only in
            // the threshold after '|'; this one uses >= where the plain Up entry uses >.
            ret.Add(new ListItem(Up + "/" + Stop + "/" + Down + "(" + PressedWhenFullUp + ")", "ShutterTriState %device% , \"\" |GetShutterValue(%device%)>=250"));
            ret.Add(new ListItem(Up + "/" + Stop + "/" + Down + "(" + PressedWhenNotUp + ")", "ShutterTriState %device% , \"\" |GetShutterValue(%device%)<250"));
            ret.Add(new ListItem(Up + "/" + Stop + "/" + Down + "(" + PressedWhenFullDown + ")", "ShutterTriState %device% , \"\" |GetShutterValue(%device%)<5"));
            ret.Add(new ListItem(Up + "/" + Stop + "/" + Down + "(" + PressedWhenNotDown + ")", "ShutterTriState %device% , \"\" |GetShutterValue(%device%)>5"));
            return ret.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Gets the rcu sender commands.
        /// </summary>
        public static ListItem[] GetRcuSenderCommands()
        {
            // Yields an empty array; the RcuSender entries come from the node's CommandList in the
            // HBNode overload.
            ListItemCollection ret = new ListItemCollection();
            return ret.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Gets the whiteware commands.
        /// </summary>
        public static ListItem[] GetWhitewareCommands()
        {
            ListItemCollection ret = new ListItemCollection();
            // Two plain commands with no '|' expression.
            ret.Add(new ListItem(Start,  "WhitewareStart %device%"));
            ret.Add(new ListItem(Stop,  "WhitewareStop %device%"));
            return ret.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Gets the media tube commands.
        /// </summary>
        public static ListItem[] GetMediaTubeCommands()
        {
            ListItemCollection ret = new ListItemCollection();
            // Both Off entries send the same AudioStop command and differ only in their labels.
            ret.Add(new ListItem(Off + " (" + PressedWhenOn + ")", "AudioStop %device%"));
            ret.Add(new ListItem(Off + " (" + PressedWhenOff + ")", "AudioStop %device%"));

            // Creates new HBMusic and HBRadioChannel objects on every call, so the playlist and
            // favorite entries reflect whatever they return at that moment.
            HBMusic music = new HBMusic();
            List<string> items = music.GetAudioPlayLists();
            foreach (var item in items)
            {
                // The label shows the name with underscores turned into spaces, while the command
                // keeps the raw name in quotes. Example: Road_Trip shows as "Playlist: Road Trip"
                // and sends "Road_Trip".
                ret.Add(new ListItem(Playlist + ": " + item.Replace("_", " "), "AudioPlayPlaylist %device% , \"" + item + "\", False , False"));
            }

            HBRadioChannel radio = new HBRadioChannel();
            List<string> radioitems = radio.GetRadioFavorites();
            foreach (var item in radioitems)
            {
                // Radio favorites follow the same rule: spaces in the label, the raw name in the
                // command, then the fixed "A" and empty-string arguments.
                ret.Add(new ListItem(RadioFavorite + ": " + item.Replace("_", " "), "AudioPlayFavRadio %device% , \"" + item + "\",\"A\",\"\""));
            }
            return ret.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Gets the director commands.
        /// </summary>
        public static ListItem[] GetDirectorCommands()
        {
            ListItemCollection ret = new ListItemCollection();
            // Four speed and direction combinations, each a one-argument command on %device%.
            ret.Add(new ListItem(Setvalue + " " + Slow + " " + Increase, "IncrementDirectorSlow %device%"));
            ret.Add(new ListItem(Setvalue + " " + Fast + " " + Increase, "IncrementDirectorFast %device%"));
            ret.Add(new ListItem(Setvalue + " " + Slow + " " + Decrease, "DecrementDirectorSlow %device%"));
            ret.Add(new ListItem(Setvalue + " " + Fast + " " + Decrease, "DecrementDirectorFast %device%"));
            return ret.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Gets the commands by type.
        /// </summary>
        /// <param name="type">Der Typ</param>
        public override ListItem[] GetCommandsForType(HouseBaseType type)
        {
            // The matching static list is copied into a fresh collection and then turned into a
            // new array.
            ListItemCollection ret = new ListItemCollection();

            switch (type)
            {
                // Types with no case of their own, including None, go to the default branch.
                case HouseBaseType.Alarm:
                    ret.AddRange(GetAlarmCommands());
                    break;

                case HouseBaseType.Director:
                    ret.AddRange(GetDirectorCommands());
                    break;

                case HouseBaseType.Camera:
                    ret.AddRange(GetCameraCommands());
                    break;

                case HouseBaseType.RcuSender:
                    // This case adds nothing because GetRcuSenderCommands is empty, so RcuSender
                    // yields an empty array, unlike the single blank item from default.
                    ret.AddRange(GetRcuSenderCommands());
                    break;

                case HouseBaseType.Whiteware:
                    ret.AddRange(GetWhitewareCommands());
                    break;

                case HouseBaseType.MediaTube:
                    ret.AddRange(GetMediaTubeCommands());
                    break;

                case HouseBaseType.Relais:
                    ret.AddRange(GetRelaisCommands());
                    break;

                case HouseBaseType.Dimmer:
                    ret.AddRange(GetDimmerCommands());
                    break;

                case HouseBaseType.Shutter:
                    ret.AddRange(GetShutterCommands());
                    break;

                default:
                    // Unmatched types get exactly one item with empty text and value, so the
                    // result is never an empty array for them.
                    ret.Add(new ListItem( "", string.Empty ));
                    break;
            }
            return ret.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Return the HouseBase commands for an not hb node eg Scene.
        /// </summary>
        /// <param name="nonHbType">Der Typ.</param>
        /// <returns>Returns the List of Leader Items for the given nonhbtype.</returns>
        public override ListItem[] GetCommandsForType(string nonHbType)
        {
            // Handles names of things that are not device nodes, such as memory, scenes, function
            // and panel.
            ListItemCollection ret = new ListItemCollection();

            // The name is trimmed and lowercased, so " Scenes " matches "scenes". Unknown names
            // fall through with no default and give an empty array. A null name throws at Trim.
            switch (nonHbType.Trim().ToLower())
            {
                case "memory":
                    ret.Add(new ListItem(Memo + ":  " + On, "SetMemo %device%, True"));
                    ret.Add(new ListItem(Memo + ":  " + Off, "SetMemo %device%, False"));
                    // The two memo toggles send the same ToggleMemo command; they differ in the
                    // default argument passed to GetMemo and in the text the result is compared
                    // with, "True" or "False".
                    ret.Add(new ListItem(Memo + ":  " + On + "/" + Off + "(" + PressedWhenOn + ")", "ToggleMemo %device%, True , False |GetMemo(%device%,False)=\"True\""));
                    ret.Add(new ListItem(Memo + ":  " + On + "/" + Off + "(" + PressedWhenOff + ")", "ToggleMemo %device%, True , False |GetMemo(%device%,True)=\"False\""));
                    break;

                case "scenes":
                    // The scene entry carries both %device% and %speed% and checks IsSceneActive
                    // after '|'.
                    ret.Add(new ListItem(Run + " (" + PressedWhenActive + ")", "RunScene %device% ,%speed%|IsSceneActive( %device%, 8,\"\")"));
                    break;

                case "function":
                    // RunFunction is sent with five empty string arguments after the device.
                    ret.Add(new ListItem(Run, "RunFunction %device%  ,\"\",\"\",\"\",\"\",\"\""));
                    break;

                case "panel":
                    // The Value here is a quoted page path with %device% as the Panel query
                    // parameter, not a command.
                    ret.Add(new ListItem(Show, "\"/Visi2/panels/computer/Panel/ShowPanel.aspx?Panel=%device%\""));
                    break;
            }
            return ret.Cast<ListItem>().ToArray();
        }

        /// <summary>
        /// Gets the commands by hb node type.
        /// </summary>
        /// <param name="houseBaseNode">Die HB Node.</param>
        public override ListItem[] GetCommandsForType(HBNode houseBaseNode)
        {
            // Only MediaTube, Director and RcuSender nodes are handled; any other node type gives
            // an empty array, with no blank fallback item.
            ListItemCollection ret = new ListItemCollection();
            if (houseBaseNode.HouseBaseType == HouseBaseType.MediaTube)
            {
                // The static media list (stop, playlists, radio favorites) comes first, and the
                // tube's own sources are appended after it.
                ret.AddRange(GetMediaTubeCommands());
                // The tube is built from the node's HouseBasePath, so the sources listed are those
                // of this particular device.
                HBMediaTube tube= new  HBMediaTube(houseBaseNode.HouseBasePath);
                List<string>items = tube.GetSources();
                foreach (var item in items)
                {
                    // The label comes from the PANELNODE_BUTTON_SWITCH_TO_SOURCE resource format,
                    // with underscores shown as spaces; the command keeps the raw source name in
                    // quotes.
                    ret.Add(new ListItem(string.Format(ResourceHB.PANELNODE_BUTTON_SWITCH_TO_SOURCE, item.Replace("_", " ")), "TubeSelectSource %device% , \"" + item + "\""));
                }
            }
            else if (houseBaseNode.HouseBaseType == HouseBaseType.Director)
            {
                ret.AddRange(GetDirectorCommands());
                // The presets are read from a director built for this node's path and appended
                // after the four static director commands.
                HBDirector director = new HBDirector(houseBaseNode.HouseBasePath);
                List<string> items = director.GetPresets();
                foreach (var item in items)
                {
                    // SetDirectorPreset carries no %device% placeholder, only the quoted raw
                    // preset name.
                    ret.Add(new ListItem(Preset + ": "+ item.Replace("_", " ") , "SetDirectorPreset \"" + item + "\""));
                }
            }
            else if (houseBaseNode.HouseBaseType == HouseBaseType.RcuSender)
            {
                ret.AddRange(GetRcuSenderCommands());
                // The sender is built for this node's path, and each key/value pair in its
                // CommandList becomes one entry.
                HBRCUSender sender = new HBRCUSender(houseBaseNode.HouseBasePath);
                List<KeyValuePair<string, string>> items = sender.CommandList;
                foreach (var item in items)
                {
                    // Key and value are joined with ';' inside a single quoted argument. Example:
                    // key TV and value Power produce "TV;Power".
                    ret.Add(new ListItem(Command +": "+ item.Key + ": " + item.Value + " " + Run, "SendRCUCommand %device% , \"" + item.Key + ";" + item.Value + "\""));
                }
            }
            // For each node type handled, the static entries come first and the device-specific
            // ones follow in the order their source lists return them.
            return ret.Cast<ListItem>().ToArray();

        }

    }
}
