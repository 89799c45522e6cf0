/*
 * Holds debug switches under System\Debug of a house base root, plus the folder that debug logs go
 * to.
 */
using System.Diagnostics;
using System.IO;

namespace HouseBaseData.Systems
{
  public class HBDebug : HBNode
  {
    public HBDebug(string houseBaseRoot)
      : base(Path.Combine(houseBaseRoot, "System", "Debug"))
    {
        _houseBaseRoot = houseBaseRoot;
    }

    public bool ShowDebugInfo
    {
      get { return ReadBooleanText("ShowDebugInfo", false); }
      set { WriteBooleanText("ShowDebugInfo", value); }
    }

    public bool LogDebugInfo
    {
      get { return ReadBooleanText("LogDebugInfo", false); }
      set { WriteBooleanText("LogDebugInfo", value); }
    }

    public string LogDebugPath
    {
      get 
      { 
        // Built under HouseBaseRootOrBestGuess and created on each read if missing. The creation
        // goes through IOAccess, so it is queued for sync.
        string result = Path.Combine(HouseBaseRootOrBestGuess, "Log", "DebugLog");
        if (!Directory.Exists(result))
          IOAccess.DirectoryCreate(result);
        return result;
      }
    }
  }
}
