/*
 * Holds the backup schedule and state of a house base as attributes of a node, by default
 * System\HBBackup below the given root. The schedule is an interval in days plus a daily start
 * time. The node also lists backup targets and records the last start and the processor state.
 */
using System;
using System.Collections.Generic;
using System.IO;

namespace HouseBaseData.Systems
{
  public class HBBackup : HBNode
  {
    public enum ProcessorStateEnum { Unknow, Done, Running, Error }

    public HBBackup(string houseBasePath)
      : base(houseBasePath)
    {
    }

    public HBBackup(HBNode node)
      : base(node)
    {
    }

    public HBBackup(HBRoot rootNode)
      : base(Path.Combine(rootNode.HouseBasePath, "System", "HBBackup"))
    {
    }

    public int IntervalInDays
    {
      get { return ReadIntegerText("IntervalInDays", 0); }
      set { WriteText("IntervalInDays", value.ToString()); }
    }

    public int StartHour
    {
      get { return ReadIntegerText("StartHour", 0); }
      set { WriteText("StartHour", value.ToString()); }
    }

    public int StartMin
    {
      get { return ReadIntegerText("StartMin", 0); }
      set { WriteText("StartMin", value.ToString()); }
    }
    public DateTime StartTime 
    {
      get 
      { 
        // Always today's date at StartHour:StartMin, so 2 and 30 give 02:30 today. An hour value
        // of 24 or more rolls into later days, because AddHours simply adds.
        DateTime d = DateTime.Today;
        d = d.AddHours(StartHour);
        d = d.AddMinutes(StartMin);
        return d;
      }
    }
    public DateTime LastStart
    {
      get { return ReadDateTimeText("LastStart", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss"); }
      set { WriteDateTimeText("LastStart", value); }
    }

    public List<string> BackupPaths
    {
      get 
      {
        // Collects every BackupPath*.txt attribute and skips blank ones, keeping the order
        // FindAttributes returns.
        List<string> l = new List<string>();
        foreach (string name in FindAttributes("BackupPath*.txt"))
        {
          string backupPath = ReadText(name, "");
          if (!string.IsNullOrWhiteSpace(backupPath))
          {
            l.Add(backupPath);
          }
        }
        return l;
      }
    }

    public ProcessorStateEnum ProcessorState
    {
      get 
      {
        ProcessorStateEnum result = ProcessorStateEnum.Unknow;
        try
        {
          // Parsed case-insensitively; text that fails to parse falls back to Unknow through the
          // empty catch. Enum.Parse also accepts numbers, so "2" reads as Running.
          result = (ProcessorStateEnum)System.Enum.Parse(typeof(ProcessorStateEnum), ReadText("ProcessorState", "Unknow"), true);
        }
        catch (Exception)
        {
        }          
        return result;
      }
      set { WriteText("ProcessorState", value.ToString()); }
    }
  }
}
