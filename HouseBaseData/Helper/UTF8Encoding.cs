/*
 * Helpers percent-encode and decode URL text as UTF-8 and find files whose bytes look like UTF-8.
 * ListUTF8Files walks a directory tree and keeps each matching file for which IsUTF8WithoutBOM
 * returns true.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Web;

namespace HouseBaseData.Helper
{
    public class UTF8Encoding
    {
        public static string UrlEncode(string s)
        {
            // The string is first turned into UTF-8 bytes, so a non-ASCII character such as 'é'
            // becomes two percent-escaped bytes.
            return HttpUtility.UrlEncode(Encoding.GetEncoding("UTF-8").GetBytes(s));
        }

        public static string UrlDecode(string s)
        {
            return HttpUtility.UrlDecode(s, Encoding.GetEncoding("UTF-8"));
        }


        /// <summary>
        /// Returns true only if the scan finds at least one valid multi-byte sequence and no
        /// malformed one. Pure ASCII files, and files of four bytes or fewer, give false.
        /// </summary>
        public static bool IsUTF8WithoutBOM(string filename)
        {
            var data = System.IO.File.ReadAllBytes(filename);
            var index = 0;
            var result = false;

            // Stopping four bytes before the end keeps index + 3 in range for the longest check,
            // so the last four bytes are never examined.
            while (index < data.Length - 4)
            {
                if (data[index] <= 0x7F)
                {
                    index++;
                    continue;
                }

                // A lead byte from 0xC2 to 0xDF needs one continuation byte from 0x80 to 0xBF; for
                // example, C3 A9 advances the index by two.
                if (data[index] >= 0xC2 && data[index] <= 0xDF && data[index + 1] >= 0x80 && data[index + 1] < 0xC0)
                {
                    index += 2;
                    result = true;
                    continue;
                }

                if (data[index] >= 0xE0 && data[index] <= 0xEF && data[index + 1] >= 0x80 && data[index + 1] < 0xC0 && data[index + 2] >= 0x80 && data[index + 2] < 0xC0)
                {
                    index += 3;
                    result = true;
                    continue;
                }

                if (data[index] >= 0xF0 && data[index] <= 0xF4 && data[index + 1] >= 0x80 && data[index + 1] < 0xC0 && data[index + 2] >= 0x80 && data[index + 2] < 0xC0 && data[index + 3] >= 0x80 && data[index + 3] < 0xC0)
                {
                    index += 4;
                    result = true;
                    continue;
                }

                result = false;
                break;
            }
            return result;
        }

        public static List<string> ListUTF8Files(string path, string pattern = "*.txt")
        {
            var outputList = new List<string>();
            
            ListUTF8Files(path, pattern, outputList);

            return outputList;
        }

        private static void ListUTF8Files(string path, string pattern, List<string> list)
        {
            if (!Directory.Exists(path))
                return;

            foreach (var f in Directory.GetFiles(path, pattern))
            {
                // A file that cannot be read is skipped silently; errors from listing directories
                // are not caught.
                try
                {
                    if (IsUTF8WithoutBOM(f))
                        list.Add(f);
                }
                catch (Exception)
                {
                }
            }

            foreach (var d in Directory.GetDirectories(path))
                ListUTF8Files(d, pattern, list);
        }
    }
}
