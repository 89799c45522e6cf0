/*
 * A calendar popup that redraws a parameter-driven control and, when the edit-mode query value is
 * "0", lets the user edit up to five of its parameters. On first load the page reads a client id,
 * an encoded parameter string and a control path template from the query string. It draws the
 * loaded control into a placeholder and decodes the parameters into labelled text boxes. It then
 * either shows the edit area or runs the OK handler at once. The OK handler rebuilds the parameter
 * string from the boxes, substitutes it into the template and draws the resulting control into the
 * parameter div.
 */
using System;
using System.Web.UI;
using System.IO;
using System.Web;
using System.Web.Security;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Xml.XPath;
using System.Xml.Xsl;
using System.Net.Sockets;

using InterfacesAndClasses;

public class Panels_Computer_Assistants_Calendar_PopUpEditFunctionParameters : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected Label LabelTitle;
    protected PlaceHolder PlaceHolderCustomHtml;
    protected Label LabelP1ReadOnly;
    protected Label LabelP1;
    protected TextBox TextBoxP1;
    protected Label LabelP2;
    protected TextBox TextBoxP2;
    protected Label LabelP3;
    protected TextBox TextBoxP3;
    protected Label LabelP4;
    protected TextBox TextBoxP4;
    protected Label LabelP5;
    protected TextBox TextBoxP5;
    /// <summary>
    /// Target of the redraw in ButtonOkClicked; it is made visible only when the edit-mode query
    /// value is exactly "0".
    /// </summary>
    protected HtmlGenericControl DivParameters;

    protected ASP.usercontrols_button_ascx ButtonOk;
    protected ASP.usercontrols_button_ascx ButtonBack;

    /// <summary>
    /// Builds a parameter string from the five text boxes according to the edit-mode query value.
    /// It then loads the control named by the DrawCallBackControl template, with both its client-id
    /// and parameter placeholders replaced, and draws it into DivParameters. An empty rebuilt
    /// string makes the template use the original CalendarParameters value instead. Wired to the OK
    /// button and also called directly from Page_Load.
    /// </summary>
    protected void ButtonOkClicked(object sender, EventArgs e)
    {
        // Stays empty when the edit-mode key is absent, so the redraw below falls back to the
        // original query parameters.
        string reverseParameter = string.Empty;

        if (!string.IsNullOrEmpty(Request.QueryString[InterfacesAndClasses.CookieKeys.OpenEditorInParameterEditMode]))
        {
            if (Request.QueryString[InterfacesAndClasses.CookieKeys.OpenEditorInParameterEditMode] == "0")
            {
                // In mode "0", non-empty boxes are joined with "+" and empty ones are skipped: P1
                // "a", P2 empty, P3 "c" gives "a+c+", then "a+c" after the trim below. If every
                // box is empty the result stays empty.
                if (!string.IsNullOrEmpty(TextBoxP1.Text)) { reverseParameter += TextBoxP1.Text + "+"; }
                if (!string.IsNullOrEmpty(TextBoxP2.Text)) { reverseParameter += TextBoxP2.Text + "+"; }
                if (!string.IsNullOrEmpty(TextBoxP3.Text)) { reverseParameter += TextBoxP3.Text + "+"; }
                if (!string.IsNullOrEmpty(TextBoxP4.Text)) { reverseParameter += TextBoxP4.Text + "+"; }
                if (!string.IsNullOrEmpty(TextBoxP5.Text)) { reverseParameter += TextBoxP5.Text + "+"; }

                if (reverseParameter.EndsWith("+"))
                {
                    reverseParameter = reverseParameter.Substring(0, reverseParameter.Length - 1);
                }
            }
            else
            {
                // Any other non-empty mode value passes all five boxes, empty or not, to the week
                // encoder. When reached from Page_Load, the boxes hold the values just decoded
                // there, so this re-encodes them.
                reverseParameter = CalendarHelper.EncodeWeekParameter(
                    TextBoxP1.Text,
                    TextBoxP2.Text,
                    TextBoxP3.Text,
                    TextBoxP4.Text,
                    TextBoxP5.Text);
            }
        }

        //-- draw new label
        ((Third_Party_Extensions_HTMLTextBox)((Page)Page).LoadControl(
            interfaces_and_classes_HelperFuncionts.replace_all(
                interfaces_and_classes_HelperFuncionts.replace_all(
                    Request.QueryString[InterfacesAndClasses.CookieKeys.DrawCallBackControl],
                    InterfacesAndClasses.CookieIndexes.index_JS_ClientID,
                    Request.QueryString[InterfacesAndClasses.CookieKeys.JSClientID]),
                InterfacesAndClasses.CookieIndexes.index_Parameters,
                (string.IsNullOrEmpty(reverseParameter) ? Request.QueryString[InterfacesAndClasses.CookieKeys.CalendarParameters] : reverseParameter)))).Draw(DivParameters);

        // The mode test is repeated so the edit area is visible after a redraw in mode "0"; in
        // other modes its visibility is left as it was.
        if (!string.IsNullOrEmpty(Request.QueryString[InterfacesAndClasses.CookieKeys.OpenEditorInParameterEditMode]))
        {
            if (Request.QueryString[InterfacesAndClasses.CookieKeys.OpenEditorInParameterEditMode] == "0")
            {
                DivParameters.Visible = true;
            }
        }
    }

    /// <summary>
    /// Runs only on the first request, and only when the client id, parameters and control template
    /// are all present in the query string; otherwise the page renders its controls as declared.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        if (!Page.IsPostBack)
        {
            if (Request.QueryString != null
                && !string.IsNullOrEmpty(Request.QueryString[InterfacesAndClasses.CookieKeys.JSClientID])
                && !string.IsNullOrEmpty(Request.QueryString[InterfacesAndClasses.CookieKeys.CalendarParameters])
                && !string.IsNullOrEmpty(Request.QueryString[InterfacesAndClasses.CookieKeys.DrawCallBackControl]))
            {
                Third_Party_Extensions_HTMLTextBox cntl = null;

                if (!string.IsNullOrEmpty(Request.QueryString[InterfacesAndClasses.CookieKeys.OpenEditorInParameterEditMode])
                    && Request.QueryString[InterfacesAndClasses.CookieKeys.OpenEditorInParameterEditMode] == "0")
                {
                    // Mode "0" hides the title; any other mode or a missing key keeps it.
                    LabelTitle.Visible = false;
                }

                //-- draw label
                try
                {
                    // Only the client-id placeholder is replaced here, so this first draw into
                    // PlaceHolderCustomHtml uses the template's parameter placeholder unchanged. A
                    // failure is reported through a startup error-panel script, with single quotes
                    // turned into double quotes, and processing continues.
                    cntl = (Third_Party_Extensions_HTMLTextBox)((Page)Page).LoadControl(
                        interfaces_and_classes_HelperFuncionts.replace_all(
                            Request.QueryString[InterfacesAndClasses.CookieKeys.DrawCallBackControl],
                            InterfacesAndClasses.CookieIndexes.index_JS_ClientID,
                            Request.QueryString[InterfacesAndClasses.CookieKeys.JSClientID]));
                    cntl.Draw(PlaceHolderCustomHtml);
                }
                catch (Exception ex)
                {
                    ((Page)Page).ClientScript.RegisterStartupScript(GetType(), string.Empty, InterfacesAndClasses.ErrorPanels.ResolveErrorPanel(
                        (currentUser == null ? string.Empty : currentUser.UserName),
                        new string(new char[] { '*' }),
                        ex.Message.Replace('\'', '\"'),
                        Directory.GetCurrentDirectory()), true);
                }

                //-- draw values
                CustomCalendarParameter[] parameter = null;

                try
                {
                    // The loaded control supplies the maximum parameter count and the detail flag
                    // used for decoding.
                    parameter = CalendarHelper.DecodeWeekParameterAsCustomParameter(
                        Request.QueryString[InterfacesAndClasses.CookieKeys.CalendarParameters],
                        cntl.MaxAllowedParameters,
                        cntl.ShowDetails);

                    int cnt = 0;

                    // Element 0 is never shown because the switch covers indices 1 to 5. A decoded
                    // array of length 3 fills only P1 and P2, and entries past index 5 are
                    // ignored.
                    while (cnt < parameter.Length)
                    {
                        switch (cnt)
                        {
                            case 1:
                                {
                                    LabelP1.Text = parameter[1].Header;
                                    LabelP1.Visible = true;
                                    TextBoxP1.Text = parameter[1].Value;
                                    TextBoxP1.Visible = true;

                                    break;
                                }

                            case 2:
                                {
                                    LabelP2.Text = parameter[2].Header;
                                    LabelP2.Visible = true;
                                    TextBoxP2.Text = parameter[2].Value;
                                    TextBoxP2.Visible = true;

                                    break;
                                }

                            case 3:
                                {
                                    LabelP3.Text = parameter[3].Header;
                                    LabelP3.Visible = true;
                                    TextBoxP3.Text = parameter[3].Value;
                                    TextBoxP3.Visible = true;

                                    break;
                                }

                            case 4:
                                {
                                    LabelP4.Text = parameter[4].Header;
                                    LabelP4.Visible = true;
                                    TextBoxP4.Text = parameter[4].Value;
                                    TextBoxP4.Visible = true;

                                    break;
                                }

                            case 5:
                                {
                                    LabelP5.Text = parameter[5].Header;
                                    LabelP5.Visible = true;
                                    TextBoxP5.Text = parameter[5].Value;
                                    TextBoxP5.Visible = true;

                                    break;
                                }

                        }

                        ++cnt;
                    }
                }
                catch (Exception ex)
                {
                    ((Page)Page).ClientScript.RegisterStartupScript(GetType(), string.Empty, InterfacesAndClasses.ErrorPanels.ResolveErrorPanel(
                        (currentUser == null ? string.Empty : currentUser.UserName),
                        new string(new char[] { '*' }),
                        ex.Message.Replace('\'', '\"'),
                        Directory.GetCurrentDirectory()), true);
                }

                // Mode "0" leaves the page waiting for the user's edits. With any other value, or
                // no mode key, the OK handler runs at once and redraws with the decoded values
                // without user input.
                if (!string.IsNullOrEmpty(Request.QueryString[InterfacesAndClasses.CookieKeys.OpenEditorInParameterEditMode]))
                {
                    if (Request.QueryString[InterfacesAndClasses.CookieKeys.OpenEditorInParameterEditMode] == "0")
                    {
                        DivParameters.Visible = true;
                    }
                    else
                    {
                        ButtonOkClicked(ButtonOk, null);
                    }
                }
                else
                {
                    ButtonOkClicked(ButtonOk, null);
                }
            }
        }
    }
}
