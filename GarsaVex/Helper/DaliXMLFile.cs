/*
 * Loads a DALI project from the newest .wdc2s archive in the HBNode's HouseBasePath.
 * HasDaliConfigChanged picks that archive and asks the node whether it changed. readXMLFiles then
 * copies the archive to a .zip, extracts it to a temporary DALI_Projekt folder, and reads
 * solution.xml into Solution. Each project file listed in solution.xml is read into Modules, and
 * the folder is then deleted. Both read steps go through DeserializeXMLFileToObject.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.IO.Compression;
using System.Xml.Serialization;
using HouseBaseData;
using GarsaVex.DataStructure;
using GarsaVex.Helper;

namespace GarsaVex.Helper
{
    public class DaliXMLFile
    {

        public DaliXMLFileSolution.Solution Solution { get; set; }

        public List<DaliXMLFileModule.Project> Modules { get; set; }


        /// <summary>
        /// Returns false without reading anything when nothing changed and force is off, or when no
        /// archive exists. Any failure is wrapped in OblerioException.
        /// </summary>
        public bool readXMLFiles(HBNode hbaDocsAndTools, bool force = false)
        {
            try
            {
                // The change check runs first because it also returns the path of the chosen
                // archive. With force set, the load goes ahead even when nothing changed.
                bool reload = HasDaliConfigChanged(hbaDocsAndTools, out string wdc2sFile);
                if (!force && !reload)
                    return false;
                if (wdc2sFile == null)
                    return false;
                string wco2sFullPath = hbaDocsAndTools.HouseBasePath + @"\DALI_Projekt.zip";
                // Copying the .wdc2s under a .zip name lets ZipFile read it. Passing true
                // overwrites a copy left by an earlier run.
                File.Copy(wdc2sFile, wco2sFullPath, true);

                // ExtractToDirectory throws if a file in the archive already exists in the target
                // folder, so a folder left over from an earlier run is removed first.
                if (Directory.Exists(hbaDocsAndTools.HouseBasePath + @"\DALI_Projekt"))
                    Directory.Delete(hbaDocsAndTools.HouseBasePath + @"\DALI_Projekt", true);
                ZipFile.ExtractToDirectory(wco2sFullPath, hbaDocsAndTools.HouseBasePath + @"\DALI_Projekt");
                // Only the temporary .zip copy is deleted here; the source .wdc2s stays in place.
                File.Delete(wco2sFullPath); 

                // Solution must be read first, because its Project entries give the paths of the
                // module files. Each path gets ".xml" appended under the extracted folder.
                Solution = DeserializeXMLFileToObject<DaliXMLFileSolution.Solution>(hbaDocsAndTools.HouseBasePath + @"\DALI_Projekt\solution.xml");

                // Modules is replaced by a new list on every load. If a module fails to parse,
                // Solution is already set while Modules holds only the modules read so far.
                Modules = new List<DaliXMLFileModule.Project>();

                foreach (var p in Solution.Project)
                {
                    var module = DeserializeXMLFileToObject<DaliXMLFileModule.Project>(hbaDocsAndTools.HouseBasePath + @"\DALI_Projekt\" + p.Path + ".xml");
                    Modules.Add(module);
                }

                // The folder is removed only after a successful load. After a failure, the next
                // call deletes it before extracting again.
                Directory.Delete(hbaDocsAndTools.HouseBasePath + @"\DALI_Projekt", true);
                return true;

            }
            catch (Exception e)
            {
                throw new OblerioException("Beim lesen der Dali XML Datei ist ein Fehler antstanden ", e);
            }
        }

        /// <summary>
        /// With several .wdc2s files, the one with the latest LastWriteTime is chosen. Because the
        /// comparison is strict, on a tie the earlier file in the array wins. Only the file name,
        /// not the full path, is passed to HasFileChanged. No archive gives a null path and false.
        /// </summary>
        public static bool HasDaliConfigChanged(HBNode hbaDocsAndTools, out string filePath, System.Collections.Hashtable listOfFileChanges = null)
        {
            var files = Directory.GetFiles(hbaDocsAndTools.HouseBasePath, "*.wdc2s");
            if (files.Length < 1)
            {
                filePath = null;
                return false;
            }
            int pos = 0;
            // A single file skips the scan, and pos stays 0.
            if (files.Length > 1)
            {
                DateTime last = DateTime.MinValue;
                int posTemp = 0;

                foreach(string fileTemp in files)
                {
                    FileInfo fileInfo = new FileInfo(fileTemp);
                    if (fileInfo.LastWriteTime > last)
                    {
                        last = fileInfo.LastWriteTime;
                        pos = posTemp;
                    }
                    posTemp++;
                }
            }

            filePath = files[pos];
            return hbaDocsAndTools.HasFileChanged(Path.GetFileName(files[pos]), "", listOfFileChanges);
        }

        /// <summary>
        /// Returns default(T) for a null or empty path. Read and parse errors are wrapped in
        /// OblerioException.
        /// </summary>
        public T DeserializeXMLFileToObject<T>(string XmlFilename)
        {
            T returnObject = default(T);
            if (string.IsNullOrEmpty(XmlFilename))
                return default(T);

            try
            {
                StreamReader xmlStream = new StreamReader(XmlFilename);
                XmlSerializer serializer = new XmlSerializer(typeof(T));
                returnObject = (T)serializer.Deserialize(xmlStream);
                xmlStream.Close();
            }
            catch (Exception e)
            {
                throw new OblerioException("Beim Deserialize der Dali XML Datei ist ein Fehler antstanden ", e);
            }

            return returnObject;
        }
    }
}
