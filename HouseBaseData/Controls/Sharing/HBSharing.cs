/*
 * Keeps a list per API name of which HouseBase nodes are shared, in the "Controls/Sharing" node
 * below a root. Each API name is a text entry whose lines have the form
 * "relativePath;allowed;rest". GetShareElements turns these lines into ShareElement objects for
 * nodes that exist, and GetOfType and GetElement filter that list, with GetElement falling back to
 * a default. AddOrUpdateElement rewrites the entry with one line changed or added.
 */
using HouseBaseData.Enum;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace HouseBaseData.Controls.Sharing
{
    public class HBSharing : HBNode
    {
        /// <summary>
        /// A null root means HouseBaseRoot.
        /// </summary>
        public HBSharing(HBRoot rootNode = null) : base(Path.Combine(rootNode == null ? HouseBaseRoot : rootNode.HouseBasePath, "Controls", "Sharing")) { }

        public List<ShareElement> GetShareElements(string apiName)
        {
            var elements = new List<ShareElement>();
            // Any exception returns the elements collected so far.
            try { 
                var lines = ReadAllLines(apiName, "", false, StringSplitOptions.RemoveEmptyEntries);

                // Two levels up from the Sharing node is the root used in the constructor, and the
                // relative paths in the lines are resolved against it.
                var hbRoot = ParentNode.ParentNode.HouseBasePath;
                foreach (var line in lines)
                {
                    var els = line.Split(';');
                    if (els.Length > 1)
                    {
                        var name = els[0];
                        // A value that does not parse leaves false, so "A/B;True;" is allowed and
                        // "A/B;x;" is not.
                        bool.TryParse(els[1], out var allowed);

                        var node = new HBNode(Path.Combine(hbRoot, name));
                        if (node.Exists() && IsNodeWithinHouseBaseRoot)
                            elements.Add(new ShareElement(node, allowed));
                    }
                }
            } catch {}
            return elements;
        }

        public List<ShareElement> GetOfType(string apiName, HouseBaseType hbType)
        {
            return GetShareElements(apiName).Where(o => o.Node.HouseBaseType.Equals(hbType)).ToList();
        }

        public ShareElement GetElement(string apiName, HouseBaseType hbType, string entryName, bool defaultValue = false)
        {
            var ele = GetOfType(apiName, hbType).FirstOrDefault(o => o.Node.EntryName.Equals(entryName, StringComparison.CurrentCultureIgnoreCase));
            if (ele == null)
            {
                // A node that is missing from the list is looked up directly and given
                // defaultValue. The result is null when that node does not exist.
                var node = HBNode.GetNode(hbType).GetSubNode(entryName);
                if (node.Exists() && node.IsNodeWithinHouseBaseRoot)
                    ele = new ShareElement(node, defaultValue);
            }

            return ele;
        }

        public ShareElement GetElement(string apiName, HBNode node, bool defaultValue = false)
        {
            return GetElement(apiName, node.HouseBaseType, node.EntryName, defaultValue);
        }

        public void AddOrUpdateElement(string apiName, HBNode nodeToAddOrUpdate, bool allowed)
        {
            // Lines that are too short or point at missing nodes are not copied into newLines, so
            // writing drops them.
            var lines = ReadAllLines(apiName, "", false, StringSplitOptions.RemoveEmptyEntries);

            var hbRoot = ParentNode.ParentNode.HouseBasePath;
            var found = false;
            var newLines = new List<string>();
            foreach (var line in lines)
            {
                var els = line.Split(';');
                if (els.Length > 1)
                {
                    var name = els[0];

                    var node = new HBNode(Path.Combine(hbRoot, name));
                    if (node.Exists() && IsNodeWithinHouseBaseRoot)
                    {
                        if (node.Equals(nodeToAddOrUpdate))
                        {
                            // Fields after the second are kept: "A;False;x" with allowed true
                            // becomes "A;True;x".
                            var remBy = line.Replace(name + ";" + els[1] + ";", string.Empty);
                            var newLine = name + ";" + allowed + ";" + remBy;
                            // If the line is unchanged, the method returns without writing
                            // anything.
                            if (newLine.Equals(line, StringComparison.CurrentCultureIgnoreCase))
                                return;
                            newLines.Add(newLine);
                            found = true;
                        } else
                            newLines.Add(line);
                    }
                }
            }

            if (!found)
                newLines.Add(nodeToAddOrUpdate.HouseBasePathRelative + ";" + allowed + ";");
            WriteAllLines(apiName, newLines, true);
        }
    }

    public class ShareElement
    {
        public ShareElement(HBNode node, bool allowed)
        {
            // The node is stored through CreateCastedNode rather than as passed in.
            Node = HBNode.CreateCastedNode(node);
            Allowed = allowed;
        }

        public HBNode Node { get; set; }
        public bool Allowed { get; set; }
    }
}
