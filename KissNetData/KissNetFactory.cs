using System;
using System.Collections.Generic;
using System.Linq;
using KissNetData.Answer;
using KissNetData.Command;
using KissNetData.Data;
using KissNetData.Event;

namespace KissNetData
{
    /// <summary>
    /// Reads telegrams from their text into the typed classes.
    /// </summary>
    public static class KissNetFactory
    {
        private static readonly Dictionary<string, Func<string, string, string[], KissNetTelegram>> Readers =
            new Dictionary<string, Func<string, string, string[], KissNetTelegram>>();

        static KissNetFactory()
        {
            Add<KissNetCommandRelaisSet>((f, t, p) => new KissNetCommandRelaisSet(f, t, p));
            Add<KissNetCommandDimmerSet>((f, t, p) => new KissNetCommandDimmerSet(f, t, p));
            Add<KissNetCommandColorDimmerSet>((f, t, p) => new KissNetCommandColorDimmerSet(f, t, p));
            Add<KissNetCommandTunableWhiteDimmerSet>((f, t, p) => new KissNetCommandTunableWhiteDimmerSet(f, t, p));
            Add<KissNetCommandDirectorSet>((f, t, p) => new KissNetCommandDirectorSet(f, t, p));
            Add<KissNetCommandShutterSet>((f, t, p) => new KissNetCommandShutterSet(f, t, p));
            Add<KissNetCommandMediaSet>((f, t, p) => new KissNetCommandMediaSet(f, t, p));
            Add<KissNetCommandRelaisIdentify>((f, t, p) => new KissNetCommandRelaisIdentify(f, t, p));
            Add<KissNetCommandDimmerIdentify>((f, t, p) => new KissNetCommandDimmerIdentify(f, t, p));
            Add<KissNetCommandColorDimmerIdentify>((f, t, p) => new KissNetCommandColorDimmerIdentify(f, t, p));
            Add<KissNetCommandTunableWhiteDimmerIdentify>((f, t, p) => new KissNetCommandTunableWhiteDimmerIdentify(f, t, p));
            Add<KissNetCommandDimmerConfig>((f, t, p) => new KissNetCommandDimmerConfig(f, t, p));
            Add<KissNetCommandDirectorConfig>((f, t, p) => new KissNetCommandDirectorConfig(f, t, p));
            Add<KissNetCommandShutterConfig>((f, t, p) => new KissNetCommandShutterConfig(f, t, p));
            Add<KissNetCommandDetectorConfig>((f, t, p) => new KissNetCommandDetectorConfig(f, t, p));
            Add<KissNetCommandSystemConfig>((f, t, p) => new KissNetCommandSystemConfig(f, t, p));
            Add<KissNetCommandCameraConfig>((f, t, p) => new KissNetCommandCameraConfig(f, t, p));
            Add<KissNetCommandReadyToAssignConfig>((f, t, p) => new KissNetCommandReadyToAssignConfig(f, t, p));

            Add<KissNetEventRelaisChange>((f, t, p) => new KissNetEventRelaisChange(f, t, p));
            Add<KissNetEventDimmerChange>((f, t, p) => new KissNetEventDimmerChange(f, t, p));
            Add<KissNetEventColorDimmerChange>((f, t, p) => new KissNetEventColorDimmerChange(f, t, p));
            Add<KissNetEventTunableWhiteDimmerChange>((f, t, p) => new KissNetEventTunableWhiteDimmerChange(f, t, p));
            Add<KissNetEventDirectorValueChange>((f, t, p) => new KissNetEventDirectorValueChange(f, t, p));
            Add<KissNetEventShutterChange>((f, t, p) => new KissNetEventShutterChange(f, t, p));
            Add<KissNetEventSensorValueChange>((f, t, p) => new KissNetEventSensorValueChange(f, t, p));
            Add<KissNetEventDetectorChange>((f, t, p) => new KissNetEventDetectorChange(f, t, p));
            Add<KissNetEventCameraChange>((f, t, p) => new KissNetEventCameraChange(f, t, p));
            Add<KissNetEventMediaChange>((f, t, p) => new KissNetEventMediaChange(f, t, p));
            Add<KissNetEventSwitchGesture>((f, t, p) => new KissNetEventSwitchGesture(f, t, p));
            Add<KissNetEventDimmerConfig>((f, t, p) => new KissNetEventDimmerConfig(f, t, p));
            Add<KissNetEventDirectorConfig>((f, t, p) => new KissNetEventDirectorConfig(f, t, p));
            Add<KissNetEventShutterConfig>((f, t, p) => new KissNetEventShutterConfig(f, t, p));
            Add<KissNetEventDetectorConfig>((f, t, p) => new KissNetEventDetectorConfig(f, t, p));
            Add<KissNetEventSystemConfig>((f, t, p) => new KissNetEventSystemConfig(f, t, p));

            Add<KissNetAnswerError>((f, t, p) => new KissNetAnswerError(f, t, p));
            Add<KissNetDataTelegram>((f, t, p) => new KissNetDataTelegram(f, t, p));
        }

        private static void Add<T>(Func<string, string, string[], KissNetTelegram> reader) where T : KissNetTelegram
        {
            Readers.Add(typeof(T).Name.Substring("KissNet".Length), reader);
        }

        /// <summary>
        /// Reads one telegram, with or without its closing CR. A type this library does not know
        /// gives a plain <see cref="KissNetTelegram"/> that keeps its parameters.
        /// </summary>
        /// <exception cref="FormatException">The text is no telegram, or its parameters do not fit
        /// its type.</exception>
        public static KissNetTelegram CreateTelegram(string data)
        {
            string[] fields = KissNetTelegram.Split(data);
            if (!Readers.TryGetValue(fields[2], out var reader))
            {
                return new KissNetTelegram(data);
            }
            KissNetTelegram telegram = reader(fields[0], fields[1], fields.Skip(3).ToArray());
            telegram.OriginalRawDataWithoutCr = KissNetTelegram.WithoutCr(data);
            return telegram;
        }
    }
}
