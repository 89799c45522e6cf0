/*
 * Forwards relay clicks, applied to MainPanel, and shutter slider moves, using the slider's
 * current ActualVal, to the shared helpers.
 */
using System;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Scenes_SceneElementControl
{
    #region Relais
    protected void RelaisBool_OnClick(object sender, EventArgs e)
    {
        ApplyExtraRelaisChanges((Panel)MainPanel);
    }
    #endregion



    protected void ShutterHeightSlider_OnClick(object sender, EventArgs e)
    {
        MoveShutterPosition(ShutterHeightSlider.ActualVal);
    }

}
