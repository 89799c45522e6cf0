/*
 * Handles postbacks from a scene element control: deleting it, changing dimmer colour or colour
 * temperature, switching a relay and choosing shutter preset positions. Each handler hands off to
 * a shared helper, passing either the panel being edited or a target position. Deleting stores the
 * control in session and then refreshes a master-page update panel.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Scenes_SceneElementControl : UserControl
{

    /// <summary>
    /// Defaults to "SceneElement" until a caller assigns another class.
    /// </summary>
    private string _panelCssClass = "SceneElement";
    public string PanelCssClass
    {
        get
        {

            return _panelCssClass;
        }
        set
        {

            _panelCssClass = value;
        }
    }


    protected void DeleteSceneElementButton_OnClick(object sender, EventArgs e)
    {
        // The control instance is stored in session first, so code running during the panel
        // refresh below can read which element was clicked.
        Session["DeleteSceneElement"] = this;

        MasterPage master = (MasterPage)this.Page.Master;
        // If the master page has no control with this ID, FindControl returns null and the Update
        // call throws.
        UpdatePanel updatePanel = (UpdatePanel)master.FindControl("DeleteSceneElementUpdatePanel");
        updatePanel.Update();
    }


    #region Dimmer

    #region TreatAsColorType

    protected void TreatAsColorType_OnTextChanged(object sender, EventArgs e)
    {
        ApplyExtraDimmerColorChanges((Panel)dimmerSliderPanel);
    }

    protected void DimmerValueSlider_OnChange(object sender, EventArgs e)
    {

        ApplyExtraDimmerColorChanges((Panel)ExtraControls);
    }
    #endregion

    protected void DimmerColorSlider_OnClick(object sender, EventArgs e)
    {


        ApplyExtraDimmerColorChanges((Panel)dimmerSliderPanel);

    }

    protected void DimmerColorTemperatureSlider_OnClick(object sender, EventArgs e)
    {

        ApplyExtraDimmerColorTemperaturalChanges((Panel)dimmerSliderPanel);

    }

    #endregion
   
    #region Relais

    private void ApplyExtraRelaisChanges(Panel editedPanel)
    {
        string outString = "";

        // Produces one key/value fragment with a trailing comma, e.g. "Sw": "True", when BoolValue
        // prints as True.
        outString = "\"Sw\": " +
                    "\"" + RelaisBool.BoolValue + "\",";


        // Subscribes ChangeSceneElementSettings and then raises the delegate with the fragment and
        // the edited panel.
        SetBaseController.SetBaseControllerPanel += ChangeSceneElementSettings;
        SetBaseController.SetBaseControllerPanel(outString, editedPanel);


    }

    #endregion


    #region Shutter

    /// <summary>
    /// The preset buttons map to fixed positions 100, 75, 50, 25 and 0.
    /// </summary>
    protected void ShutterButtonLamPos100_OnClick(object sender, EventArgs e)
    {

        ChangeShutterPosition(100);
    }

    protected void ShutterButtonLamPos75_OnClick(object sender, EventArgs e)
    {
        ChangeShutterPosition(75);
    }

    protected void ShutterButtonLamPos50_OnClick(object sender, EventArgs e)
    {
        ChangeShutterPosition(50);
    }

    protected void ShutterButtonLamPos25_OnClick(object sender, EventArgs e)
    {
        ChangeShutterPosition(25);
    }

    protected void ShutterButtonLamPos00_OnClick(object sender, EventArgs e)
    {
        ChangeShutterPosition(0);
    }


    #endregion
}
