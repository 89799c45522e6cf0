/*
 * Exposes the frame element's URL, inline HTML and scrolling value, all stored on
 * StyleHouseBaseNode rather than on the element's own node. Each setter reads the current value
 * first and writes only when it differs.
 */
using System.Web.UI.WebControls;
using HouseBaseData.Enum;

namespace HouseBaseData.Panel
{
    /// <summary>
    /// Beschreibt ein Panel Element vom Typ "Frame"
    /// </summary>
    public class HBPanelNodeFrame : HBPanelNode
    {
        /// <summary>
        /// URL des Frames
        /// </summary>
        public string Url
        {
            get
            {
                return StyleHouseBaseNode.ReadText("FrameURL", string.Empty);
            }
            set
            {
                // The getter's fallback is empty, so assigning an empty string while no FrameURL
                // entry exists writes nothing and creates no entry.
                if (StyleHouseBaseNode.ReadText("FrameURL", string.Empty) != value) StyleHouseBaseNode.WriteText("FrameURL", value);
            }
        }

        /// <summary>
        /// Html Code im IFrame
        /// </summary>
        public string HtmlCode
        {
            get
            {
                return StyleHouseBaseNode.ReadText("FrameHTML", string.Empty);
            }
            set
            {
                // The HTML is stored as given, with no check or encoding, and uses the same
                // compare-then-write step as Url.
                if (StyleHouseBaseNode.ReadText("FrameHTML", string.Empty) != value) StyleHouseBaseNode.WriteText("FrameHTML", value);
            }
        }

        /// <summary>
        /// Wert für frame scrolling
        /// </summary>
        public string FrameScrolling
        {
            get
            {
                return StyleHouseBaseNode.ReadText("FrameScrolling", string.Empty);
            }
            set
            {
                if (StyleHouseBaseNode.ReadText("FrameScrolling", string.Empty) != value) StyleHouseBaseNode.WriteText("FrameScrolling", value);
            }
        }

        #region Constructors
        /// <summary>
        /// 
        /// </summary>
        /// <param name="houseBasePath"></param>
        public HBPanelNodeFrame(string houseBasePath)
            : base(houseBasePath)
        {
        }
        #endregion

    }
}
