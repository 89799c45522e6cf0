using HouseBaseData.Actors;
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

public partial class Mobile_UserControls_MobileMapPopupShutter : System.Web.UI.UserControl
{
    private HBShutter _hbNode;

    /// <summary>
    /// HbNode must be set before Load; every branch dereferences it.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
		if (!_hbNode.LamPosDownTilt)
			DivLamPosDownTilt.Parent.Controls.Remove(DivLamPosDownTilt);

        if (_hbNode.LamPos180)
        {
            DivRoundSlider.Attributes["class"] = "ib_mobile_roundslider lampos180";
            DivLamPos.Attributes["class"] = "ib_mobile_lampos lampos180";
        }
        else
        {
            DivRoundSlider.Attributes["class"] = "ib_mobile_roundslider lampos90";
            DivLamPos.Attributes["class"] = "ib_mobile_lampos lampos90";
        }

        // The width rules need these checks in this order. If both controls are hidden and no
        // manual slat input exists, the buttons take the full width. If only one control is
        // hidden, the visible one and the buttons get 50% each.
        if (_hbNode.HeightDisabled && _hbNode.LamPosDisabled && !_hbNode.LamPosManual)
        {
            DivShutterHeight.Controls.Clear();
            DivShutterHeight.Attributes["style"] = "width:0%";
            DivShutterLamPos.Controls.Clear();
            DivShutterLamPos.Attributes["style"] = "width:0%";
            DivShutterButtons.Attributes["style"] = "width:100%";
        }
        else if (_hbNode.HeightDisabled)
        {
            DivShutterHeight.Controls.Clear();
            DivShutterHeight.Attributes["style"] = "width:0%";
            DivShutterLamPos.Attributes["style"] = "width:50%";
            DivShutterButtons.Attributes["style"] = "width:50%";
        }
        else if (_hbNode.LamPosDisabled && !_hbNode.LamPosManual)
        {
            DivShutterLamPos.Controls.Clear();
            DivShutterLamPos.Attributes["style"] = "width:0%";
            DivShutterHeight.Attributes["style"] = "width:50%";
            DivShutterButtons.Attributes["style"] = "width:50%";
        }

        // Exactly one slat control stays. With disabled but manual slats it is the manual input;
        // otherwise it is the slider. Where the slats were cleared above none is left to remove
        // (Mono, unlike .NET, throws on removing a control its collection no longer holds, and its
        // Contains still finds the cleared ones).
        if (_hbNode.LamPosDisabled && _hbNode.LamPosManual)
        {
            DivShutterLamPos.Controls.Remove(DivShutterLamPosSlider);
        }
        else if (DivShutterLamPosManual.Parent != null)
        {
            DivShutterLamPos.Controls.Remove(DivShutterLamPosManual);
        }

        // Runs last, so a forced up or down state replaces all prior layout with the error text.
        if (_hbNode.IsForceUpOrDown)
        {
            DivShutter.Controls.Clear();
            DivShutter.InnerText = Resources.Resource.POPUP_SHUTTER_MSG_ERROR_SHUTTER_CANNOT_BE_OPERATED;
        }
    }

    public HBShutter HbNode
    {
        get { return _hbNode; }
        set { _hbNode = value; }
    }
}
