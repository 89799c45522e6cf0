/*
 * Replaces the "Argus" process control node with a VideoServer node. This happens when the Argus
 * node exists, its configured executable is not on disk, and the default VideoServer executable is
 * present.
 */
using System.IO;
using HouseBaseData;

namespace HouseBaseData.Systems.ProcessControl
{
    public class HBVideoServer : HBProcessControl
    {
        public const string DEFAULT_EXE_FILE = @"C:\altaVio\Bin\VideoServer\VideoServer.exe";
        public HBVideoServer() : base(new HBProcessControl().GetSubNode("VideoServer"))
        {

        }
        public static bool IsMigrationArgusToVideoServerNecessary
        {
            get
            {
                // All three conditions must hold; if the Argus node is missing, no migration
                // happens.
                HBProcessControl argusProcessControl= new HBProcessControl(new HBProcessControl().GetSubNode("Argus"));
                return argusProcessControl.Exists() &&  !File.Exists(argusProcessControl.ExeFile) && File.Exists(DEFAULT_EXE_FILE);
            }
        }


        public static void MigrateArgusToVideoServer()
        {
            if (!IsMigrationArgusToVideoServerNecessary) return;

            HBProcessControl argusProcessControl = new HBProcessControl(new HBProcessControl().GetSubNode("Argus"));
            // The Argus node is deleted before the VideoServer setup. An existing VideoServer node
            // is kept, and only its settings are overwritten.
            if (argusProcessControl.Exists()) argusProcessControl.Delete();

            HBVideoServer HBVideoServer = new HBVideoServer();
            if (!HBVideoServer.Exists())
            {
                // Only a missing node is created, either by copying the process control template
                // directory or as an empty path.
                var sourceTemplatePath = Path.Combine(HBNode.TemplatesRoot, PROCESSCONTROL_TEMPLATE);
                if (Directory.Exists(sourceTemplatePath))
                    IOAccess.DirectoryCopy(sourceTemplatePath, HBVideoServer.HouseBasePath);
                else
                    HBVideoServer.MakePath();
            }

            HBVideoServer.ExeFile = DEFAULT_EXE_FILE;
            HBVideoServer.Description = "VideoServer";
            HBVideoServer.RunOnStart = true;
            // Besides the fields also written by the CloudSync migration, this stores the command
            // "Start".
            HBVideoServer.Command = "Start";
            HBVideoServer.Template = PROCESSCONTROL_TEMPLATE;
        }
    }
}
