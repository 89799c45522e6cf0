using System;
using System.IO;
using InterfacesAndClasses;

/// <summary>
/// Switches the media mixers a video or audio source names (ShowVideo's MixerOutputMixers and
/// MixerInput). A setting holds one line per mixer, "mixer/output/input" as ConfigExternalSource
/// writes MixerSwitch: the mixer's output (Actors\MediaMixers\&lt;mixer&gt;\Outputs\&lt;output&gt;)
/// is set to the input through its ProcValue, which the mixer's interface carries out.
/// </summary>
public static class MediaHelper
{
    public static void SetMixerMixers(string houseBasePath, string mixers)
    {
        SetMixerSwitch(houseBasePath, mixers);
    }

    public static void SetMixerSwitch(string houseBasePath, string mixerSwitch)
    {
        if (string.IsNullOrEmpty(mixerSwitch))
            return;

        foreach (string line in mixerSwitch.Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries))
        {
            string[] parts = line.Split('/');
            if (parts.Length < 3)
                continue;

            HouseBaseAccess output = new HouseBaseAccess(Path.Combine(houseBasePath, "Actors", "MediaMixers", parts[0], "Outputs", parts[1]));
            if (Directory.Exists(output.HauseBasePath))
                output.WriteText("ProcValue", parts[2]);
        }
    }
}
