using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Web;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using Resources;
using System.Web.UI;
using System.Web.UI.WebControls;

/// <summary>
/// Lists one parameter row for each .txt file in the device folder whose description asks for a
/// config-page entry. HouseBaseAccess must be set before Page_Load.
/// </summary>
public class UserControls_Config_ConfigRowCustomParametersControl : System.Web.UI.UserControl
{
    protected PlaceHolder PlaceHolder;
    private HouseBaseAccess _houseBaseAccess;
    private bool _showInfoIfNoCustomParamsExist;
    protected void Page_Load(object sender, EventArgs e)
    {
        InitCustomParameters();
    }
    /// <summary>
    /// Custom Parameter bilden
    /// </summary>
    private void InitCustomParameters()
    {
        foreach (string file in GetFilesWithConfigPageEntry())
        {
            InitCustomParameter(file);
        }
        // The empty hint is opt-in, so an empty list can also show nothing at all.
        if(_showInfoIfNoCustomParamsExist && PlaceHolder.Controls.Count==0)
        {
            Label lblNoParam = new Label();
            lblNoParam.Text = "<br/>" + Resource.CONFIG_MSG_NO_ADDITIONAL_PARAMETER + "<br/><br/>";
            PlaceHolder.Controls.Add(lblNoParam);
        }
    }
    private void InitCustomParameter(string filename)
    {
        UserControls_Config_ConfigRowCustomParameterControl crccp;
        crccp = (UserControls_Config_ConfigRowCustomParameterControl)LoadControl("~/UserControls/Config/ConfigRowCustomParameterControl.ascx");
        crccp.Filename = filename;
        PlaceHolder.Controls.Add(crccp);
    }
    /// <summary>
    /// Gibt eine sortierte Liste aller HouseBase-Konfigurationsdateien zurück,
    /// die als Eintrag in der ConfigPage erwünscht werden.
    /// Zur Sort-Methode: Standardmäßig sind die Einträge alphabetisch sortiert,
    /// wenn aber eine Datei die Zeile ConfigPageExt="5" enthält, wird der Eintrag
    /// an die Stelle mit dem Index "5" sortiert (nach unten, wenn die Indexposition
    /// bereits belegt ist)
    /// </summary>
    private IList GetFilesWithConfigPageEntry()
    {
        // Defaultsortierung der ConfigPage-Einträge ist alphabetisch
        SortedList sortedList = new SortedList();
        // Every .txt file is read, not only "Prg_" files, so action files appear here only if
        // their description has a ConfigPageEntry.
        foreach (string file in Directory.GetFiles(HouseBaseAccess.HauseBasePath, "*.txt"))
        {
            string shortName = Path.GetFileNameWithoutExtension(file).ToLower();
            string shortFilename = Path.GetFileName(file).ToLower();
            // These three names are skipped before the description is read.
            if (shortName == "type" || shortName == "description" || shortName == "disabled")
            {
                continue;
            }
            HouseBaseAccess.HBPropDescription hbpd = HouseBaseAccess.ReadDescription(shortFilename);
            if (hbpd.ConfigPageEntry != null && !string.IsNullOrEmpty(hbpd.ConfigPageEntry))
            {
                // Each file's position comes from ConfigPageExt. On a collision the key moves down
                // to the next free integer: two files at 5 end up at 5 and 6, and a third would go
                // to 7.
                int indexPos = ConfigPageExt.GetIndex(hbpd.ConfigPageExt);
                // Wenn der Index schon belegt ist, dann nach unten einsortieren
                while (sortedList.ContainsKey(indexPos))
                {
                    indexPos++;
                }
                sortedList.Add(indexPos, file);
            }
        }
        // SortedList orders by the int key, so the returned values follow ascending position and
        // not file name.
        return sortedList.GetValueList();
    }
    public void Save()
    {
        // Labels in the placeholder are skipped, and only parameter rows save.
        foreach(Control control in PlaceHolder.Controls)
        {
            if(control is UserControls_Config_ConfigRowCustomParameterControl)
            {
                ((UserControls_Config_ConfigRowCustomParameterControl)control).SaveCustomProperty();
            }
        }
    }
    public HouseBaseAccess HouseBaseAccess
    {
        get { return _houseBaseAccess; }
        set { _houseBaseAccess = value; }
    }
    public bool ShowInfoIfNoCustomParamsExist
    {
        get
        {
            return _showInfoIfNoCustomParamsExist;
        }
        set { _showInfoIfNoCustomParamsExist = value; }
    }
}
