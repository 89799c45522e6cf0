/*
 * Exposes the root settings of a house base as properties: version, contact, serial, position,
 * owner, location, language, heartbeat and a welcome flag. Each property is read and written as a
 * named attribute through the inherited ReadText and WriteText helpers. The parameterless
 * constructor binds to the static HouseBaseRoot, and the other binds to a given root path.
 */
using System;

namespace HouseBaseData
{
    public class HBRoot : HBNode
    {
        public HBRoot()
            : base(HouseBaseRoot)
        {
        }

        public HBRoot(string houseBaseRoot)
            : base(houseBaseRoot)
        {
        }

        public string Version
        {
            get { return ReadText("Version"); }
            set { WriteText("Version", value); }
        }

        public string Email
        {
            get { return ReadText("Email"); }
            set { WriteText("Email", value); }
        }

        public string Serial
        {
            get { return ReadText("Serial"); }
            set { WriteText("Serial", value); }
        }

        public string PosLongitude
        {
            get { return ReadText("Pos_Longitude"); }
            set { WriteText("Pos_Longitude", value); }
        }

        /// <summary>
        /// Reads Pos_Longitude as a float and passes float.MinValue as the fallback, so callers can
        /// tell a missing or unreadable value from a real coordinate.
        /// </summary>
        public float PosLongitudeAsFloat
        {
            get
            {
                return ReadFloatText("Pos_Longitude", float.MinValue);
            }
        }

        public string PosLatitude
        {
            get { return ReadText("Pos_Latitude"); }
            set { WriteText("Pos_Latitude", value); }
        }

        /// <summary>
        /// Uses the same float.MinValue fallback as PosLongitudeAsFloat.
        /// </summary>
        public float PosLatitudeAsFloat
        {
            get
            {
                return ReadFloatText("Pos_Latitude", float.MinValue);
            }
        }

        public string Owner
        {
            get { return ReadText("Owner"); }
            set { WriteText("Owner", value); }
        }

        public string LocCode
        {
            get { return ReadText("LocCode"); }
            set { WriteText("LocCode", value); }
        }

        public string Location
        {
            get { return ReadText("Location"); }
            set { WriteText("Location", value); }
        }

        /// <summary>
        /// Environment.NewLine is replaced first, so on Windows "a\r\nb" becomes "a b" with a
        /// single space. Any remaining lone \r or \n characters then each become a space.
        /// </summary>
        public string LocationWithoutNewline
        {
            get { return Location.Replace(Environment.NewLine, " ").Replace("\r", " ").Replace("\n", " "); }
        }

        public string Language
        {
            get { return ReadText("Language"); }
            set { WriteText("Language", value); }
        }

        public string HeartBeatTime
        {
            get { return ReadText("HeartBeatTime"); }
            set { WriteText("HeartBeatTime", value); }
        }

        public bool HideWelcomeV9
        {
            get { return ReadBooleanText("HideWelcomeV9", false); }
            // bool.ToString stores the text "True" or "False".
            set { WriteText("HideWelcomeV9", value.ToString(), true); }
        }
    }
}
