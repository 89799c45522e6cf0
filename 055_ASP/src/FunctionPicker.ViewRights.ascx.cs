/*
 * Sets up a function-picker user control. Init hides every view whose right is not 1, along with
 * that index's placeholder, then opens the requested view and selects its menu item. Edit stores
 * the function, column, row and type being edited. Events holds two event-name strings.
 */
using System;
using System.Web.UI;

using InterfacesAndClasses2;
using DSCrypto;

public partial class UserControls_FunctionWizard_FunctionPicker : System.Web.UI.UserControl {
    public void Init(string ParentFunctionIdentifier, int[] RightsOfViews, int OpenView) {
        this.ParentFunctionIdentifier = ParentFunctionIdentifier;
        for (int i = 0; i < RightsOfViews.Length; i++) {
            // Any value other than 1 hides the entry; for example, a 0 at index 3 hides view 3 and
            // PlaceHolderForTemp. Indexes above 14 hide only the view.
            if (RightsOfViews[i] != 1) {
                MultiView1.GetViewAt(i).Visible = false;

                if (i == 0) {
                    PlaceHolderForDimmer.Visible = false;
                } else if (i == 1) {
                    PlaceHolderForRelais.Visible = false;
                } else if (i == 2) {
                    PlaceHolderForShutter.Visible = false;
                } else if (i == 3) {
                    PlaceHolderForTemp.Visible = false;
                } else if (i == 4) {
                    PlaceHolderForWhiteware.Visible = false;
                } else if (i == 5) {
                    PlaceHolderForOperation.Visible = false;
                } else if (i == 6) {
                    PlaceHolderForAudio.Visible = false;
                } else if (i == 7) {
                    PlaceHolderForVideo.Visible = false;
                } else if (i == 8) {
                    PlaceHolderForTime.Visible = false;
                } else if (i == 9) {
                    PlaceHolderForAlarm.Visible = false;
                } else if (i == 10) {
                    PlaceHolderForCamera.Visible = false;
                } else if (i == 11) {
                    PlaceHolderForAccess.Visible = false;
                } else if (i == 12) {
                    PlaceHolderForMessage.Visible = false;
                } else if (i == 13) {
                    PlaceHolderForLog.Visible = false;
                } else if (i == 14) {
                    PlaceHolderForSpecial.Visible = false;
                }
            }
        }

        // OpenView must be a valid index for both MultiView1 and Menu1.Items. It is applied
        // whether or not that view was hidden above.
        MultiView1.ActiveViewIndex = OpenView;
        Menu1.Items[OpenView].Selected = true;
    }

    public String ParentFunctionIdentifier;

    /// <summary>
    /// These defaults stay in place until Edit is called.
    /// </summary>
    private String previousFunction = null;
    private int previousCol = -1;
    private int previousRow = -1;
    private int previousFunctionType = WAFunctionType.OTHER;

    /// <summary>
    /// Edit stores the arguments unchecked, and each call overwrites the previous one.
    /// </summary>
    public void Edit(String funcToEdit, int col, int row, int functionType) {
        this.previousFunction = funcToEdit;
        this.previousCol = col;
        this.previousRow = row;
        this.previousFunctionType = functionType;
    }

    /// <summary>
    /// The event names are plain string constants.
    /// </summary>
    public class Events {
        public const string SELECTED = "SELECTED";
        public const string CANCELED = "CANCELED";
    }
}
