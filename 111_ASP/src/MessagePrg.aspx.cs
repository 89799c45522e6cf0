/*
 * Lets a user view and edit the descriptions and alarm, info, notification, warning and SMS
 * program texts of the local and SMS messaging settings. Page_Load checks the user's right, wires
 * the master page's save event, and on first load copies each setting into its text box. On save,
 * MasterOnSaveClicked copies the same text boxes back into new settings objects.
 */
using System;
using HouseBaseData.Controls.Messaging;

public partial class Panels_Computer_Assistants_Messageing_MessagePrg : Visi2PageBase {
    protected void Page_Load(object sender, EventArgs e) {
        SecurityHelper.CheckRight("CallFunction_Meldungssystem", null);
        ((MasterPages_Config)Master).SaveClicked += new EventHandler(this.MasterOnSaveClicked);
        // Filling only on the first request keeps the user's posted edits from being overwritten
        // by the stored values before the save handler reads them.
        if (!IsPostBack) {
            HBMessageingLocal messageingLocal = new HBMessageingLocal();
            HBMessageingSms messageingSms = new HBMessageingSms();
            DescTextBoxLocal.Text = messageingLocal.Description;
            PrgAlarm.ProgramTextBox.Text = messageingLocal.PrgAlert;
            PrgInfo.ProgramTextBox.Text = messageingLocal.PrgInfo;
            PrgNotification.ProgramTextBox.Text = messageingLocal.PrgMessage;
            PrgWarning.ProgramTextBox.Text = messageingLocal.PrgWarning;
            TextBoxDescriptionSMS.Text = messageingSms.Description;
            PrgSMS.ProgramTextBox.Text = messageingSms.Prg;
        }
    }
    private void MasterOnSaveClicked(object sender, EventArgs eventArgs)
    {
        // New instances are used here; nothing is shared with the objects created in Page_Load.
        HBMessageingLocal messageingLocal = new HBMessageingLocal();
        HBMessageingSms messageingSms = new HBMessageingSms();
        messageingLocal.Description = DescTextBoxLocal.Text;
        messageingLocal.PrgAlert = PrgAlarm.ProgramTextBox.Text;
        messageingLocal.PrgInfo = PrgInfo.ProgramTextBox.Text;
        messageingLocal.PrgMessage = PrgNotification.ProgramTextBox.Text;
        messageingLocal.PrgWarning = PrgWarning.ProgramTextBox.Text;
        messageingSms.Description = TextBoxDescriptionSMS.Text;
        messageingSms.Prg = PrgSMS.ProgramTextBox.Text;
    }
}
