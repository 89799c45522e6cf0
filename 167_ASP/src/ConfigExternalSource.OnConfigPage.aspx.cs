using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using InterfacesAndClasses;
using UserControlsClassLibrary;

/// <summary>
/// Das Panel um die Optionen der externen Quelle zu bearbeiten.
/// </summary>
public partial class Panels_Computer_Media_Config_ConfigExternalSource : ConfigPage
{
    #region Properties

    /// <summary>
    /// Ties this page to external-input entries only. The base page is expected to use this value
    /// to pick which node type it edits.
    /// </summary>
    protected override DataBaseEntry.EntryType EntryType
    {
        get { return DataBaseEntry.EntryType.ExternalInput; }
    }

    #endregion


    #region Event-Handlers

    /// <summary>
    /// Wird angesprungen, wenn der Name der Externen Quelle geändert werden soll.
    /// </summary>
    protected void ButtonRenameNodeClicked(object sender, EventArgs e)
    {
        // The new name is read from the description box. An empty or null entry leaves the name
        // unchanged and does not reload the page.
        string newName = TextBoxDescription.Text;
        if (!String.IsNullOrEmpty(newName))
        {
            // und noch ändern                    
            SelectedNodeData.Description = newName;
            // alles soll im selben panel wie gezeigt bleiben
            Program.ProgramManager.ControlCenter.SetLastMediaPanelGroup(this.VisibleGroup);
            // vorher noch sichern
            if (Program.Config.IsModified) Program.Config.SendCommand(new ConfigurationExternalSourceChangeConfiguration(Program.Config.UniqueID, Program.ProgramManager.ControlCenter.UniqueID));

            // Seite neuladen
            Program.ProgramManager.ControlCenter.ShowLastPanel(); 
        }
    }

    /// <summary>
    /// Wird angesprungen, wenn einer der Mixer Listboxen gewechselt wurde. Es ist ein AutopostBack eingestellt
    /// und darum aktualisieren diese automatisch das gesamte Panel.
    /// </summary>
    protected void MixerChanged(object sender, EventArgs e)
    {
        // die neuen Werte lesen die die Listboxen jetzt angenommen haben
        List<int> mixerData = new List<int>();
        // Each row holds the selected index of a mixer box and its input box. An unselected box
        // gives -1.
        int[,] switchMatrix = _GetSelectedData();

        // zusammenfassen in die schnittstellenkonforme Form und die Hardware anweisen. Dieser Aufruf wird
        // zwar als DataBaseEntry.LOCATION bezeichnet, sieht aber so aus    [ [0, 0] ]
        // darum ->
        for(int index = 0; index < _DeviceData.MixerCount; index++)
            for (int subIndex = 0; subIndex < 2; subIndex++ )
                mixerData.Add(switchMatrix[index, subIndex]);

        // Row-major flattening: with two mixers, the list is mixer1, input1, mixer2, input2.
        switchMatrix = null;

        // so makeln wir jetzt die rausbekommenen Daten in die vorhanden Listboxen ein - wir wollen ja nachher auch 100% Übereinstimmung mit Daten die vom Touchscreen etc. kommen bzw. gesetzt werden :).
        for (int index = 0; index < _DeviceData.MixerCount; index++)
        {
            // Pairs entry 2 * index with entry 2 * index + 1. With MixerCount 2, index 0 passes
            // entries 0 and 1, and index 1 passes entries 2 and 3.
            _DeviceData[index].SetMixerSources(mixerData[index * 2], mixerData[index * 2 + 1]);
        }// _DeviceData
    }// MixerChanged event-handler

    /// <summary>
    /// Wird innerhalb von MixerChanged aufgerufen.
    /// </summary>
    int[,] _GetSelectedData()
    {
        // nachher zurückgeben
        int[,] switchMatrix = new int[2, 2];

        // da das aktualisieren über den Viewstate geht, dafür ist ein AJAX UpdatePanel auag :)
        switchMatrix[0, 0] = ListBoxTubeSwitchMixer1.SelectedIndex;
        // Only the mixer and input boxes are read here; the output boxes are not.
        switchMatrix[0, 1] = ListBoxTubeSwitchInput1.SelectedIndex;

        switchMatrix[1, 0] = ListBoxTubeSwitchMixer2.SelectedIndex;
        switchMatrix[1, 1] = ListBoxTubeSwitchInput2.SelectedIndex;

        return switchMatrix;
    }// _GetSelectedData
   
    #endregion

}// Partial Class Panels_Computer_Media_Config_ConfigExternalSource
