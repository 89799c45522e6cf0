/*
 * Settings for processes started and monitored from System\ProcessControl\_Main. Each child node
 * holds an executable, a command, a template name, run flags and a heartbeat. GetProcessControl
 * maps an application type to a specialised subclass bound to its own child node, or else wraps
 * the child named by the type. GetProcesses applies it to every child except explorer.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;

namespace HouseBaseData.Systems
{
  public class HBProcessControl : HBNode
  {
    /// <summary>
    /// Template name that the migration helpers in the ProcessControl subclasses use as a folder
    /// below TemplatesRoot.
    /// </summary>
    public const string PROCESSCONTROL_TEMPLATE = @"System.ProcessControl._Main.Applikation mit Ueberwachung";

    public HBProcessControl()
      : base(Path.Combine(HouseBaseRoot, "System", "ProcessControl", "_Main"))
    {
    }

    public HBProcessControl(HBNode node)
      : base(node)
    {
    }

    public string Description
    {
      get { return ReadText("Description", ""); }
      set { WriteText("Description", value); }
    }

    public string ExeFile
    {
      get { return ReadText("ExeFile", ""); }
      set { WriteText("ExeFile", value); }
    }

    public string Command
    {
      get { return ReadText("Command", ""); }
      set { WriteText("Command", value); }
    }

    public string Template
    {
      get { return ReadText("Template", ""); }
      set { WriteText("Template", value); }
    }

    public bool Disabled
    {
      get { return ReadBooleanText("Disabled", false); }
      set { WriteBooleanText("Disabled", value); }
    }

    public bool Started
    {
      get { return ReadBooleanText("Started", false); }
      set { WriteBooleanText("Started", value); }
    }

    public bool RunOnStart
    {
      get { return ReadBooleanText("RunOnStart", false); }
      set { WriteBooleanText("RunOnStart", value); }
    }

    public DateTime Heartbeat
    {
      // With no stored value, the heartbeat reads as ten hours ago, so a process that never
      // reported looks stale rather than current.
      get { return ReadDateTimeText("Heartbeat", DateTime.Now.Subtract(new TimeSpan(10,0,0)), "dd.MM.yyyy HH:mm:ss"); }
      set { WriteDateTimeText("Heartbeat", value); }
    }

    /// <summary>
    /// Liefert die gesetzte Version. 
    /// Wenn sie nicht vorhanden ist, wird sie ggfs aus der ausführbaren Datei ausgelesen.
    /// </summary>
    public string GetVersion()
    {
      // A stored Version wins. Otherwise the ProductVersion of ExeFile is used if that file
      // exists, and failing that an empty string.
      string v = ReadText("Version", "");
      if (!string.IsNullOrWhiteSpace(v))
        return v;
      if (!string.IsNullOrWhiteSpace(ExeFile) && System.IO.File.Exists(ExeFile))
        return FileVersionInfo.GetVersionInfo(ExeFile).ProductVersion;
      return string.Empty;
    }

    /// <summary>
    /// Liefert einen ProzesseControl-Instanz passend zum appType.
    /// </summary>
    /// <param name="appType">AppType als string</param>
    /// <returns>Passt spezifische HBProcessControl Instanz</returns>
    public static HBProcessControl GetProcessControl(string appType)
    {
      // Matching is case-insensitive through ToLower, and several aliases share one class: "Argus"
      // and "VideoServer" both give an HBVideoServer bound to the VideoServer node. A null appType
      // throws.
      if (appType.ToLower() == "mediaserver" || appType.ToLower() == "multimediaserver" || appType.ToLower() == "mediamanager")
        return new ProcessControl.HBMediaServer();
      else if (appType.ToLower() == "argusserver" || appType.ToLower() == "argus" || appType.ToLower() == "videoserver")
        return new ProcessControl.HBVideoServer();
      else if (appType.ToLower() == "accandsec")
        return new ProcessControl.HBAccAndSec();
      else if (appType.ToLower() == "housebasemanager")
        return new ProcessControl.HBHouseBaseManager();
      else
        return new HBProcessControl(new HBProcessControl().GetSubNode(appType));
    }

    public static List<HBProcessControl> GetProcesses()
    {
      List<HBProcessControl> result = new List<HBProcessControl>();

      foreach (HBNode n in new HBProcessControl().SubNodes)
      {
        if (n.EntryName.Equals("explorer", StringComparison.CurrentCultureIgnoreCase))
          continue;
        // Goes through GetProcessControl, so a child named MultiMediaServer yields an
        // HBMediaServer bound to the MediaServer node, not to its own folder.
        result.Add(GetProcessControl(n.EntryName));
      }
      return result;
    }
  }
}
