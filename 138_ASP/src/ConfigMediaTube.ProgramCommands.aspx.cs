/*
 * Drives the media tube configuration page's load. On the first request it fills each program
 * editor with the value currently held in GlobalParameters, and writes four configuration labels
 * from the product properties. On a postback it instead reads the posted event argument; when that
 * argument names a program, it prints the stored value next to the editor's Command.
 * ConfigPrograms reads through to GlobalParameters on every access, so SetPrograms shows whatever
 * is stored at that moment. Page_Load takes one path or the other, so editor values that arrive
 * with a postback are not overwritten from GlobalParameters before the postback handler reads
 * them.
 */
using GSMMediaTubeComServices;
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Diagnostics;

public partial class Panels_Computer_Media_Config_ConfigMediaTube : System.Web.UI.Page
{
    /// <summary>
    /// IsPostBack is false on the first GET of the page and true when the page posts back to
    /// itself; that flag alone chooses between setup and postback handling.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
            SetupConfigMediaTubePage();
        else
            HandlePostbackEvents();
    }

    /// <summary>
    /// Programs are filled before labels. The two steps share no state, so their order only decides
    /// which one's exception is seen first if either fails.
    /// </summary>
    private void SetupConfigMediaTubePage()
    {
        SetPrograms();
        SetLabels();
    }

    /// <summary>
    /// One SetMediaProgram call per editor, each pairing an editor field with the ConfigPrograms
    /// property of the same name minus the Prg prefix. A new program needs its editor field, a
    /// ConfigPrograms property and a line here.
    /// </summary>
    private void SetPrograms()
    {
        SetMediaProgram(PrgPlay, ConfigPrograms.Play);
        SetMediaProgram(PrgStop, ConfigPrograms.Stop);
        SetMediaProgram(PrgMenu, ConfigPrograms.Menu);
        SetMediaProgram(PrgJukebox, ConfigPrograms.Jukebox);
        SetMediaProgram(PrgBalance, ConfigPrograms.Balance);
        SetMediaProgram(PrgBass, ConfigPrograms.Bass);
        SetMediaProgram(PrgClear, ConfigPrograms.Clear);
        SetMediaProgram(PrgEq, ConfigPrograms.Eq);
        SetMediaProgram(PrgFF, ConfigPrograms.FF);
        SetMediaProgram(PrgFR, ConfigPrograms.FR);
        SetMediaProgram(PrgLow, ConfigPrograms.Low);
        SetMediaProgram(PrgMiddle, ConfigPrograms.Middle);
        SetMediaProgram(PrgMotor, ConfigPrograms.Motor);
        SetMediaProgram(PrgNext, ConfigPrograms.Next);
        SetMediaProgram(PrgPreset, ConfigPrograms.Preset);
        SetMediaProgram(PrgPrev, ConfigPrograms.Prev);
        SetMediaProgram(PrgReset, ConfigPrograms.Reset);
        SetMediaProgram(PrgRepeatA, ConfigPrograms.RepeatA);
        SetMediaProgram(PrgRepeatB, ConfigPrograms.RepeatB);
        SetMediaProgram(PrgRepeatSong, ConfigPrograms.RepeatSong);
        SetMediaProgram(PrgRepeatTape, ConfigPrograms.RepeatTape);
        SetMediaProgram(PrgRadio, ConfigPrograms.Radio);
        SetMediaProgram(PrgRandom, ConfigPrograms.Random);
        SetMediaProgram(PrgRewind, ConfigPrograms.Rewind);
        SetMediaProgram(PrgRibbon, ConfigPrograms.Ribbon);
        SetMediaProgram(PrgSeek, ConfigPrograms.Seek);
        SetMediaProgram(PrgSelect, ConfigPrograms.Select);
        SetMediaProgram(PrgShuffle, ConfigPrograms.Shuffle);
        SetMediaProgram(PrgSquelch, ConfigPrograms.Squelch);
        SetMediaProgram(PrgTrebles, ConfigPrograms.Trebles);
        SetMediaProgram(PrgVolume, ConfigPrograms.Volume);
    }

    private void SetLabels()
    {
        // The index is SystemGender minus one into ConfigGender.Genders, with entries taken in
        // enumeration order by ElementAt and shown by Key. A stored 1 shows the first entry and a
        // stored 3 the third. A stored 0 gives index -1, and a value above the entry count runs
        // past the end; ElementAt throws ArgumentOutOfRangeException in both cases and the page
        // load fails. GetProductProperties is called again for each label.
        ConfigRowSystemGender.SetLabel(ConfigGender.Genders.ElementAt((int)(CargoHelper.GetProductProperties().SystemGender - 1)).Key);
        // TunerVolume is shown as its ToString text, with no lookup or offset.
        ConfigRowTunerVolume.SetLabel(CargoHelper.GetProductProperties().TunerVolume.ToString());
        // User gender uses the same one-based lookup into ConfigGender.Genders as system gender,
        // with the same failure for 0 or too large a value.
        ConfigRowUserGender.SetLabel(ConfigGender.Genders.ElementAt((int)(CargoHelper.GetProductProperties().UserGender - 1)).Key);
        // SerialSpeed is one-based into ConfigSerial.Speeds the same way: a stored 1 shows the
        // first speed's Key, and an out-of-range value throws.
        ConfigRowSserialSpeed.SetLabel(ConfigSerial.Speeds.ElementAt((int)(CargoHelper.GetProductProperties().SerialSpeed - 1)).Key);
    }

    private void HandlePostbackEvents()
    {
        #region Switch over Postback event target and set the property value accordingly
        // Debug.Print calls are compiled only when DEBUG is defined. In other builds the prints
        // do not run.
        Debug.Print("Commit postback event for '{0}'", Request.Params["__EVENTARGUMENT"]);

        // __EVENTARGUMENT is the hidden form field that ASP.NET's __doPostBack fills.
        // Request.Params searches query string, form, cookies and server variables in that order,
        // so a query-string value with this name would be found first. A missing argument is null;
        // it matches no case, like any unknown name, and then nothing happens.
        switch (Request.Params["__EVENTARGUMENT"])
        {
            #region PrgPlay Cases
            // Case labels match the exact, case-sensitive argument text. This case, like every one
            // below, only prints the stored global beside the editor's Command and assigns
            // nothing.
            case "PrgPlay":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgPlay, PrgPlay.Command);
                break;
            #endregion
            #region PrgStop Cases
            case "PrgStop":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgStop, PrgStop.Command);
                break;
            #endregion
            #region PrgMenu Cases
            case "PrgMenu":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgMenu, PrgMenu.Command);
                break;
            #endregion
            #region PrgJukebox Cases
            case "PrgJukebox":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgJukebox, PrgJukebox.Command);
                break;
            #endregion
            #region PrgBalance Cases
            case "PrgBalance":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgBalance, PrgBalance.Command);
                break;
            #endregion
            #region PrgBass Cases
            case "PrgBass":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgBass, PrgBass.Command);
                break;
            #endregion
            #region PrgClear Cases
            case "PrgClear":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgClear, PrgClear.Command);
                break;
            #endregion
            #region PrgEq Cases
            case "PrgEq":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgEq, PrgEq.Command);
                break;
            #endregion
            #region PrgFF Cases
            // FF and FR are separate labels; the whole string must match, so a shared prefix never
            // selects the wrong case.
            case "PrgFF":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgFF, PrgFF.Command);
                break;
            #endregion
            #region PrgFR Cases
            case "PrgFR":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgFR, PrgFR.Command);
                break;
            #endregion
            #region PrgLow Cases
            case "PrgLow":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgLow, PrgLow.Command);
                break;
            #endregion
            #region PrgMiddle Cases
            case "PrgMiddle":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgMiddle, PrgMiddle.Command);
                break;
            #endregion
            #region PrgMotor Cases
            case "PrgMotor":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgMotor, PrgMotor.Command);
                break;
            #endregion
            #region PrgNext Cases
            case "PrgNext":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgNext, PrgNext.Command);
                break;
            #endregion
            #region PrgPreset Cases
            case "PrgPreset":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgPreset, PrgPreset.Command);
                break;
            #endregion
            #region PrgPrev Cases
            case "PrgPrev":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgPrev, PrgPrev.Command);
                break;
            #endregion
            #region PrgReset Cases
            case "PrgReset":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgReset, PrgReset.Command);
                break;
            #endregion
            #region PrgRepeatA Cases
            // RepeatA, RepeatB, RepeatSong and RepeatTape all start with PrgRepeat but are
            // distinct whole-string labels.
            case "PrgRepeatA":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgRepeatA, PrgRepeatA.Command);
                break;
            #endregion
            #region PrgRepeatB Cases
            case "PrgRepeatB":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgRepeatB, PrgRepeatB.Command);
                break;
            #endregion
            #region PrgRepeatSong Cases
            case "PrgRepeatSong":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgRepeatSong, PrgRepeatSong.Command);
                break;
            #endregion
            #region PrgRepeatTape Cases
            case "PrgRepeatTape":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgRepeatTape, PrgRepeatTape.Command);
                break;
            #endregion
            #region PrgRadio Cases
            case "PrgRadio":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgRadio, PrgRadio.Command);
                break;
            #endregion
            #region PrgRandom Cases
            case "PrgRandom":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgRandom, PrgRandom.Command);
                break;
            #endregion
            #region PrgRewind Cases
            case "PrgRewind":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgRewind, PrgRewind.Command);
                break;
            #endregion
            #region PrgRibbon Cases
            case "PrgRibbon":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgRibbon, PrgRibbon.Command);
                break;
            #endregion
            #region PrgSeek Cases
            case "PrgSeek":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgSeek, PrgSeek.Command);
                break;
            #endregion
            #region PrgSelect Cases
            case "PrgSelect":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgSelect, PrgSelect.Command);
                break;
            #endregion
            #region PrgShuffle Cases
            case "PrgShuffle":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgShuffle, PrgShuffle.Command);
                break;
            #endregion
            #region PrgSquelch Cases
            case "PrgSquelch":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgSquelch, PrgSquelch.Command);
                break;
            #endregion
            #region PrgTrebles Cases
            case "PrgTrebles":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgTrebles, PrgTrebles.Command);
                break;
            #endregion
            #region PrgVolume Cases
            // Last case. The switch has no default, so any argument not listed above is ignored.
            case "PrgVolume":
                Debug.Print("Old: {0}, New: {1}", GlobalParameters.PrgVolume, PrgVolume.Command);
                break;
            #endregion
        }
        #endregion
        
    }

    /// <summary>
    /// Copies one stored value into one editor's Command; SetPrograms calls it once for each
    /// program.
    /// </summary>
    private void SetMediaProgram(UserControls_Config_PrgEditControl program, Hex program_)
    {
        program.Command = program_;
    }

    /// <summary>
    /// Getter-only static properties. Each one reads its GlobalParameters value at the moment of
    /// access, and nothing is cached here, so a changed global shows on the next first load of the
    /// page. The names drop the Prg prefix of the global they read.
    /// </summary>
    public static class ConfigPrograms
    {
        public static Hex Play { get { return GlobalParameters.PrgPlay; } }
        public static Hex Stop { get { return GlobalParameters.PrgStop; } }
        public static Hex Menu { get { return GlobalParameters.PrgMenu; } }
        public static Hex Jukebox { get { return GlobalParameters.PrgJukebox; } }
        public static Hex Balance { get { return GlobalParameters.PrgBalance; } }
        public static Hex Bass { get { return GlobalParameters.PrgBass; } }
        public static Hex Clear { get { return GlobalParameters.PrgClear; } }
        public static Hex Eq { get { return GlobalParameters.PrgEq; } }
        public static Hex FF { get { return GlobalParameters.PrgFF; } }
        public static Hex FR { get { return GlobalParameters.PrgFR; } }
        public static Hex Low { get { return GlobalParameters.PrgLow; } }
        public static Hex Middle { get { return GlobalParameters.PrgMiddle; } }
        public static Hex Motor { get { return GlobalParameters.PrgMotor; } }
        public static Hex Next { get { return GlobalParameters.PrgNext; } }
        public static Hex Preset { get { return GlobalParameters.PrgPreset; } }
        public static Hex Prev { get { return GlobalParameters.PrgPrev; } }
        public static Hex Reset { get { return GlobalParameters.PrgReset; } }
        public static Hex RepeatA { get { return GlobalParameters.PrgRepeatA; } }
        public static Hex RepeatB { get { return GlobalParameters.PrgRepeatB; } }
        public static Hex RepeatSong { get { return GlobalParameters.PrgRepeatSong; } }
        public static Hex RepeatTape { get { return GlobalParameters.PrgRepeatTape; } }
        public static Hex Radio { get { return GlobalParameters.PrgRadio; } }
        public static Hex Random { get { return GlobalParameters.PrgRandom; } }
        public static Hex Rewind { get { return GlobalParameters.PrgRewind; } }
        public static Hex Ribbon { get { return GlobalParameters.PrgRibbon; } }
        public static Hex Seek { get { return GlobalParameters.PrgSeek; } }
        public static Hex Select { get { return GlobalParameters.PrgSelect; } }
        public static Hex Shuffle { get { return GlobalParameters.PrgShuffle; } }
        public static Hex Squelch { get { return GlobalParameters.PrgSquelch; } }
        public static Hex Trebles { get { return GlobalParameters.PrgTrebles; } }
        public static Hex Volume { get { return GlobalParameters.PrgVolume; } }
    }
}
