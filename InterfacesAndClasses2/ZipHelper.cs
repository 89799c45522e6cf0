using System.IO;
using Ionic.Zip;

namespace InterfacesAndClasses2
{
    public static class ZipHelper
    {
        /// <summary>
        /// Packs a folder into a zip file whose entries start with the folder's own name, so that
        /// unpacking gives the folder back. A relative <paramref name="outputPathAndFile"/> is placed
        /// beside the folder, e.g. "Backup\Data" with "Data.zip" gives "Backup\Data.zip".
        /// No password when <paramref name="password"/> is null or empty.
        /// </summary>
        public static void ZipFiles(string inputFolderPath, string outputPathAndFile, string password)
        {
            string folder = Path.GetFullPath(inputFolderPath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
            string outputPath = Path.Combine(Path.GetDirectoryName(folder), outputPathAndFile);
            using (var zip = new ZipFile())
            {
                if (!string.IsNullOrEmpty(password))
                {
                    zip.Password = password;
                }
                zip.AddDirectory(folder, Path.GetFileName(folder));
                zip.Save(outputPath);
            }
        }

        /// <summary>
        /// Unpacks a zip file into <paramref name="outputFolder"/>. Files that are already there are
        /// kept unless <paramref name="overwrite"/> is set. With <paramref name="deleteZipFile"/> the
        /// zip file is deleted afterwards.
        /// </summary>
        public static void UnZipFiles(string zipPathAndFile, string outputFolder, string password, bool deleteZipFile, bool overwrite = false)
        {
            using (var zip = ZipFile.Read(zipPathAndFile))
            {
                if (!string.IsNullOrEmpty(password))
                {
                    zip.Password = password;
                }
                zip.ExtractAll(outputFolder, overwrite ? ExtractExistingFileAction.OverwriteSilently : ExtractExistingFileAction.DoNotOverwrite);
            }
            if (deleteZipFile)
            {
                File.Delete(zipPathAndFile);
            }
        }
    }
}
