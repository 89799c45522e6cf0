/*
 * Gathers the folders of one house area that belong to a given position and sorts them into lookup
 * tables, with helpers that scale millimetre sizes to whole-number screen units. Scann reads each
 * folder's settings through HouseBaseAccess and keeps only folders whose "PosP" value matches. It
 * files each kept folder in NrTable as a tree of location → device → channel → folder name →
 * folder path. DescTableL1 to L3 hold the descriptions for the three levels. With DoInit false,
 * the three-argument Scann adds to tables built by an earlier call, so several areas can be
 * merged.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Collections;
using System.IO;
using altaVio.Graphics;

public partial class Panels_Computer_Assistants_Lists_Tasterbeschriftung_Feller_Edizio_Symbol_A : System.Web.UI.Page
{
    public SortedList NrTable;
    public SortedList DescTableL1;
    public SortedList DescTableL2;
    public SortedList DescTableL3;

    protected void Page_Load(object sender, EventArgs e)
    {

    }
    /// <summary>
    /// Computes INmm * 3.8 / d * 100, where d is the percentage from the "mmfacth" query parameter
    /// and defaults to 100; 20 mm gives 76, or 152 with mmfacth=50. The cast truncates toward zero,
    /// and double.Parse throws on a non-numeric parameter.
    /// </summary>
    public int mmH(double INmm)
    {
        double d;
        double res;

        if (Request.QueryString["mmfacth"] != null)
        {
            d = double.Parse(Request.QueryString["mmfacth"]);
        }
        else
        {
            d = 100;
        }
        res = INmm * 3.8 / d * 100;
        return (int)res;

    }

    /// <summary>
    /// Same formula as mmH, but scaled by the "mmfactw" query parameter, so width and height can be
    /// adjusted independently.
    /// </summary>
    public int mmW(double INmm)
    {
        double d;
        double res;

        if (Request.QueryString["mmfactw"] != null)
        {
            d = double.Parse(Request.QueryString["mmfactw"]);
        }
        else
        {
            d = 100;
        }
        res = INmm * 3.8 / d * 100;
        return (int)res;



    }
    /// <summary>
    /// Always starts from fresh, empty tables.
    /// </summary>
    public void Scann(string HBPath, string PosP)
    {
        Scann(HBPath, PosP, true);
    }
    public void Scann(string HBPath, string PosP, bool DoInit)
    {


        // With DoInit false the four tables must already exist from an earlier call, and the new
        // results accumulate into them.
        if (DoInit)
        {
            NrTable = new SortedList();
            DescTableL1 = new SortedList();
            DescTableL2 = new SortedList();
            DescTableL3 = new SortedList();

            NrTable.Clear();
            DescTableL1.Clear();
            DescTableL2.Clear();
            DescTableL3.Clear();
        }

        foreach (string folder in Directory.GetDirectories(Visi2Helper.HouseBasePath + "\\" + HBPath))
        {
            var n = Path.GetFileName(folder);

            if (!string.IsNullOrEmpty(n) && !n.StartsWith("$"))
            {
                InterfacesAndClasses.HouseBaseAccess AccessTest = new InterfacesAndClasses.HouseBaseAccess(folder);

                var Description = AccessTest.ReadText("Description", string.Empty);
                if (string.IsNullOrEmpty(Description))
                {
                    Description = n;
                }
                // The PosP comparison ignores case and surrounding whitespace on both sides.
                if (AccessTest.ReadText("PosP", string.Empty).ToLower().Trim() == PosP.ToLower().Trim())
                {

                    var Location_Num = AccessTest.ReadText("PDT_Loc_Location_Num", string.Empty);

                    var Location_Desc = AccessTest.ReadText("PDT_Loc_Location_Desc", string.Empty);
                    var Device_Num = AccessTest.ReadText("PDT_Loc_Device_Num", string.Empty);
                    var Device_Desc = AccessTest.ReadText("PDT_Loc_Device_Desc", string.Empty);
                    var Ch_Num = AccessTest.ReadText("PDT_Loc_Ch_Num", string.Empty);
                    var Ch_Desc = AccessTest.ReadText("PDT_Loc_Ch_Desc", string.Empty);
                    // Each level's description entry is created empty the first time its key
                    // appears, and any later non-empty description overwrites it, so the last
                    // non-empty value read wins. Keys join the numbers with "|", e.g. "1|3|2" for
                    // location 1, device 3, channel 2.
                    if (!DescTableL1.Contains(Location_Num))
                    {
                        DescTableL1.Add(Location_Num, "");
                    }
                    if (Location_Desc != "")
                    {
                        DescTableL1[Location_Num] = Location_Desc;
                    }
                    if (!DescTableL2.Contains(Location_Num + "|" + Device_Num))
                    {
                        DescTableL2.Add(Location_Num + "|" + Device_Num, "");
                    }
                    if (Device_Desc != "")
                    {
                        DescTableL2[Location_Num + "|" + Device_Num] = Device_Desc;
                    }
                    if (!DescTableL3.Contains(Location_Num + "|" + Device_Num + "|" + Ch_Num))
                    {
                        DescTableL3.Add(Location_Num + "|" + Device_Num + "|" + Ch_Num, "");
                    }
                    if (Ch_Desc != "")
                    {
                        DescTableL3[Location_Num + "|" + Device_Num + "|" + Ch_Num] = Ch_Desc;
                    }


                    // NrTable is walked and grown one level at a time, with an empty SortedList
                    // created for a location, device or channel the first time it appears. The
                    // keys are strings, so they sort as text: "1", "10", "2".
                    if (!NrTable.Contains(Location_Num))
                    {
                        SortedList s1 = new SortedList();
                        NrTable.Add(Location_Num, s1);
                    }
                    SortedList st1 = (SortedList)NrTable[Location_Num];
                    if (!st1.Contains(Device_Num))
                    {
                        SortedList s1 = new SortedList();
                        st1.Add(Device_Num, s1);
                        NrTable[Location_Num] = st1;
                    }
                    SortedList st2 = (SortedList)st1[Device_Num];
                    if (!st2.Contains(Ch_Num))
                    {
                        SortedList s1 = new SortedList();
                        st2.Add(Ch_Num, s1);
                        st1[Device_Num] = st2;
                        NrTable[Location_Num] = st1;
                    }
                    SortedList st = (SortedList)st2[Ch_Num];
                    // SortedList.Add throws on a duplicate key, so a folder name may occur only
                    // once per channel across all accumulated calls.
                    st.Add(n, folder);
                    st2[Ch_Num] = st;
                    st1[Device_Num] = st2;
                    NrTable[Location_Num] = st1;

                }

            }
        }
    }

}
