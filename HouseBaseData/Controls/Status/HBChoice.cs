/*
 * Represents one selectable choice stored as a node, with its description, program name (kept
 * under Prg), sort index and symbol persisted as text values. FindAll builds one choice per sub
 * node of the status node for a root.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace HouseBaseData.Controls.Status
{
    public class HBChoice: HBNode
    {
        /// <summary>
        /// constructor for node
        /// </summary>
        /// <param name="houseBasePath">path of the node</param>
        public HBChoice(string houseBasePath) : base(houseBasePath)
        {
        }

        /// <summary>
        /// constructor for node
        /// </summary>
        /// <param name="node">node</param>
        public HBChoice(HBNode node) : base(node)
        {
        }

        /// <summary>
        /// Description of this choice
        /// </summary>
        public string Description
        {
            get
            {
                return ReadText("Description");
            }
            set
            {
                WriteText("Description", value);
            }
        }

        /// <summary>
        /// Program to trigger when this choice is selected.
        /// </summary>
        public string Program
        {
            get
            {
                return ReadText("Prg");
            }
            set
            {
                WriteText("Prg", value);
            }
        }

        /// <summary>
        /// Sortkey
        /// </summary>
        public int Index
        {
            get
            {
                // Index defaults to 0 when nothing is stored, so unsorted choices all share key 0.
                return ReadIntegerText("Index", 0);
            }
            set
            {
                WriteText("Index", value.ToString());
            }
        }

        /// <summary>
        /// Icon symbol.
        /// </summary>
        public string Symbol
        {
            get
            {
                return ReadText("Symbol");
            }
            set
            {
                WriteText("Symbol", value);
            }
        }

        /// <summary>
        /// The four colour properties hold their values in memory only: unlike the other
        /// properties, they are not read from or written to the node, so a new instance starts with
        /// them null.
        /// </summary>
        public string ForegroundColor { get; set; }

        public string ForegroundColorPressed { get; set; }

        public string BackgoundColor { get; set; }

        public string BackgoundColorPressed { get; set; }

        #region public static
        public static List<HBChoice> FindAll(HBRoot hbRoot = null)
        {
            if (hbRoot == null) hbRoot = new HBRoot(HouseBaseRoot);
            // Each sub node is rewrapped by its path, and HouseBaseRoot is used when no root is
            // given.
            return new HBStatus(hbRoot).SubNodes.Select(subNode => new HBChoice(subNode.HouseBasePath)).ToList();
        }
        #endregion
    }
}
