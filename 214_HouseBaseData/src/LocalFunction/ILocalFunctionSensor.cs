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
    /// later value.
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
        GI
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
        Alarm1Reset
    }

    /// <summary>
    /// Consumers should check IsLocalFunctionSupported before relying on the map.
    /// </summary>
    public interface ILocalFunctionSensor {
        bool IsLocalFunctionSupported { get; }
        List<LocalFunctionMapEntry> GetLocalFunctionMap();
    }
}
