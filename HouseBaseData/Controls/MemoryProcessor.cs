using System;
using System.IO;
using System.Runtime.Remoting.Messaging;

namespace HouseBaseData.Controls
{
    /// <summary>
    /// One instance belongs to one entry. All file checks go against that entry's HouseBasePath
    /// folder.
    /// </summary>
    public class MemoryProcessor
    {
        public string EntryName { get; set; }
        public string HouseBasePath { get; set; }

        public HBProcessor Processor { get; set; }
        /// <summary>
        /// These hold the local time when each value was last copied into memory, and they are
        /// compared against File.GetLastWriteTime, which is also local time. A file written after
        /// this moment counts as changed.
        /// </summary>
        public DateTime LoadedIntervalIntoMemory { get; set; }
        public DateTime LoadedRefreshIntoMemory { get; set; }
        /// <summary>
        /// Interval in seconds of how often to process this entry.
        /// </summary>
        public int MemoryInterval { get; set; }
        /// <summary>
        /// Refresh Processing by this entry.
        /// </summary>
        public bool MemoryRefresh { get; set; }
        /// <summary>
        /// Storing p1 in memory
        /// </summary>
        public string MemoryP1 { get; set; }
        /// <summary>
        /// used to know when last read p1 from disk
        /// </summary>
        private DateTime LoadedP1IntoMemory { get; set; }
        /// <summary>
        /// Storing p2 in memory
        /// </summary>
        public string MemoryP2 { get; set; }
        /// <summary>
        /// used to know when last read p2 from disk
        /// </summary>
        private DateTime LoadedP2IntoMemory { get; set; }
        /// <summary>
        /// Storing p3 in memory
        /// </summary>
        public string MemoryP3 { get; set; }
        /// <summary>
        /// used to know when last read p3 from disk
        /// </summary>
        private DateTime LoadedP3IntoMemory { get; set; }
        /// <summary>
        /// Storing p4 in memory
        /// </summary>
        public string MemoryP4 { get; set; }
        /// <summary>
        /// used to know when last read p4 from disk
        /// </summary>
        private DateTime LoadedP4IntoMemory { get; set; }
        /// <summary>
        /// Storing p5 in memory
        /// </summary>
        public string MemoryP5 { get; set; }
        /// <summary>
        /// used to know when last read p5 from disk
        /// </summary>
        private DateTime LoadedP5IntoMemory { get; set; }
        /// <summary>
        /// Storing p6 in memory
        /// </summary>
        public string MemoryP6 { get; set; }
        /// <summary>
        /// used to know when last read p6 from disk
        /// </summary>
        private DateTime LoadedP6IntoMemory { get; set; }
        /// <summary>
        /// Storing p7 in memory
        /// </summary>
        public string MemoryP7 { get; set; }
        /// <summary>
        /// used to know when last read p7 from disk
        /// </summary>
        private DateTime LoadedP7IntoMemory { get; set; }
        /// <summary>
        /// Storing p8 in memory
        /// </summary>
        public string MemoryP8 { get; set; }
        /// <summary>
        /// used to know when last read p8 from disk
        /// </summary>
        private DateTime LoadedP8IntoMemory { get; set; }
        /// <summary>
        /// Storing p9 in memory
        /// </summary>
        public string MemoryP9 { get; set; }
        /// <summary>
        /// used to know when last read p9 from disk
        /// </summary>
        private DateTime LoadedP9IntoMemory { get; set; }
        /// <summary>
        /// Storing prg in memory
        /// </summary>
        public string MemoryPrg { get; set; }
        /// <summary>
        /// used to know when last read prg from disk
        /// </summary>
        private DateTime LoadedPrgIntoMemory { get; set; }

        public DateTime MemoryLastRun { get; set; }
        private DateTime LoadedLastRunIntoMemory { get; set; }

        /// <summary>
        /// This copies interval and refresh from the processor at once but leaves parameters, Prg
        /// and LastRun unloaded. Callers need to call the Update methods before reading those
        /// values.
        /// </summary>
        public MemoryProcessor(HBProcessor processor)
        {
            EntryName = processor.EntryName;
            MemoryInterval = processor.IntervalInSec;
            LoadedIntervalIntoMemory = DateTime.Now;
            MemoryRefresh = processor.Refresh;
            LoadedRefreshIntoMemory = DateTime.Now;
            HouseBasePath = processor.HouseBasePath;
            Processor = processor;
            // default(DateTime) marks a parameter as never loaded, and UpdateParameters treats it
            // that way whatever the file's time is.
            LoadedP1IntoMemory = default(DateTime);
            LoadedP2IntoMemory = default(DateTime);
            LoadedP3IntoMemory = default(DateTime);
            LoadedP4IntoMemory = default(DateTime);
            LoadedP5IntoMemory = default(DateTime);
            LoadedP6IntoMemory = default(DateTime);
            LoadedP7IntoMemory = default(DateTime);
            LoadedP8IntoMemory = default(DateTime);
            LoadedP9IntoMemory = default(DateTime);
        }

        /// <summary>
        /// Checks to see if someone updated the Interval file since last loaded.
        /// </summary>
        public void UpdateInterval()
        {
            // Interval and Refresh are stamped with the current time in the constructor, so the
            // default check never fires for them, and a file written before construction is not
            // re-read. The first reload happens only after a later write.
            if (LoadedIntervalIntoMemory == default(DateTime)
                || File.GetLastWriteTime(Path.Combine(HouseBasePath, "IntervalInSec.txt")) > LoadedIntervalIntoMemory)
            {
                // This reads the value through Processor rather than parsing the file here. The
                // file only decides whether to re-read.
                MemoryInterval = Processor.IntervalInSec;
                LoadedIntervalIntoMemory = DateTime.Now;
            }
        }

        /// <summary>
        /// Checks to see if someone updated the Refresh file since last loaded.
        /// </summary>
        public void UpdateRefresh()
        {
            // This reads the folder from Processor.HouseBasePath, but UpdateInterval uses the
            // HouseBasePath copy taken in the constructor. If either is reassigned, the two
            // methods watch different folders.
            if (LoadedRefreshIntoMemory == default(DateTime)
                || File.GetLastWriteTime(Path.Combine(Processor.HouseBasePath, "Refresh.txt")) > LoadedRefreshIntoMemory)
            {
                MemoryRefresh = Processor.Refresh;
                LoadedRefreshIntoMemory = DateTime.Now;
            }
        }

        /// <summary>
        /// Checks to see if someone updated the Prg file since last loaded.
        /// </summary>
        public void UpdatePrg()
        {
            // LoadedPrgIntoMemory is never set in the constructor, so it starts at
            // default(DateTime) and the first call always copies Processor.Prg. Until then
            // MemoryPrg is null.
            if (LoadedPrgIntoMemory == default(DateTime)
                || File.GetLastWriteTime(Path.Combine(Processor.HouseBasePath, "Prg.txt")) > LoadedPrgIntoMemory)
            {
                MemoryPrg = Processor.Prg;
                LoadedPrgIntoMemory = DateTime.Now;
            }
        }

        public void UpdateLastRun()
        {
            // The same rule applies to LastRun. MemoryLastRun keeps its default value until the
            // first call or SetLastRun.
            if (LoadedLastRunIntoMemory == default(DateTime)
                || File.GetLastWriteTime(Path.Combine(Processor.HouseBasePath, "LastRun.txt")) > LoadedLastRunIntoMemory)
            {
                MemoryLastRun = Processor.LastRun;
                LoadedLastRunIntoMemory = DateTime.Now;
            }
        }

        /// <summary>
        /// Checks to see if someone updated the parameters file since last loaded.
        /// </summary>
        public void UpdateParameters()
        {
            // if not p1 loaded or the file was updated
            if (LoadedP1IntoMemory == default(DateTime)
                || File.GetLastWriteTime(Path.Combine(Processor.HouseBasePath, "Par1_Value.txt")) > LoadedP1IntoMemory)
            {
                // The stamp is taken after reading, not from the file's write time. A write made
                // between GetLastWriteTime and DateTime.Now gets an older time than the stamp and
                // is not picked up until the file is written again.
                MemoryP1 = Processor.Par1;
                LoadedP1IntoMemory = DateTime.Now;
            }
            if (LoadedP2IntoMemory == default(DateTime)
                || File.GetLastWriteTime(Path.Combine(Processor.HouseBasePath, "Par2_Value.txt")) > LoadedP2IntoMemory)
            {
                MemoryP2 = Processor.Par2;
                LoadedP2IntoMemory = DateTime.Now;
            }
            if (LoadedP3IntoMemory == default(DateTime)
                || File.GetLastWriteTime(Path.Combine(Processor.HouseBasePath, "Par3_Value.txt")) > LoadedP3IntoMemory)
            {
                MemoryP3 = Processor.Par3;
                LoadedP3IntoMemory = DateTime.Now;
            }
            if (LoadedP4IntoMemory == default(DateTime)
                || File.GetLastWriteTime(Path.Combine(Processor.HouseBasePath, "Par4_Value.txt")) > LoadedP4IntoMemory)
            {
                MemoryP4 = Processor.Par4;
                LoadedP4IntoMemory = DateTime.Now;
            }
            if (LoadedP5IntoMemory == default(DateTime)
                || File.GetLastWriteTime(Path.Combine(Processor.HouseBasePath, "Par5_Value.txt")) > LoadedP5IntoMemory)
            {
                MemoryP5 = Processor.Par5;
                LoadedP5IntoMemory = DateTime.Now;
            }
            if (LoadedP6IntoMemory == default(DateTime)
                || File.GetLastWriteTime(Path.Combine(Processor.HouseBasePath, "Par6_Value.txt")) > LoadedP6IntoMemory)
            {
                MemoryP6 = Processor.Par6;
                LoadedP6IntoMemory = DateTime.Now;
            }
            if (LoadedP7IntoMemory == default(DateTime)
                || File.GetLastWriteTime(Path.Combine(Processor.HouseBasePath, "Par7_Value.txt")) > LoadedP7IntoMemory)
            {
                MemoryP7 = Processor.Par7;
                LoadedP7IntoMemory = DateTime.Now;
            }
            if (LoadedP8IntoMemory == default(DateTime)
                || File.GetLastWriteTime(Path.Combine(Processor.HouseBasePath, "Par8_Value.txt")) > LoadedP8IntoMemory)
            {
                MemoryP8 = Processor.Par8;
                LoadedP8IntoMemory = DateTime.Now;
            }
            if (LoadedP9IntoMemory == default(DateTime)
                || File.GetLastWriteTime(Path.Combine(Processor.HouseBasePath, "Par9_Value.txt")) > LoadedP9IntoMemory)
            {
                MemoryP9 = Processor.Par9;
                LoadedP9IntoMemory = DateTime.Now;
            }
        }

        /// <summary>
        /// Updates memory and file with p1 - p9 settings.
        /// </summary>
        /// <param name="p1"></param>
        /// <param name="p2"></param>
        /// <param name="p3"></param>
        /// <param name="p4"></param>
        /// <param name="p5"></param>
        /// <param name="p6"></param>
        /// <param name="p7"></param>
        /// <param name="p8"></param>
        /// <param name="p9"></param>
        public void UpdateParameters(
            string p1,
            string p2,
            string p3,
            string p4,
            string p5,
            string p6,
            string p7,
            string p8,
            string p9)
        {
            // This uses string equality, not reference equality. Only parameters whose values
            // differ are written to Processor and re-stamped, so unchanged ones cause no write. A
            // null argument is compared like any other value. If MemoryP1 is already null, passing
            // null writes nothing.
            if (MemoryP1 != p1)
            {
                Processor.Par1 = p1;
                MemoryP1 = p1;
                // The stamp is set after writing through Processor. If that write updates
                // Par1_Value.txt, the file time is at or before this stamp, so the next
                // UpdateParameters does not reload the value just written. For example, a file
                // written at 10:00:00.100 with a stamp of 10:00:00.105 fails the greater-than
                // check.
                LoadedP1IntoMemory = DateTime.Now;
            }
            if (MemoryP2 != p2)
            {
                Processor.Par2 = p2;
                MemoryP2 = p2;
                LoadedP2IntoMemory = DateTime.Now;
            }
            if (MemoryP3 != p3)
            {
                Processor.Par3 = p3;
                MemoryP3 = p3;
                LoadedP3IntoMemory = DateTime.Now;
            }
            if (MemoryP4 != p4)
            {
                Processor.Par4 = p4;
                MemoryP4 = p4;
                LoadedP4IntoMemory = DateTime.Now;
            }
            if (MemoryP5 != p5)
            {
                Processor.Par5 = p5;
                MemoryP5 = p5;
                LoadedP5IntoMemory = DateTime.Now;
            }
            if (MemoryP6 != p6)
            {
                Processor.Par6 = p6;
                MemoryP6 = p6;
                LoadedP6IntoMemory = DateTime.Now;
            }
            if (MemoryP7 != p7)
            {
                Processor.Par7 = p7;
                MemoryP7 = p7;
                LoadedP7IntoMemory = DateTime.Now;
            }
            if (MemoryP8 != p8)
            {
                Processor.Par8 = p8;
                MemoryP8 = p8;
                LoadedP8IntoMemory = DateTime.Now;
            }
            if (MemoryP9 != p9)
            {
                Processor.Par9 = p9;
                MemoryP9 = p9;
                LoadedP9IntoMemory = DateTime.Now;
            }
        }

        /// <summary>
        /// Updates Refresh setting into memory and to file.
        /// </summary>
        /// <param name="refresh"></param>
        public void SetRefresh(bool refresh)
        {
            // Processor is written before the memory copy and stamp. If the write throws, memory
            // keeps the old value and stays consistent with the last successful load.
            Processor.Refresh = refresh;
            MemoryRefresh = refresh;
            // Stamping after the write stops the next UpdateRefresh from seeing this method's own
            // file write as an outside change.
            LoadedRefreshIntoMemory = DateTime.Now;
        }

        public void SetLastRun(DateTime lastRun)
        {
            // LastRun follows the same order as SetRefresh: the processor first, then memory, then
            // the stamp.
            Processor.LastRun = lastRun;
            MemoryLastRun = lastRun;
            LoadedLastRunIntoMemory = DateTime.Now;
        }


    }
}
