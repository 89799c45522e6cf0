using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Collections.Generic;
using InterfacesAndClasses.Computer.ZeroConfig;
using InterfacesAndClasses.Computer.ZeroConfig.ZeroConfigPages;
using InterfacesAndClasses.HouseTree;

public partial class Panels_Computer_ZeroConfig_PopUpBulkInsert : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
        // HouseTree is built on every request, postbacks included, so the title is set on each
        // load.
        HouseTree houseTree = new HouseTree();

        LabelTitle.Text = houseTree.CreateLabelTitle("PRESENCE_TITLE");
        LabelTitle.Style.Add("top", "0px");
        LabelTitle.Style.Add("left", "0px");
    }

    public void SelectAllCheckBox_OnCheckedChanged(Object sender, EventArgs e)
    {
        _SetAllCheckChoice();
    }

    private void _SetAllCheckChoice()
    {
        // The delegate reads SelectAllCheckBox.Checked when it runs, so every item follows the
        // box's state after the postback.
        SetAllCheckChoice SetAllChecks = delegate(ref List<ASP.usercontrols_zeroconfig_bulkinsertitem_ascx> BulkController)
        {
            bool AllChecked = SelectAllCheckBox.Checked;
            foreach (ASP.usercontrols_zeroconfig_bulkinsertitem_ascx BulkControl in BulkController)
            {
                BulkControl.Checked = AllChecked;
            }
        };
        BulkInsertControl.ApplyToBulkControllers(SetAllChecks);
        // BulkUpdatePanel has ChildrenAsTriggers off, so it must be refreshed by hand or the new
        // check states are not sent back.
        BulkUpdatePanel.Update();
    }

    private Int32 _NoOfSelectedController(List<UditDetails> selectedControllers)
    {
        int counter = 0;
        foreach (UditDetails udit in selectedControllers)
        {
            // Only entries with a positive robotNumber count; zero or negative numbers are not
            // treated as selections.
            if (udit.robotNumber > 0)
                counter++;

        }
        return counter;
    }

    /// <summary>
    /// A key function that updates the GUI to match the current underlying State.
    /// It can also throw exceptions.
    /// </summary>
    private void _UpdateGUI()
    {
        try
        {
            // A missing session entry gives null, and IncomingSelectedControllers then throws, so
            // the message below is shown.
            List<UditDetails> selectedControllerList = (List<UditDetails>)Session["SELECTED_CONTROLLER_LIST"];
            IncomingSelectedControllers(selectedControllerList);
        }
        catch(IncomingControllerException ex)
        {
            DivMsg.InnerText = "Ajax button detected";
        }
        // These steps run even when the incoming list was rejected, so the display always matches
        // whatever items the control already holds.
        _DisplayBulkControl();
        // Buttons are set before the select-all box, and both read the check states left by the
        // steps above.
        _SetButtons();
        _SetAllCheckDisplay();
    }

    /// <summary>
    /// This function collects an Incoming list of selectedControllers. Some details have to be
    /// filled in if its not fully formed by our calling page. Some error checking is done. 
    /// This is the final form of the data before the state is built. If all is well, it sets up State.
    /// </summary>
    /// <param name="selectedControllerList"></param>
    public void IncomingSelectedControllers(List<UditDetails> selectedControllerList)
    {
        // Null input and a list with no positive robotNumber are both rejected the same way, with
        // a message and an exception.
        if (selectedControllerList == null)
        {
            DivMsg.InnerText = "Incoming wrong input";
            throw new IncomingControllerException();
        }
        if (_NoOfSelectedController(selectedControllerList) != 0)
        {
            // Every item gets the whole selected list, not one entry each, and picks out its own
            // details.
            AssignToTinyBriks assignitems = delegate(ref List<ASP.usercontrols_zeroconfig_bulkinsertitem_ascx> BulkController)
            {
                for (int i = 0; i < BulkController.Count; i++)
                {
                    ((ASP.usercontrols_zeroconfig_bulkinsertitem_ascx)(BulkController[i])).IncomingControllerDetails(selectedControllerList);
                }
            };


            BulkInsertControl.ApplyItemAssignment(assignitems);
        }
        else
        {
            DivMsg.InnerText = "Incoming wrong input";
            throw new IncomingControllerException();
        }
    }


    private void _DisplayBulkControl()
    {

        IncomingDetailsError Wrap_DisplayDetailsError = delegate(String Details)
        {
            _DisplayDetailsError(Details);
        };
        BulkInsertControl.ApplyDisplayDetails(Wrap_DisplayDetailsError, ref PlaceHolderNewDevices);
    }

    private void _DisplayDetailsError(String Details)
    {
        // An empty string means no error, so both the message and the error text are cleared.
        if (Details == "")
        {
            DivMsg.InnerText = "";
            DivError.InnerText = "";
            DivError.Visible = false;
        }
        else
        {
            DivError.InnerText = Details;
            DivError.Visible = true;
            DivError.Style["color"] = "Red";
        }
    }

    /// <summary>
    /// Updates the insert button label with the number of checked items.
    /// </summary>
    private void _UpdateNumberLabels()
    {
        Int32 checkedCount = 0;
        ProceedWithCheckedOnly CountChecked = delegate(bool Checked)
        {
            if (Checked)
            {
                // The count is captured by the delegate, so it holds the total once
                // ApplyToCheckStatus has visited every item.
                ++checkedCount;
            }
        };
        BulkInsertControl.ApplyToCheckStatus(CountChecked);
        ButtonInsertAll.SetLabelTextNumber((int)checkedCount);
    }


    /// <summary>
    /// Function checks if all checkboxes are checked. If so, it knows to fuirther cb the "SelectAllCheckbox"
    /// </summary>
    private void _SetAllCheckDisplay()
    {
        SetAllCheckDisplay AllCheckStatus = delegate(bool CheckState)
        {
            SelectAllCheckBox.Checked = CheckState;
        };
        BulkInsertControl.ApplyCheckHandler(AllCheckStatus);
    }


    /// <summary>
    /// A utility function to update Button stackS.
    /// </summary>
    private void _SetButtons()
    {
        ButtonInsertAll.Enabled = BulkInsertControl.IsInsertAllAvailableInDisplay();
        _UpdateNumberLabels();
        // An empty message hides DivMsg, so a blank box is never shown.
        if (DivMsg.InnerText.Length > 0)
            DivMsg.Visible = true;
        else
            DivMsg.Visible = false;
    }

    /// <summary>
    /// Once the insert all button is clicked, this 
    /// function to first validate controller. Once done, it updates
    /// the number label.
    /// </summary>
    /// 
    public void ButtonInsertAll_OnClick(Object sender, EventArgs e)
    {
        AllAsyncFunction bulkControllers = delegate(ref List<ASP.usercontrols_zeroconfig_bulkinsertitem_ascx> BulkController)
        {
            for(int i = 0; i < BulkController.Count; i++)
            {
                // Each item waits a random 400 to 749 ms before validation, and that same delay is
                // passed to it.
                int newRandom1 = StaticUtilities.GeneratorSeeded.Next(400, 750);
                // This blocks the request thread, so the whole loop takes about 0.4 to 0.75 s per
                // item in a row.
                System.Threading.Thread.Sleep(newRandom1);
                BulkController[i].ValidateController(newRandom1);
            }

            // The label is recounted only after every item is validated.
            _UpdateNumberLabels();
        };
        BulkInsertControl.CallStackWithDelay(bulkControllers);
    }

}
