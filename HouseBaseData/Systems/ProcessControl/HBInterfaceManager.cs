/*
 * Process-control settings for the InterfaceManager child node. A one-time migration registers it
 * when its default executable is installed but no ExeFile is configured yet.
 */
using System.IO;

namespace HouseBaseData.Systems.ProcessControl
{
  public class HBInterfaceManager : HBProcessControl
  {
    public HBInterfaceManager()
      : base(new HBProcessControl().GetSubNode("InterfaceManager"))
    {
    }

    public const string DEFAULT_EXE_FILE = @"C:\altaVio\Bin\InterfaceManager\InterfaceManager.exe";

    public static bool IsMigrationNecessary
    {
      get
      {
        return File.Exists(DEFAULT_EXE_FILE) && string.IsNullOrEmpty(new HBInterfaceManager().ExeFile);
      }
    }

    public static void MigrateInterfaceManager()
    {
      if (!IsMigrationNecessary)
        return;

      // Same rebuild as the BackboneManager migration: the existing node is deleted, recreated
      // from the template or left empty, then configured.
      HBInterfaceManager bi = new HBInterfaceManager();
      if (bi.Exists())
        bi.Delete();
      string templatePath = Path.Combine(TemplatesRoot, PROCESSCONTROL_TEMPLATE);
      if (Directory.Exists(templatePath))
        IOAccess.DirectoryCopy(templatePath, bi.HouseBasePath);
      else
        bi.MakePath();
      bi.ExeFile = DEFAULT_EXE_FILE;
      bi.Description = "InterfaceManager";
      bi.RunOnStart = true;
      bi.Template = PROCESSCONTROL_TEMPLATE;
    }
  }
}
