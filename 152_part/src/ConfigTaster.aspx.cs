/*
 * Edits one taster/switch entry in the house base. Page_Init resolves the file named by the
 * "taster" query value under HouseBasePath/Taster/Tester and answers HTTP 400 when the name
 * resolves outside that folder. It then hands one HouseBaseAccess to five config tabs and loads
 * three text fields. On the master page's save click, Save has each tab save, then writes the
 * three fields back through the same HouseBaseAccess.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.IO;
using System.Web;
using System.Web.Profile;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using InterfacesAndClasses;

public partial class Panels_Computer_Assistants_SetTaster_ConfigTaster : Visi2PageBase
{
    private string testerFilename;

    private HouseBaseAccess testerHba;

    protected void Page_Init(object sender, EventArgs e)
    {
        this.Master.SaveClicked += new EventHandler(this.Save);

        if (!string.IsNullOrEmpty(this.Request.QueryString["taster"]))
        {
            this.testerFilename = Visi2Helper.UrlDecode(this.Request.QueryString["taster"]);
        }

        string testerFolder = Path.Combine(Visi2Helper.HouseBasePath, "Taster", "Tester");
        string testerPath = Path.Combine(testerFolder, this.testerFilename);
        // A name with ".." segments, or a rooted name that Path.Combine returns as is, can point
        // outside testerFolder; such requests stop here before any file access.
        if (!IsInsideFolder(testerFolder, testerPath))
        {
            throw new HttpException(400, "Invalid taster name.");
        }

        // This single instance is shared by every config tab and by the writes in Save, so all of
        // them go to the same file.
        this.testerHba = new HouseBaseAccess(testerPath);

        ////config
        this.ConfigTabCommon.Hba = this.testerHba;
        this.ConfigTabVisu.Hba = this.testerHba;
        this.ConfigTabPrg.Hba = this.testerHba;
        this.ConfigTabInterface.Hba = this.testerHba;
        this.ConfigTabFunctionDesc.Hba = this.testerHba;

        ////tab title
        this.ConfigTabSwitch.Title = "Taster/Schalter: " + HouseBaseHelper.GetDescriptionOrEntryName(this.testerHba);

        ////laden
        this.TextBoxMainText.Text = this.testerHba.ReadText("Text", string.Empty);
        this.TextBoxAltText.Text = this.testerHba.ReadText("AlternativText", string.Empty);
        Visi2Helper.ListBoxSelectOrInsertValue(this.ListBoxFunctionColor, this.testerHba.ReadText("FunctionColor", string.Empty));
    }

    private static bool IsInsideFolder(string folder, string path)
    {
        // The appended separator makes the prefix test match whole folder names: for folder
        // C:\hb\Taster\Tester, the path C:\hb\Taster\Tester2\x does not start with
        // C:\hb\Taster\Tester\ and is rejected.
        string fullFolder = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        return Path.GetFullPath(path).StartsWith(fullFolder, StringComparison.OrdinalIgnoreCase);
    }

    protected void Page_Load(object sender, System.EventArgs e)
    {
        ////unsused
    }

    private void Save(object e, EventArgs o)
    {
        ////config
        this.ConfigTabCommon.Save();
        this.ConfigTabVisu.Save();
        this.ConfigTabPrg.Save();
        this.ConfigTabInterface.Save();
        this.ConfigTabFunctionDesc.Save();

        //// ergänzende Daten
        this.testerHba.WriteOrDeleteText("Text", this.TextBoxMainText.Text);
        this.testerHba.WriteOrDeleteText("AlternativText", this.TextBoxAltText.Text);
        this.testerHba.WriteOrDeleteText("FunctionColor", this.ListBoxFunctionColor.SelectedValue);
    }
}
