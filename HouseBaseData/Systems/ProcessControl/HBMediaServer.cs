/*
 * Process-control settings for the MediaServer child node. A migration replaces an existing
 * MultiMediaServer child node with a MediaServer one built from the process-control template.
 */
using System.IO;

namespace HouseBaseData.Systems.ProcessControl
{
  public class HBMediaServer : HBProcessControl
  {
    public HBMediaServer()
      : base(new HBProcessControl().GetSubNode("MediaServer"))
    {
    }

    public static bool IsMigrationMultiMediaServerToMediaServerNecessary
    {
      get
      {
        HBProcessControl p = new HBProcessControl(new HBProcessControl().GetSubNode("MultiMediaServer"));
        return p.Exists();
      }
    }

    public static void MigrateMultiMediaServerToMediaServer()
    {
      if (!IsMigrationMultiMediaServerToMediaServerNecessary)
        return;

      // The old node is deleted without carrying its settings over. A MediaServer node that
      // already exists is kept as it is; only a missing one is built from the template and
      // configured.
      HBProcessControl p = new HBProcessControl(new HBProcessControl().GetSubNode("MultiMediaServer"));
      if (p.Exists())
        p.Delete();
      HBMediaServer ms = new HBMediaServer();
      if (!ms.Exists())
      {
        string templatePath = Path.Combine(TemplatesRoot, PROCESSCONTROL_TEMPLATE);
        if (Directory.Exists(templatePath))
          IOAccess.DirectoryCopy(templatePath, ms.HouseBasePath);
        else
          ms.MakePath();
        ms.ExeFile = @"C:\altaVio\Bin\LuT_MediaServer\MediaServer.exe";
        ms.Description = "MediaServer";
        ms.RunOnStart = true;
        ms.Template = PROCESSCONTROL_TEMPLATE;
      }
    }
  }
}
