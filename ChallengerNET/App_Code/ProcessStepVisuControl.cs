using System;

/// <summary>
/// What a step sequence's page (VisuProcess, 025) hands each step of its chain, and the step's
/// name as the chain shows it: the step the sequence stands in is marked active.
/// </summary>
public partial class Panels_Computer_Assistants_SetProcess_ProcessStepVisuControl
{
    /// <summary>The step drawn before this one ("*" for the first).</summary>
    public string PreviousWas { get; set; }

    /// <summary>The step drawn after this one.</summary>
    public string NextIs { get; set; }

    /// <summary>The place in the chain (-1: the sequence has no steps).</summary>
    public int IamNumber { get; set; }

    public bool IsActStep { get; set; }

    public bool IsPrevActStep { get; set; }

    public bool IsTimeOutActStep { get; set; }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        StepLabel.Text = processStep != null ? Server.HtmlEncode(processStep.DisplayName) : "";
        if (IsActStep)
        {
            StepPanel.CssClass += " activeStep";
        }
    }
}
