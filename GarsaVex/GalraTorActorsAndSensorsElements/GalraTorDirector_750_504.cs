/*
 * Manages one director actor of type 750_504 through settings kept as text files under the house
 * base path. The constructor installs this variant's high- and low-priority file sets. Each call
 * of CheckForSpecificChanges first creates any missing setting and description files. It then
 * compares each setting with its "Last" copy and appends config or event telegrams to the caller's
 * list. A "Last" copy is written only after its telegrams are queued, so later calls queue nothing
 * until a setting changes again. ProcessSpecificTelegram does nothing, so incoming telegrams get
 * no handling specific to this variant.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using HouseBaseData;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    /// <summary>class GalraTorDirector_750_504</summary>
    public class GalraTorDirector_750_504: GalraTorDirector
    {
        /// <summary>
        /// Type name string for this director variant, held in a public static field.
        /// </summary>
        public static string ELEMENT_TYPE = "Director_750_504";
        
        /// <summary>
        /// Adds no file names of its own; it only gives this variant its own type for the
        /// high-priority file set.
        /// </summary>
        public class HighPriorityFiles_750_504 : HighPriorityFiles
        {
        }

        /// <summary>
        /// Each name is the key of a setting for ReadText and WriteText. With a "Last" prefix it is
        /// the key of the copy of the value last sent, and with ".txt.desc" appended it names the
        /// setting's description file.
        /// </summary>
        public class LowPriorityFiles_750_504 : LowPriorityFiles
        {
            /// <summary>
            /// Integral share of the controller, with a text default of 10.0 and sent as
            /// DirectorsIAnteil.
            /// </summary>
            public static string Parameter_I = "Parameter_I";
            /// <summary>
            /// Proportional share of the controller, with a text default of 2.0 and sent as
            /// DirectorsPAnteil.
            /// </summary>
            public static string Parameter_P = "Parameter_P";
            /// <summary>
            /// PWM cycle length in minutes, converted to milliseconds before it is sent.
            /// </summary>
            public static string PWMCycleInMin = "PWMCycleInMin";
            /// <summary>
            /// Valve protection switch, read into the local valveSafe and sent as a single flag
            /// byte.
            /// </summary>
            public static string ValveSave = "ValveSave";
            /// <summary>
            /// Value forwarded as a SetStellWert event whenever it moves by more than 0.01 from its
            /// Last copy.
            /// </summary>
            public static string FeedbackValue = "FeedbackValue";
            /// <summary>
            /// One-shot flag: while true, a ValveFinder event is queued and the flag is then
            /// written back as false.
            /// </summary>
            public static string ValveFinder = "ValveFinder";
            /// <summary>
            /// One-shot flag that queues a 600-second on command and is then cleared.
            /// </summary>
            public static string ValveOnFor10Min = "ValveOnFor10Min";
        }


        /// <summary>Standard constructor</summary>
        public GalraTorDirector_750_504(string houseBasePath) : base(houseBasePath)
        {
            // The base constructor runs first, so these assignments replace any file sets it
            // created with this variant's instances.
            highPriorityFiles = new HighPriorityFiles_750_504();
            lowPriorityFiles = new LowPriorityFiles_750_504();
        }
        
        /// <summary>check child specific telegram</summary>
        public override void ProcessSpecificTelegram(OblerioData oblerioData)
        {
        }

        /// <summary>handle changes</summary>
        public override void CheckForSpecificChanges(List<OblerioData> dataList)
        {
            // Defaults are written only when a file is missing, so values the user has set are
            // never overwritten.
            if (!ExistsText(LowPriorityFiles_750_504.Parameter_I)) WriteText(LowPriorityFiles_750_504.Parameter_I, "10.0");
            if (!ExistsText(LowPriorityFiles_750_504.Parameter_P)) WriteText(LowPriorityFiles_750_504.Parameter_P, "2.0");
            if (!ExistsText(LowPriorityFiles_750_504.PWMCycleInMin)) WriteText(LowPriorityFiles_750_504.PWMCycleInMin, "15.0");
            // The default for ValveFinder and ValveOnFor10Min is true, so a new element sends both
            // one-shot commands on its first check and then resets them to false.
            if (!ExistsText(LowPriorityFiles_750_504.ValveSave)) WriteText(LowPriorityFiles_750_504.ValveSave, "true");
            if (!ExistsText(LowPriorityFiles_750_504.FeedbackValue)) WriteText(LowPriorityFiles_750_504.FeedbackValue, "0");
            if (!ExistsText(LowPriorityFiles_750_504.ValveFinder)) WriteText(LowPriorityFiles_750_504.ValveFinder, "true");
            if (!ExistsText(LowPriorityFiles_750_504.ValveOnFor10Min)) WriteText(LowPriorityFiles_750_504.ValveOnFor10Min, "true");

            // A description file is created only when missing, so edited descriptions are kept;
            // the text format is key=value lines ended by CRLF and a blank line.
            if (!ExistsFile(LowPriorityFiles_750_504.Parameter_I + ".txt.desc", ""))
            {
                // The description file is written straight to HouseBasePath through IOAccess,
                // while its existence is checked through ExistsFile with an empty second argument.
                var path = Path.Combine(HouseBasePath, LowPriorityFiles_750_504.Parameter_I + ".txt.desc");
                // Each line is a Key=Value pair: Desc and LongDesc hold the help text, Prg and
                // Color are fixed, and ConfigPageEntry gives the setting's label.
                var text = "Desc=Integraler Anteil der Regelung in Prozent pro Grad Temperaturdifferenz und Stunde. Entspricht der Trägheit welche der entsprechende Heiz- oder Kühlkreis gegenüber dem Rückkanal (Temperaturfühler) aufweist\r\n" +
                           "LongDesc = Integraler Anteil der Regelung in Prozent pro Grad Temperaturdifferenz und Stunde. Entspricht der Trägheit welche er entsprechende Heiz oder Kühlkreis gegenüber dem Rückkanal(Temperaturfühler) aufweist\r\n" +
                           "Prg = False\r\n" +
                           "Color = Y\r\n" +
                           "Example =\r\n" +
                           "ConfigPageEntry = Regelwert Integral\r\n" +
                           "\r\n";
                // The bytes stored for the umlauts depend on the runtime's default encoding,
                // because no fixed encoding is named.
                IOAccess.FileWriteAllText(path, text, Encoding.Default);
            }

            if (!ExistsFile(LowPriorityFiles_750_504.Parameter_P + ".txt.desc", ""))
            {
                var path = Path.Combine(HouseBasePath, LowPriorityFiles_750_504.Parameter_P + ".txt.desc");
                var text = "Desc=Proportionaler Anteil der Regelung in Prozent pro Grad Temperaturdifferenz. Dies entspricht dem minimalen proportionalen Verlauf zwischen Temperaturdifferenz und Ventilöffnung\r\n" +
                           "LongDesc=Proportionaler Anteil der Regelung in Prozent pro Grad Temperaturdifferenz. Dies entspricht dem minimalen Propotionalen Verlauf zwischen Temperaturdiferenz und Ventilöffnung\r\n" +
                           "Prg=False\r\n" +
                           "Color=Y\r\n" +
                           "Example=\r\n" +
                           "ConfigPageEntry=Regelwert Proportional\r\n" +
                           "\r\n";
                IOAccess.FileWriteAllText(path, text, Encoding.Default);
            }

            if (!ExistsFile(LowPriorityFiles_750_504.PWMCycleInMin + ".txt.desc", ""))
            {
                var path = Path.Combine(HouseBasePath, LowPriorityFiles_750_504.PWMCycleInMin + ".txt.desc");
                var text = "Desc=Zyklusdauer in Minuten des Pulsweitensignals. Ist abhängig vom gewählten Ventil\r\n" +
                           "LongDesc=Zyklusdauer des Pulsweitensignals. Ist abhängig vom gewählten Ventil\r\n" +
                           "Prg=False\r\n" +
                           "Color=Y\r\n" +
                           "Example=\r\n" +
                           "ConfigPageEntry=PWM Zykluslänge\r\n" +
                           "\r\n";
                IOAccess.FileWriteAllText(path, text, Encoding.Default);
            }

            if (!ExistsFile(LowPriorityFiles_750_504.ValveSave + ".txt.desc", ""))
            {
                var path = Path.Combine(HouseBasePath, LowPriorityFiles_750_504.ValveSave + ".txt.desc");
                // Boolean settings add Option lines of the form Option=Value=Label, one for True
                // and one for False.
                var text = "Desc=Schaltet den automatischen Ventilschutz (1x pro Woche Ventil voll öffnen) ein\r\n" +
                           "LongDesc=Schaltet den automatischen Ventilschutz (1x pro Woche Ventil voll öffnen) ein\r\n" +
                           "Prg=False\r\n" +
                           "Color=Y\r\n" +
                           "Example=\r\n" +
                           "ConfigPageEntry=Ventilschutz\r\n" +
                           "Option=True=Ventilschutz Ein\r\n" +
                           "Option=False=Ventilschutz Aus\r\n" +
                           "\r\n";
                IOAccess.FileWriteAllText(path, text, Encoding.Default);
            }

            if (!ExistsFile(LowPriorityFiles_750_504.ValveFinder + ".txt.desc", ""))
            {
                var path = Path.Combine(HouseBasePath, LowPriorityFiles_750_504.ValveFinder + ".txt.desc");
                var text = "Desc=Das Ventil wird für 1 Minute ein / aus geschaltet (Blinken), mit einem Induktions Spannungstester kann es so lokalisiert werden\r\n" +
                           "LongDesc=Das Ventil wird für 1 Minute ein / aus geschaltet (Blinken), mit einem Induktions Spannungstester kann es so lokalisiert werden\r\n" +
                           "Prg=False\r\n" +
                           "Color=Y\r\n" +
                           "Example=\r\n" +
                           "ConfigPageEntry=Ventil suchen\r\n" +
                           "Option=True=Ventil suchen Ein\r\n" +
                           "Option=False=Ventil suchen Aus\r\n" +
                           "\r\n";
                IOAccess.FileWriteAllText(path, text, Encoding.Default);
            }

            if (!ExistsFile(LowPriorityFiles_750_504.ValveOnFor10Min + ".txt.desc", ""))
            {
                var path = Path.Combine(HouseBasePath, LowPriorityFiles_750_504.ValveOnFor10Min + ".txt.desc");
                var text = "Desc=Das Ventil wird für 10 Minute ganz geöffnet.\r\n" +
                           "LongDesc=Das Ventil wird für 10 Minute ganz geöffnet.\r\n" +
                           "Prg=False\r\n" +
                           "Color=Y\r\n" +
                           "Example=\r\n" +
                           "ConfigPageEntry=Ventil öffnen\r\n" +
                           "Option=True=Ventil öffnen Ein\r\n" +
                           "Option=False=Ventil öffnen Aus\r\n" +
                           "\r\n";
                IOAccess.FileWriteAllText(path, text, Encoding.Default);
            }

            // The fallback 10 matches the text default written above for the same setting.
            float parameterI = ReadFloatText(LowPriorityFiles_750_504.Parameter_I, 10);
            // The Last* values have no explicit default, so on the first run they differ from the
            // defaults and the whole configuration is sent once.
            float parameterIOld = ReadFloatText("Last" + LowPriorityFiles_750_504.Parameter_I);
            // Fallbacks for P and PWM likewise match their written defaults, 2 and 15.
            float parameterP = ReadFloatText(LowPriorityFiles_750_504.Parameter_P, 2);
            float parameterPOld = ReadFloatText("Last" + LowPriorityFiles_750_504.Parameter_P);
            float pwmCycleInMin = ReadFloatText(LowPriorityFiles_750_504.PWMCycleInMin, 15);
            float pwmCycleInMinOld = ReadFloatText("Last" + LowPriorityFiles_750_504.PWMCycleInMin);
            bool valveSafe = ReadBooleanText(LowPriorityFiles_750_504.ValveSave, true);
            // Both reads fall back to true, so a missing Last copy counts as on: a current value
            // of true matches it, and only false counts as a change.
            bool valveSafeOld = ReadBooleanText("Last" + LowPriorityFiles_750_504.ValveSave, true);

            // The file default "0" and both fallbacks of 0 make new and old equal on a fresh
            // element, so no SetStellWert event is queued until the feedback value is edited.
            float feedbackValueNew = ReadFloatText(LowPriorityFiles_750_504.FeedbackValue, 0);
            float feedbackValueOld = ReadFloatText("Last" + LowPriorityFiles_750_504.FeedbackValue, 0);

            // A tolerance of 0.01 ignores float rounding; if any one parameter changes, all four
            // config telegrams are sent together.
            if ((Math.Abs(parameterI - parameterIOld) > 0.01) ||
                (Math.Abs(parameterP - parameterPOld) > 0.01) ||
                (Math.Abs(pwmCycleInMin - pwmCycleInMinOld) > 0.01) ||
                (valveSafe != valveSafeOld))
            {
                // Telegrams are only appended to dataList in the order I, P, PWM, valve
                // protection; sending them is left to whoever owns the list.
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DirectorsIAnteil, parameterI));
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DirectorsPAnteil, parameterP));
                // The device expects milliseconds: 15 minutes becomes 15 * 60 * 1000 = 900000.
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DirectorsZeitPWM, (int)(pwmCycleInMin * 60 * 1000)));
                // ValveSave is sent as one byte, 1 for on and 0 for off, followed by three zero
                // bytes.
                dataList.Add(new OblerioConfig(AddressSet, true, EConfigFunction.DirectorsVentilschutz, (byte)(valveSafe?1:0), 0, 0, 0));
                // The log shows the PWM cycle in minutes, not the millisecond value placed in the
                // telegram.
                LogAction("Send director config to actor " + AddressSet + ": "+LowPriorityFiles_750_504.Parameter_I+" = " + parameterI + ", "+LowPriorityFiles_750_504.Parameter_P+ " = " + parameterP + ", "+LowPriorityFiles_750_504.PWMCycleInMin+ " = " + pwmCycleInMin + "min, "+LowPriorityFiles_750_504.ValveSave+ " = " + valveSafe);
                // The Last* files are saved only after the telegrams are queued, so the next check
                // compares against what was sent.
                WriteText("Last" + LowPriorityFiles_750_504.Parameter_I, ReadText(LowPriorityFiles_750_504.Parameter_I));
                // Copying the raw setting text rather than the parsed float means both files are
                // parsed the same way on the next check.
                WriteText("Last" + LowPriorityFiles_750_504.Parameter_P, ReadText(LowPriorityFiles_750_504.Parameter_P));
                WriteText("Last" + LowPriorityFiles_750_504.PWMCycleInMin, ReadText(LowPriorityFiles_750_504.PWMCycleInMin));
                WriteText("Last" + LowPriorityFiles_750_504.ValveSave, ReadText(LowPriorityFiles_750_504.ValveSave));
            }

            // Example: a FeedbackValue of 21.5 against a Last value of 21.0 differs by 0.5, so an
            // event carrying 21.5 is queued; 21.005 against 21.0 is ignored.
            if (Math.Abs(feedbackValueNew - feedbackValueOld) > 0.01)
            {
                // The literal keys on the next line equal "Last" plus FeedbackValue and
                // FeedbackValue itself, so they address the same files as the reads above.
                dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.SetStellWert, feedbackValueNew));
                // Only the feedback value is resent, and only when it changes by more than 0.01.
                WriteText("LastFeedbackValue", ReadText("FeedbackValue"));
            }

            // No fallback is passed here because the flag file was created above if it was
            // missing.
            if (ReadBooleanText(LowPriorityFiles_750_504.ValveFinder))
            {
                dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.ValveFinder, 0, 0, 0, 0));
                // The flag is reset right after queuing, so ValveFinder runs once for each time it
                // is set to true.
                WriteBooleanText(LowPriorityFiles_750_504.ValveFinder, false);
            }

            // This check is independent of the finder check above, so one call can queue both
            // events.
            if (ReadBooleanText(LowPriorityFiles_750_504.ValveOnFor10Min))
            {
                // 600 is ten minutes in seconds.
                dataList.Add(new OblerioActorEvent(AddressSet, EFunktionEvent.OnForTimeInS, 600));
                // This is a one-shot command: the flag is cleared so the valve-open command is not
                // repeated on the next check.
                WriteBooleanText(LowPriorityFiles_750_504.ValveOnFor10Min, false);
            }
        }
    }
}
