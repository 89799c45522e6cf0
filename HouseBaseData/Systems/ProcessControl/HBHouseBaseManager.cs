/*
 * Process-control settings for the HouseBaseManager child node, with a migration that points
 * ExeFile at an installed executable.
 */
using System.IO;

namespace HouseBaseData.Systems.ProcessControl
{
  public class HBHouseBaseManager : HBProcessControl
  {
    public HBHouseBaseManager()
      : base(new HBProcessControl().GetSubNode("HouseBaseManager"))
    {
    }

    public const string OLD_EXE_FILE = @"C:\altaVio\Bin\HouseBaseManager\HomeBase-Manager-V1.0a.exe";
    public const string DEFAULT_EXE_FILE = @"C:\altaVio\Bin\HouseBaseManager\HouseBaseManager.exe";

    public static bool IsMigrationExeFileNecessary
    {
      get
      {
        HBHouseBaseManager p = new HBHouseBaseManager();
        // True whenever the configured file is not on disk, including when ExeFile is empty.
        return !File.Exists(p.ExeFile);
      }
    }

    public static void MigrateExeFile()
    {
      if (!IsMigrationExeFileNecessary)
        return;

      HBHouseBaseManager p = new HBHouseBaseManager();
      // The current executable name is preferred over the old one; if neither file exists, ExeFile
      // stays unchanged.
      if (File.Exists(DEFAULT_EXE_FILE))
        p.ExeFile = DEFAULT_EXE_FILE;
      else if (File.Exists(OLD_EXE_FILE))
        p.ExeFile = OLD_EXE_FILE;
    }
  }
}
