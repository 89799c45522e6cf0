/*
 * Builds, for an ASP.NET page, a four-level sorted index of device folders found under a
 * house-base directory. Scann walks each immediate subdirectory, skips names starting with "$",
 * and keeps only folders whose PosP setting matches the given value, ignoring case and surrounding
 * spaces. Each kept folder is filed under its location, device and channel numbers read from its
 * settings, while the description for each level goes into one of three tables keyed by those
 * numbers joined with "|". The tables are public fields that callers read after Scann, and they
 * exist only after a call with DoInit true.
 */
using System;
using System.Collections;
using System.Linq;
using System.Web;
using System.Web.Caching;
using System.Web.Compilation;
using System.Web.Security;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

using InterfacesAndClasses;

public class Panels_Computer_Assistants_Lists_Doc_Funktionsbeschrieb_V1 : global::System.Web.UI.Page, 
    global::System.Web.SessionState.IRequiresSessionState {
    
    protected global::System.Web.UI.HtmlControls.HtmlForm form1;
    
    protected global::System.Web.Profile.DefaultProfile Profile {
        get {
            return ((global::System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }
    
    protected global::ASP.global_asax ApplicationInstance {
        get {
            return ((global::ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }
    
    protected void Page_Load(object sender, System.EventArgs e)
    {
    }
    
    /// <summary>
    /// Nesting is location number, then device number, then channel number, then folder name,
    /// mapping at the end to the folder's full path.
    /// </summary>
    public System.Collections.SortedList NrTable;
    public System.Collections.SortedList DescTableL1;
    public System.Collections.SortedList DescTableL2;
    public System.Collections.SortedList DescTableL3;
    
    /// <summary>
    /// Always starts from fresh, empty tables.
    /// </summary>
    public void Scann(string HBPath, string PosP)
    {
        this.Scann(HBPath, PosP, true);
    }
    
    /// <summary>
    /// Passing DoInit false adds to the tables from an earlier call, so several base paths can be
    /// merged into one index.
    /// </summary>
    public void Scann(string HBPath, string PosP, bool DoInit)
    {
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
        // Only direct children are scanned; deeper folders are not visited.
        foreach (string x_dir in System.IO.Directory.GetDirectories(Visi2Helper.HouseBasePath + "\\" + HBPath))
        {
            string x_dtxt = System.IO.Path.GetFileName(x_dir);
            if (string.IsNullOrEmpty(x_dtxt) == false)
            {
                if (x_dtxt.StartsWith("$") == false)
                {
                    HouseBaseAccess VCC = new HouseBaseAccess(x_dir);
                    string x_descr = VCC.ReadText("Description", string.Empty);
                    if (string.IsNullOrEmpty(x_descr)) x_descr = x_dtxt;
                    if (VCC.ReadText("PosP", string.Empty).ToLower().Trim() == PosP.ToLower().Trim())
                    {
                        string x_L1txt = VCC.ReadText("PDT_Loc_Location_Num", string.Empty);
                        string x_L1desc = VCC.ReadText("PDT_Loc_Location_Desc", string.Empty);
                        string x_L2txt = VCC.ReadText("PDT_Loc_Device_Num", string.Empty);
                        string x_L2desc = VCC.ReadText("PDT_Loc_Device_Desc", string.Empty);
                        string x_L3txt = VCC.ReadText("PDT_Loc_Ch_Num", string.Empty);
                        string x_L3desc = VCC.ReadText("PDT_Loc_Ch_Desc", string.Empty);
                        // A key is added with an empty description, so a level appears even when
                        // no folder describes it. A later non-empty description overwrites it, so
                        // the last non-empty one wins. For example, with location "01" described
                        // "Hall" and then left blank, "Hall" is kept.
                        if (DescTableL1.Contains(x_L1txt) == false) DescTableL1.Add(x_L1txt, "");
                        if (x_L1desc != "") DescTableL1[x_L1txt] = x_L1desc;
                        // Device keys include the location, as in "01|03", so the same device
                        // number under two locations stays separate.
                        if (DescTableL2.Contains(x_L1txt + "|" + x_L2txt) == false) DescTableL2.Add(x_L1txt + "|" + x_L2txt, "");
                        if (x_L2desc != "") DescTableL2[x_L1txt + "|" + x_L2txt] = x_L2desc;
                        if (DescTableL3.Contains(x_L1txt + "|" + x_L2txt + "|" + x_L3txt) == false) DescTableL3.Add(x_L1txt + "|" + x_L2txt + "|" + x_L3txt, "");
                        if (x_L3desc != "") DescTableL3[x_L1txt + "|" + x_L2txt + "|" + x_L3txt] = x_L3desc;
                        // A missing number is read as an empty string, which then becomes an
                        // ordinary key.
                        if (NrTable.Contains(x_L1txt) == false)
                        {
                            SortedList x_L2 = new SortedList();
                            NrTable.Add(x_L1txt, x_L2);
                        }
                        SortedList x_L2S = (SortedList)NrTable[x_L1txt];
                        if (x_L2S.Contains(x_L2txt) == false)
                        {
                            SortedList x_L3 = new SortedList();
                            x_L2S.Add(x_L2txt, x_L3);
                            NrTable[x_L1txt] = x_L2S;
                        }
                        SortedList x_L3S = (SortedList)x_L2S[x_L2txt];
                        if (x_L3S.Contains(x_L3txt) == false)
                        {
                            SortedList x_L4 = new SortedList();
                            x_L3S.Add(x_L3txt, x_L4);
                            x_L2S[x_L2txt] = x_L3S;
                            NrTable[x_L1txt] = x_L2S;
                        }
                        SortedList x_L4S = (SortedList)x_L3S[x_L3txt];
                        // If a folder name is already present, such as one met again in a merged
                        // scan, the first path is kept.
                        if (x_L4S.Contains(x_dtxt) == false)
                        {
                            x_L4S.Add(x_dtxt, x_dir);
                            x_L3S[x_L3txt] = x_L4S;
                            x_L2S[x_L2txt] = x_L3S;
                            NrTable[x_L1txt] = x_L2S;
                        }
                    }
                }
            }
        }
    }
}
