using System.Collections.Generic;

namespace HouseBaseData.LocalFunction {

    /// <summary>
    /// Implicit values: None = 0, Sensors = 1, Actors = 2.
    /// </summary>
    public enum ECategory {
        None,
        Sensors,
        Actors
    }
    /// <summary>
    /// Implicit values follow declaration order (None = 0, GI = 14). Inserting a code shifts every
    /// later value. The German names after GI are the GalraTor gateway's codes.
    /// </summary>
    public enum ELocalFunctionCode {
        None,
        ON,
        OF,
        TG,
        UP,
        DN,
        UD,
        SP,
        ST,
        STF,
        STFD,
        STFDN,
        STFDO,
        SI,
        GI,
        Einschalten,
        Ausschalten,
        Toggeln,
        Heller,
        Dunkler,
        Hell_Dunkel,
        Stopp,
        Set_Wert_4bit,
        Set_Wert_6bit,
        Set_Wert_8bit,
        Set_Wert_12bit,
        Set_Wert_16bit,
        Set_IstWert,
        Get_IstWert
    }

    public enum ELocalFunctionAction {
        None,
        Short,
        Long,
        XLong,
        Press,
        Rel,
        Input,
        Alarm1,
        Alarm1Reset,
        Single_Click,
        Long_Click,
        Xlong_Click,
        Push,
        Release,
        Set_IstWert,
        Analog_Push,
        Analog_Release
    }

    /// <summary>
    /// Consumers should check IsLocalFunctionSupported before relying on the map.
    /// </summary>
    public interface ILocalFunctionSensor {
        bool IsLocalFunctionSupported { get; }
        List<LocalFunctionMapEntry> GetLocalFunctionMap();
    }
}
