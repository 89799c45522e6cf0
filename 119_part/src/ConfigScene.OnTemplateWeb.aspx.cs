/*
 * Handles the scene configuration page: editing the open scene's description, adding and removing
 * scene elements, saving, deleting, switching live mode and applying the scene. Most handlers act
 * on OpenScene and skip their work when it is null. Every event handler catches any exception and
 * writes it to the trace log instead of rethrowing it. Saving goes through SaveScene. The save
 * button then refreshes the main frame and runs ApplySceneOnScript, which first sends the script
 * runner a "null" state and then the scene's actual on/off state. Live mode is kept in a hidden
 * field as the text "true" or "false" and hides the separate save button while it is on.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Data;
using System.Text;

public partial class Panels_Computer_Assistants_Scenes_ConfigScene : TemplateWeb
{
    #region EVENTS

    protected void DescriptionTextBox_OnTextChanged(object sender, EventArgs e)
    {
        try
        {
            string value = DescriptionTextBox.Text;
            // IsValid returns true for any value here, so only an empty description reaches the
            // else branch and turns the box border red.
            if (IsValid(value) && value.Length > 0)
            {
                if (OpenScene != null)
                {
                    OpenScene.Description = value;
                    // The changed scene is written back to SceneManagerState before the update
                    // panel and main frame are refreshed, so both refresh after the new
                    // description is stored.
                    SceneManagerState.SetScene(OpenScene);
                    SceneUpdatPanel.Update();
                    Master.RefreshMainframe();
                }
            }
            else
            {
                DescriptionTextBox.BorderColor = System.Drawing.Color.Red;
            }
        }
        catch (Exception ex)
        {
            TraceHelper.WriteError(new TraceMessage(ex.ToString()));
        }
    }

    protected void ButtonSave_OnButtonWasClicked(object sender, EventArgs e)
    {
        try
        {
            TraceHelper.WriteDebug("TRIGGERED ApplyNow");
            // The apply button is disabled while saving and applying. If SaveScene throws, the
            // catch below logs the error and the button stays disabled for this response.
            if (ApplyNowToSceneBtn != null) ApplyNowToSceneBtn.Enabled = false;
            SaveScene();
            Master.RefreshMainframe();
            ApplySceneOnScript();
            if (ApplyNowToSceneBtn != null) ApplyNowToSceneBtn.Enabled = true;
        }
        catch (Exception ex)
        {
            TraceHelper.WriteError(new TraceMessage(ex.ToString()));
        }
    }

    protected void BackButton_OnClick(object sender, EventArgs e)
    {
        try
        {
            SaveScene();
            // The scene is saved before leaving, so edits made on this page are stored before the
            // browser goes back to the scene list.
            Response.Redirect("Scenes.aspx");
        }
        catch (Exception ex)
        {
            TraceHelper.WriteError(new TraceMessage(ex.ToString()));
        }
    }

    protected void ButtonDelete_OnClick(object sender, EventArgs e)
    {
        try
        {
            DeleteSelectedScene();
            Response.Redirect("Scenes.aspx");
        }
        catch (Exception ex)
        {
            TraceHelper.WriteError(new TraceMessage(ex.ToString()));
        }
    }

    protected void AddNewSceneElement_OnClick(object sender, EventArgs e)
    {
        try
        {
            if (OpenScene != null)
            {
                // This only shows the add panel. The element itself is built in Create_OnClick
                // when the user confirms.
                PanelAddElementToScene.Visible = true;
            }
        }
        catch (Exception ex)
        {
            TraceHelper.WriteError(new TraceMessage(ex.ToString()));
        }
    }

    protected void SceneElement_OnDeleteElement(object source, EventArgs e)
    {
        try
        {
            // The event source must be the element control that raised the delete. Any other
            // sender fails the cast, and the catch logs the error.
            SceneElementControl control = (SceneElementControl)source;
            DeleteSceneElement(control);
        }
        catch (Exception ex)
        {
            TraceHelper.WriteError(new TraceMessage(ex.ToString()));
        }
    }

    protected void Create_OnClick(object sender, EventArgs e)
    {
        try
        {
            if (OpenScene != null)
            {
                if (SelectDropdown.SelectedItem != null)
                {
                    string functionalityGuid = SelectDropdown.SelectedItem.Value;
                    Scene scene = OpenScene;
                    // The new element combines the dropdown's selected value, used as the
                    // functionality guid, with the current SelectButtons choice. AddSceneElement
                    // then puts it on the page.
                    SceneElement element =
                        scene.CreateElement(functionalityGuid, SelectButtons.GetSelected());

                    AddSceneElement(element);
                }
                else
                {
                    // With nothing selected, only a message is shown and no element is created.
                    MessageBox.Show(GetGlobalResourceObject("Resource", "MSG_NO_DEVICE_OR_ASSISTANT"));
                }
            }

            // This cleanup runs whether or not an element was created, including when no scene is
            // open.
            SelectDropdown.Dispose();

            if (PanelAddElementToScene != null) PanelAddElementToScene.Visible = false;
        }
        catch (Exception ex)
        {
            TraceHelper.WriteError(new TraceMessage(ex.ToString()));
        }
    }

    protected void Cancel_OnClick(object sender, EventArgs e)
    {
        try
        {
            if (PanelAddElementToScene != null) PanelAddElementToScene.Visible = false;
        }
        catch (Exception ex)
        {
            TraceHelper.WriteError(new TraceMessage(ex.ToString()));
        }
    }

    #endregion

    #region METHOD

    private void SaveSceneInApiIfExist()
    {
        TraceHelper.WriteDebug("SaveSceneInApiIfExist: TRIGGERED");
        if (OpenScene != null)
        {
            TraceHelper.WriteDebug("SaveSceneInApiIfExist: OpenScene != null");
            ServiceContractApiSceneCreate contract = new ServiceContractApiSceneCreate();
            contract.Request.Values.Scene = OpenScene.GetSceneForDataModelling();
            contract.Request.Values.Scene.SceneApiRunState = "OFF"; // just for the applydata check, not for the json
            contract.Request.Values.Scene.SceneApiRunMode = "MANUAL"; // just for the applydata check, not for the json
            contract.Request.Values.Scene.PreAutoActivateApiShareAdvancedMode = OpenScene.ApiShareAdvancedMode;

            // When the check passes, the scene is saved with a single contract call. Otherwise the
            // code falls back to the two uploads below.
            if (contract.CheckApplyData())
            {
                contract.Call();
            }
            else // unable to save scene to API, maybe because its already renamed in API
                 // -- than save it with an new object file name
            {
                TraceHelper.WriteDebug("SaveSceneInApiIfExist: ERROR contract.CheckApplyData()");
                TraceHelper.WriteDebug("Tries to fix by store scene with a unique file name");
                // The first JSON is taken before FindNextFreeObjectfileName runs on the scene and
                // the second after it. This is why the original object file name is still
                // available for the second upload.
                byte[] fileContentWithRealObjectFileName = OpenScene.GetSceneAsJsonForContract();
                FindNextFreeObjectfileName(OpenScene);
                byte[] fileContentWithTempObjectFileName = OpenScene.GetSceneAsJsonForContract();
                Helper.SceneContractHelper sceneContractHelper = new Helper.SceneContractHelper();

                // The upload under the original name happens only if the upload under the
                // temporary name succeeds. A failed first upload ends the fallback silently.
                if (sceneContractHelper.UploadSceneDataArray(
                    Encoding.UTF8.GetString(fileContentWithTempObjectFileName)))
                {
                    // work on original file name again
                    TraceHelper.WriteDebug("SaveSceneInApiIfExist: deleted scene from API, lets add one with its original objectfile name");
                    sceneContractHelper.UploadSceneDataArray(Encoding.UTF8.GetString(fileContentWithRealObjectFileName));
                }
            }

            // The guid is only written to the trace log.
            string sceneApiGuid = OpenScene.SceneApiGuid;
            TraceHelper.WriteDebug($"SaveSceneInApiIfExist: sceneApiGuid {sceneApiGuid}");
        }
    }

    private bool ApplySceneOnScript()
    {
        bool result = false;
        try
        {
            TraceHelper.WriteDebug("TRIGGERED ApplySceneOnScriptcall");
            // force apply scene
            if (OpenScene != null)
            {
                // The match on "true" ignores case. Any other value, including "false", takes the
                // off branch. A null OnOff throws here, so the method returns false.
                if (OpenScene.OnOff.ToLowerInvariant().Equals("true"))
                {
                    TraceHelper.WriteDebug("Scene Script Call true "+OpenScene.Description);
                    // alter Zustand
                    OpenScene.OnOff = "null";
                    // Each apply is sent as two calls, first "null" and then the target state, so
                    // the script always gets a transition even when the target matches the
                    // previous state.
                    ScriptRunner.HttpSceneUpdate(OpenScene.Description, "null");

                    // neuer Zustand
                    OpenScene.OnOff = "true";
                    ScriptRunner.HttpSceneUpdate(OpenScene.Description, "true");

                    result = true;
                }
                else
                {
                    TraceHelper.WriteDebug("Scene Script Call off "+OpenScene.Description);
                    // alter Zustand
                    OpenScene.OnOff = "null";
                    ScriptRunner.HttpSceneUpdate(OpenScene.Description, "null");

                    // neuer Zustand
                    OpenScene.OnOff = "false";
                    ScriptRunner.HttpSceneUpdate(OpenScene.Description, "false");

                    result = true;
                }

                SceneUpdatPanel.Update();
                // Once either branch has run, the panel is refreshed and a manual "TriggerScenes"
                // trigger is raised. The result is false only when no scene is open or an
                // exception occurs.
                TRIGGERED("TriggerScenes", REASON.MANUAL_EXECUTE);
            }
        }
        catch (Exception ex)
        {
            TraceHelper.WriteError(new TraceMessage(ex.ToString()));
        }

        return result;
    }

    private bool IsValid(string value)
    {
        return true;
    }
    #endregion



    protected void LiveButton_OnClick(object sender, EventArgs e)
    {
        try
        {
            // Only the exact text "false" counts as not live. Any other value in the hidden field
            // switches live mode off.
            if (HiddenFieldisLive.Value == "false")
            {
                TraceHelper.WriteDebug("TRIGGERED LiveButtonUpdate 1");
                HiddenFieldisLive.Value = "true";
                ApplyNowToSceneBtn.ShowCheckedState = "true";
                newLive.ShowCheckedState = "true";

                Button uiBtn = SaveSceneConfig;
                uiBtn.Visible = false;

                LiveLabel.Text = GetGlobalResourceObject("Resource", "CONFIG_SHARING_MODE_LIVE").ToString();


                // Turning live mode on saves the scene at once. Turning it off does not save and
                // just shows the manual save button again.
                SaveScene();   

            }
            else
            {
                HiddenFieldisLive.Value = "false";
                ApplyNowToSceneBtn.ShowCheckedState = "false";
                newLive.ShowCheckedState = "false";
                LiveLabel.Text = "";

                Button uiBtn = SaveSceneConfig;
                uiBtn.Visible = true;
            }
        }
        catch (Exception ex)
        {
            TraceHelper.WriteError(new TraceMessage(ex.ToString()));
        }
    }

    

    protected void ApplyNowToSceneBtn_OnButtonWasClicked(object sender, EventArgs e)
    {
        try
        {
            TraceHelper.WriteDebug("TRIGGERED ApplyNow");
            // Unlike the save button, this applies the current scene without saving it first.
            ApplyNowToSceneBtn.Enabled = false;
            ApplySceneOnScript();
            ApplyNowToSceneBtn.Enabled = true;
        }
        catch (Exception ex)
        {
            TraceHelper.WriteError(new TraceMessage(ex.ToString()));
        }
    }



   
}
