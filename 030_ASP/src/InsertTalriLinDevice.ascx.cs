/*
 * Initializes this control's hidden fields on the first, non-postback load: the interface, channel
 * and interface-type fields are cleared, and the position fields take PosX and PosY from the
 * request.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using WebSocketSharp;

public partial class Panels_Computer_Assistants_InsertElement_InsertTalriLinDevice : Visi2UserControl {
    protected void Page_Load(object sender, EventArgs e) {
        if (!IsPostBack)
            FillProtectedFields();
    }

    private void FillProtectedFields() {
        HiddenFieldInterfaceID.Value = "";
        HiddenFieldChannelNumber.Value = "";
        HiddenFieldUsedInterfaceType.Value = "";
        var strPosX = Request.Params["PosX"];
        var strPosY = Request.Params["PosY"];
        // A missing or empty parameter falls back to 27 for X and 22 for Y; any non-empty value is
        // stored as given.
        if (!String.IsNullOrEmpty(strPosX))
            HiddenFieldPosX.Value = strPosX;
        else
            HiddenFieldPosX.Value = "27";
        if (!String.IsNullOrEmpty(strPosY))
            HiddenFieldPosY.Value = strPosY;
        else
            HiddenFieldPosY.Value = "22";
    }
}
