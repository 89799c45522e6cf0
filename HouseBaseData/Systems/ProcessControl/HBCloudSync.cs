/*
 * Creates the CloudSync process control node when the default executable exists on disk but no
 * executable is configured. The check and the rebuild both run on a fresh HBCloudSync built from
 * the "CloudSync" sub node of the process control node.
 */
using System.IO;
using HouseBaseData;

namespace HouseBaseData.Systems.ProcessControl
{
    public class HBCloudSync:HBProcessControl
    {
        public const string DEFAULT_EXE_FILE= @"C:\altaVio\Bin\CloudSync\CloudSync.exe";
        public HBCloudSync() : base(new HBProcessControl().GetSubNode("CloudSync"))
        {

        }
        public static bool IsMigrationNecessary
        {
            get
            {
                // True only when the executable file exists and the configured ExeFile is null or
                // empty.
                return File.Exists(DEFAULT_EXE_FILE) && string.IsNullOrEmpty(new HBCloudSync().ExeFile);
            }
        }


        public static void MigrateCloudSync()
        {
            if (!IsMigrationNecessary) return;

            HBCloudSync HBCloudSync = new HBCloudSync();
            // Any existing node is deleted first. It is then rebuilt from the process control
            // template directory if that exists, or otherwise created as an empty path. The
            // settings are written afterwards, so they land in the new node.
            if (HBCloudSync.Exists()) HBCloudSync.Delete();

            var sourceTemplatePath = Path.Combine(HBNode.TemplatesRoot, PROCESSCONTROL_TEMPLATE);
            if (Directory.Exists(sourceTemplatePath))
                IOAccess.DirectoryCopy(sourceTemplatePath, HBCloudSync.HouseBasePath);
            else
                HBCloudSync.MakePath();

            HBCloudSync.ExeFile = DEFAULT_EXE_FILE;
            HBCloudSync.Description = "CloudSync";
            HBCloudSync.RunOnStart = true;
            HBCloudSync.Template = PROCESSCONTROL_TEMPLATE;
        }
    }
}
