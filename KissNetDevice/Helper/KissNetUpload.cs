/*
 * Receives a file in chunks and stores it under the interface's DataFiles folder. StartUpload
 * registers a zeroed buffer of the declared length, AddUploadData copies chunks into it at given
 * offsets, and EndUpload checks an MD5 hash and writes the result as text into a subfolder named
 * by the data type. After every step the pending entry is written as JSON to a "_temp_" file, and
 * the lazily built UploadDataDict reloads those files, so uploads in progress can survive a
 * restart. All three calls key the upload by the compatible form of the bare file name.
 */
using System;
using System.Collections.Concurrent;
using System.IO;
using System.Runtime.Serialization;
using System.Security.Cryptography;
using System.Text;
using HouseBaseData;
using HouseBaseData.Log;
using Newtonsoft.Json;

namespace KissNetDevice.Helper
{
    public class KissNetUpload
    {
        private KissNetCloudInterface _hbInterface;
        private ILog _logger;
        private ConcurrentDictionary<string, UploadData> _uploadDataDict;
        private HBNode _hBDataFiles;
        /// <summary>
        /// Built on first access from every DataFiles attribute whose name starts with "_temp",
        /// stripping "_temp_" to get the key. Later calls reuse the dictionary and do not rescan.
        /// </summary>
        private ConcurrentDictionary<string, UploadData> UploadDataDict
        {
            get
            {
                if (this._uploadDataDict == null)
                {
                    this._uploadDataDict = new ConcurrentDictionary<string, UploadData>();

                    var files = HBDataFiles.FindAttributes("*", false);
                    foreach (var file in files)
                    {
                        if(file.StartsWith("_temp"))
                        {
                            this._uploadDataDict.TryAdd(file.Replace("_temp_", ""), JsonConvert.DeserializeObject<UploadData>(File.ReadAllText(Path.Combine(HBDataFiles.HouseBasePath, file), Encoding.Default)));
                        }
                    }
                }

                return this._uploadDataDict;
            }
        }
        /// <summary>
        /// DataFiles folder under the interface path, created on first access if it does not exist.
        /// </summary>
        private HBNode HBDataFiles
        {
            get
            {
                if (this._hBDataFiles == null)
                {
                    this._hBDataFiles = new HBNode(Path.Combine(_hbInterface.HouseBasePath, "DataFiles"));
                    if (!this._hBDataFiles.Exists())
                    {
                        this._hBDataFiles.MakePath();
                    }
                }
                return this._hBDataFiles;
            }
        }

        public KissNetUpload(KissNetCloudInterface houseBaseInterface, ILog logger = null)
        {
            this._hbInterface = houseBaseInterface;
            this._logger = logger;
        }
        /// <summary>
        /// Returns false when an upload with the same key is pending. Paths differing only in
        /// folder share one key, since only the file name is used. A negative length throws when
        /// the buffer is allocated.
        /// </summary>
        public bool StartUpload(string filename, string encoding, long length, string dataType, string md5)
        {
            var filenameJustFilename = Path.GetFileName(filename);
            var compatibleFilename = HBNode.MakeCompatibleFilename(filenameJustFilename);

            if (UploadDataDict.ContainsKey(compatibleFilename))
                return false;

            if (UploadDataDict.TryAdd(compatibleFilename, new UploadData() { Filename = filename, Encoding = encoding, Length = length, DataType = dataType, MD5 = md5, Bytes = new byte[length] }))
            {
                SaveAsTempFile(compatibleFilename);
                return true;
            }

            return false;
        }

        /// <summary>
        /// Copies the whole chunk at offset; a chunk past the buffer end throws, for example 4
        /// bytes at offset 8 into a 10-byte upload. Each chunk rewrites the temp file with the full
        /// buffer.
        /// </summary>
        public bool AddUploadData(string filename, byte[] bytes, int offset)
        {
            var filenameJustFilename = Path.GetFileName(filename);
            var compatibleFilename = HBNode.MakeCompatibleFilename(filenameJustFilename);

            if (UploadDataDict.ContainsKey(compatibleFilename) == false)
                return false;


            Array.Copy(bytes, 0, UploadDataDict[compatibleFilename].Bytes, offset, bytes.Length);

            SaveAsTempFile(compatibleFilename);
            return true;
        }

        /// <summary>
        /// The entry leaves the dictionary before the hash and folder checks, so a failed check
        /// drops the upload from memory while its temp file stays, because the temp file is deleted
        /// only on success.
        /// </summary>
        public bool EndUpload(string filename)
        {
            var filenameJustFilename = Path.GetFileName(filename);
            var compatibleFilename = HBNode.MakeCompatibleFilename(filenameJustFilename);

            if (UploadDataDict.ContainsKey(compatibleFilename) == false)
                return false;

            UploadData uploadData;

            if (UploadDataDict.TryRemove(compatibleFilename, out uploadData) == false)
                return false;

            var calculatedMD5 = string.Empty;
            using (var md5Hash = MD5.Create())
            {
                byte[] data = md5Hash.ComputeHash(uploadData.Bytes);

                // BitConverter gives "9E-10-..."; this yields "9e10...", and the ordinal
                // comparison below requires the sender's md5 in lowercase hex.
                calculatedMD5 = BitConverter.ToString(data).Replace("-", "").ToLowerInvariant();
            }

            if(string.Equals(uploadData.MD5, calculatedMD5) == false)
            {
                return false;
            }

            // The buffer is decoded as UTF-8 and written back out with Encoding.Default.
            var text = Encoding.UTF8.GetString(uploadData.Bytes);

            var targetFolder = Path.Combine(HBDataFiles.HouseBasePath, uploadData.DataType);
            // Rejects a DataType that climbs out of DataFiles, such as "..\\x".
            if (!IsInsideFolder(HBDataFiles.HouseBasePath, targetFolder))
            {
                return false;
            }

            var node = new HBNode(targetFolder);
            if (!node.Exists())
            {
                node.MakePath();
            }
            // Overwrites any existing file with the same name in the target folder.
            IOAccess.FileWriteAllText(Path.Combine(targetFolder, Path.GetFileName(uploadData.Filename)), text, Encoding.Default);
            IOAccess.FileDelete(Path.Combine(HBDataFiles.HouseBasePath, "_temp_" + compatibleFilename));
            return true;
        }

        /// <summary>
        /// The trailing separator on both sides stops "DataFilesX" from counting as inside
        /// "DataFiles", while the base folder itself counts, so an empty DataType writes into
        /// DataFiles directly.
        /// </summary>
        private static bool IsInsideFolder(string baseFolder, string path)
        {
            var fullBase = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
            var fullPath = Path.GetFullPath(path).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
            return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
        }

        private void SaveAsTempFile(string compatibleFilename)
        {
            var uploadData = UploadDataDict[compatibleFilename];
            // Json.NET writes the byte array as a base64 string, so the temp file holds the whole
            // buffer.
            var text = JsonConvert.SerializeObject(uploadData);
            IOAccess.FileWriteAllText(Path.Combine(HBDataFiles.HouseBasePath, "_temp_" + compatibleFilename), text, Encoding.Default);
        }
    }

    /// <summary>
    /// Persisted state of one pending upload, serialized to and from the "_temp_" files.
    /// </summary>
    [DataContract]
    public class UploadData
    {
        [JsonProperty("filename")]
        [DataMember]
        public string Filename { get; set; }

        [JsonProperty("encoding")]
        [DataMember]
        public string Encoding { get; set; }

        [JsonProperty("length")]
        [DataMember]
        public long Length { get; set; }

        [JsonProperty("dataType")]
        [DataMember]
        public string DataType { get; set; }

        [JsonProperty("md5")]
        [DataMember]
        public string MD5 { get; set; }

        [JsonProperty("bytes")]
        [DataMember]
        public byte[] Bytes { get; set; }
    }
}
