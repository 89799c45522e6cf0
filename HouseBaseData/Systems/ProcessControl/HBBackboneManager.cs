/*
 * Process-control settings for the BackboneManager child node. A one-time migration registers it
 * when its default executable is installed but no ExeFile is configured yet.
 */
namespace HouseBaseData.Systems.ProcessControl
{
  public class HBBackboneManager : HBProcessControl
  {
    public HBBackboneManager()
      : base(new HBProcessControl().GetSubNode("BackboneManager"))
    {
    }
    public const string DEFAULT_EXE_FILE = @"C:\altaVio\Bin\BackboneManager\BackboneManager.exe";

    public static bool IsMigrationNecessary
    {
      get
      {
        return System.IO.File.Exists(DEFAULT_EXE_FILE) && string.IsNullOrEmpty(new HBBackboneManager().ExeFile);
      }
    }

    public static void MigrateBackboneManager()
    {
      if (!IsMigrationNecessary)
        return;

      // Any existing node is deleted and rebuilt from the template folder, or left empty when that
      // folder is missing. The properties set afterwards override any values copied from the
      // template.
      HBBackboneManager bi = new HBBackboneManager();
      if (bi.Exists())
        bi.Delete();
      string templatePath = System.IO.Path.Combine(TemplatesRoot, PROCESSCONTROL_TEMPLATE);
      if (System.IO.Directory.Exists(templatePath))
        IOAccess.DirectoryCopy(templatePath, bi.HouseBasePath);
      else
        bi.MakePath();
      bi.ExeFile = DEFAULT_EXE_FILE;
      bi.Description = "BackboneManager";
      bi.RunOnStart = true;
      bi.Template = PROCESSCONTROL_TEMPLATE;
    }
  }
}
