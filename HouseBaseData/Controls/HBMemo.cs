/*
 * Keeps named text values (memories) as .txt entries under the Controls/Memory node of a
 * house-base root. FindAll creates that node if needed and turns each entry into a Memory with its
 * text and last write time. The static add, remove and change methods act only on the root in
 * HouseBaseRoot, and FindMemoryByName searches the FindAll result.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace HouseBaseData.Controls
{
    public class HBMemo : HBNode
    {
        public HBMemo(string houseBasePath) : base(houseBasePath)
        { }

        public HBMemo(HBNode node) : base(node)
        { }

        public HBMemo(HBRoot hbRoot): base(Path.Combine(hbRoot.HouseBasePath, "Controls", "Memory"))
        {}

        /// <summary>
        /// A snapshot of one stored entry; changing its fields writes nothing back.
        /// </summary>
        public class Memory
        {
            public string Name;
            public string Value;
            public DateTime LastWrite;
        }


        public static List<Memory> FindAll()
        {
            return FindAll(HouseBaseRoot);
        }

        /// <summary>
        /// Makes sure the folder exists before listing. Name is whatever FindAttributes returns for
        /// each *.txt entry, and that name is also the key used to read the value and the last
        /// write time.
        /// </summary>
        public static List<Memory> FindAll(string houseBaseRoot)
        {
            var newMemory = new HBMemo(new HBRoot(houseBaseRoot));
            if (!newMemory.Exists()) newMemory.MakePath();
            var temp = new List<Memory>();
            var memories = new HBMemo(new HBRoot(houseBaseRoot)).FindAttributes("*.txt");
            foreach (var memory in memories)
            {
                var temp2 = new Memory
                {
                    Name = memory,
                    Value = newMemory.ReadText(memory, ""),
                    LastWrite = newMemory.GetLastWriteTime(memory, ".txt")
                };
                temp.Add(temp2);
            }
            return temp;
        }

        /// <summary>
        /// remove specific memory.
        /// </summary>
        /// <param name="memoryName"></param>
        /// <returns></returns>
        public static bool RemoveMemory(string memoryName)
        {
            var newMemory = new HBMemo(new HBRoot(HouseBaseRoot));
            if (newMemory.ExistsText(memoryName))
            {
                newMemory.DeleteText(memoryName);
                return true;
            }
            else
                return false;
        }

        /// <summary>
        /// add new memory. will return false if memory already exists.
        /// </summary>
        /// <param name="memoryName"></param>
        /// <param name="value"></param>
        /// <returns></returns>
        public static bool AddMemory(string memoryName, string value = "")
        {
            var newMemory = new HBMemo(new HBRoot(HouseBaseRoot));
            if (newMemory.ExistsText(memoryName))
            {
                //new memory already exists
                return false;
            }
            else
            {
                newMemory.WriteText(memoryName, value);
                return true;
            }
        }

        /// <summary>
        /// change name and value in memory. if newMemoryName is empty just rewrite value.
        /// </summary>
        /// <param name="memoryName"></param>
        /// <param name="newMemoryName"></param>
        /// <param name="value"></param>
        /// <returns></returns>
        public static bool ChangeMemory(string memoryName, string newMemoryName = "", string value = "")
        {
            // A rename adds the new entry before removing the old one. If newMemoryName already
            // exists, AddMemory fails, false is returned and the old entry is kept. Without a new
            // name the value is overwritten in place, so the default empty value clears it.
            var newMemory = new HBMemo(new HBRoot(HouseBaseRoot));
            if (newMemory.ExistsText(memoryName))
            {
                if (!string.IsNullOrWhiteSpace(newMemoryName))
                {
                    if (!AddMemory(newMemoryName, value)) return false;
                    RemoveMemory(memoryName);
                }
                else
                {
                    newMemory.WriteText(memoryName, value);
                }
                return true;
            }
            return false;
        }

        /// <summary>
        /// Matches case-insensitively under the current culture and returns the first match, or
        /// null when none matches. FindAll runs twice when a match exists, reading every entry each
        /// time.
        /// </summary>
        public static Memory FindMemoryByName(string name)
        {
            var all = FindAll();
            if (all.Any(o => o.Name.Equals(name, StringComparison.CurrentCultureIgnoreCase)))
                return FindAll().First(o => o.Name.Equals(name, StringComparison.CurrentCultureIgnoreCase));
            else
                return null;
        }
    }
}
