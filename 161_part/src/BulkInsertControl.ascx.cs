/*
 * Holds a list of bulk-insert item controls and lets the hosting page work on them through
 * delegates passed to its public methods. Some methods hand the caller's delegate the whole list
 * by reference; others call it once for each item's checked state. Display sorts the list with
 * BulkInsertItemComparer, clears the given placeholder and adds the items back in sorted order.
 * The query methods report whether any item is checked, whether all are, and whether a checked
 * item is not yet inserted.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Collections.Generic;
using InterfacesAndClasses.Computer.ZeroConfig.ZeroConfigPages;
using InterfacesAndClasses.Computer.ZeroConfig;
using InterfacesAndClasses.HouseTree;

public partial class UserControls_BulkInsertControl : System.Web.UI.UserControl
{
    protected void Page_Load(object sender, EventArgs e)
    {

    }

    /// <summary>
    /// The delegate gets the list by reference, so it can replace the list itself and not only
    /// change its items.
    /// </summary>
    public void CallStackWithDelay(AllAsyncFunction useController)
    {
        useController(ref ocBulkInControllerList);     
    }

    /// <summary>
    /// Every method here reads or changes this one list, and nothing in this class adds to it.
    /// </summary>
    List<ASP.usercontrols_zeroconfig_bulkinsertitem_ascx> ocBulkInControllerList = new List<ASP.usercontrols_zeroconfig_bulkinsertitem_ascx>();

    public void ApplyItemAssignment(AssignToTinyBriks assignTo)
    {
        // Each item is reset to unspun and not-found before the delegate runs, so the new
        // assignment starts from a reset state.
        _UnspinSelectedControllers();
        assignTo(ref ocBulkInControllerList);
    }

    public void ApplyToCheckStatus(ProceedWithCheckedOnly LabelChecked)
    {
        // The delegate is called once per item, in list order, so an empty list means it is never
        // called.
        foreach (ASP.usercontrols_zeroconfig_bulkinsertitem_ascx bulkinsertItem in ocBulkInControllerList)
        {
            LabelChecked(bulkinsertItem.Checked);
        }

    }

    public void ApplyToBulkControllers(SetAllCheckChoice SetAllChecks)
    {
        SetAllChecks(ref ocBulkInControllerList);
    }

    public void ApplyCheckHandler(SetAllCheckDisplay AllCheckStatus)
    {
        _GetAllCheckStatus(AllCheckStatus);
    }

    private void _GetAllCheckStatus(SetAllCheckDisplay AllCheckStatus)
    {
        // Starts true and is cleared by any unchecked item, so an empty list counts as all
        // checked; checked, unchecked, checked gives false.
        bool checkStatus = true;
        foreach (ASP.usercontrols_zeroconfig_bulkinsertitem_ascx BulkController in ocBulkInControllerList)
        {
            if (!BulkController.Checked)
            {
                checkStatus = false;
            }
        }
        AllCheckStatus(checkStatus);
    }

    public void ApplyDisplayDetails(IncomingDetailsError displayMethod, ref PlaceHolder placeHolderNewDevices)
    {
        // Sorting first and clearing the placeholder before adding means the items appear once
        // each, in comparer order.
        _SortAlphabeticallyAIN(ref ocBulkInControllerList);
        placeHolderNewDevices.Controls.Clear();
        // Errors are reset before items are listed only when an item is selected, so an error
        // set for a missing or unselected list stays visible.
        if (IsInsertAllAvailableInDisplay())
            displayMethod("");

        foreach (ASP.usercontrols_zeroconfig_bulkinsertitem_ascx BulkController in ocBulkInControllerList)
        {
            placeHolderNewDevices.Controls.Add(BulkController);
        }
    }

    private void _SortAlphabeticallyAIN(ref List<ASP.usercontrols_zeroconfig_bulkinsertitem_ascx> ocBulkInControllerList)
    {
        BulkInsertItemComparer myBulkCompare = new BulkInsertItemComparer();
        ocBulkInControllerList.Sort(myBulkCompare);
    }

    public bool IsInsertAllAvailableInDisplay()
    {
        foreach (ASP.usercontrols_zeroconfig_bulkinsertitem_ascx BulkController in ocBulkInControllerList)
        {
            // Returns on the first checked item; an empty list or one with nothing checked gives
            // false.
            if (BulkController.Checked)
                return true;
        }
        return false;
    }

    public bool IsAllFoundAndInserted()
    {
        foreach (ASP.usercontrols_zeroconfig_bulkinsertitem_ascx BulkInsertItem in ocBulkInControllerList)
        {
            // For two checked items where one is inserted, this gives true; with nothing checked
            // it gives false.
            if (BulkInsertItem.Checked)
            {
                if (!BulkInsertItem.IsInserted)
                    return true;
            }
        }
        return false;
    }

    private void _UnspinSelectedControllers()
    {
        foreach (ASP.usercontrols_zeroconfig_bulkinsertitem_ascx BulkInsertItem in ocBulkInControllerList)
        {
            BulkInsertItem.SwitchToUnSpun();
            BulkInsertItem.SetControllerFound = false;
        }
    }
}

// ----------------------------------------
// Assigenment delegate
// ----------------------------------------


public delegate void AssignToTinyBriks(ref List<ASP.usercontrols_zeroconfig_bulkinsertitem_ascx> ocTinyBriks);
public delegate void SetAllCheckChoice(ref List<ASP.usercontrols_zeroconfig_bulkinsertitem_ascx> ocBulkInControllerList);
public delegate void SetAllCheckDisplay(bool CheckState);
public delegate void AllAsyncFunction(ref List<ASP.usercontrols_zeroconfig_bulkinsertitem_ascx> ocBulkInControllerList);
public delegate void IncomingDetailsError(String Details);
public delegate void ProceedWithCheckedOnly(bool Checked);
