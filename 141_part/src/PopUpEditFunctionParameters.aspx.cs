/*
 * Shows a pop-up form for editing up to five parameters of a calendar function and sends the
 * edited values back to the page that opened it. On the first load, Page_Load reads the parameter
 * descriptions from the named function folder and fills the text boxes from query-string values.
 * It can also make the boxes read-only or replace them with custom HTML. On OK, ButtonOkClicked
 * emits script that closes the pop-up and writes each value into the parent field whose id was
 * passed in the query string.
 */
using InterfacesAndClasses;
using System;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;

public partial class Panels_Computer_Assistants_Calendar_PopUpEditFunctionParameters : Visi2PageBase
{
	/// <summary>
	/// Set only during the first load, and only when the requested function folder exists; each
	/// request gets a new page instance, so it is not available on postback.
	/// </summary>
	private HouseBaseAccess _hba;

	protected void Page_Load(object sender, EventArgs e)
	{
		if (!IsPostBack)
		{
            if (!string.IsNullOrEmpty(Request.QueryString["function"]))
			{
                var functionsBase = Path.GetFullPath(Path.Combine(Visi2Helper.HouseBasePath, "Controls", "Functions", "Functions"));
                // GetFullPath resolves segments such as '..', so the containment check below
                // compares the resolved folder rather than the raw query text.
                var functionPath = Path.GetFullPath(Path.Combine(functionsBase, Visi2Helper.UrlDecode( Request.QueryString["function"])));
                if (Visi2Helper.IsPathWithin(functionPath, functionsBase) && Directory.Exists(functionPath))
				{
					_hba = new HouseBaseAccess(functionPath);
					LabelP1.Text = _hba.ReadText("Par1_Description", string.Empty);
					LabelP2.Text = _hba.ReadText("Par2_Description", string.Empty);
					LabelP3.Text = _hba.ReadText("Par3_Description", string.Empty);
					LabelP4.Text = _hba.ReadText("Par4_Description", string.Empty);
					LabelP5.Text = _hba.ReadText("Par5_Description", string.Empty);
				}
				else
				{
                    LabelTitle.Text = string.Format(Resources.Resource.CONFIG_FUNCTION_MSG_ERROR_NOT_FOUND, HttpUtility.HtmlEncode(Visi2Helper.UrlDecode(Request.QueryString["function"])));
					// Stops here, so the title shows only the not-found message and the boxes stay
					// empty.
					return;
				}
			}
			if (!string.IsNullOrEmpty(Request.QueryString["dateandtime"]))
			{
                LabelTitle.Text = string.Format(Resources.Resource.CONFIG_FUNCTION_TITLE, _hba.EntryName,HttpUtility.HtmlEncode(Visi2Helper.UrlDecode(Request.QueryString["dateandtime"])));
			}
			if (!string.IsNullOrEmpty(Request.QueryString["p1"]))
			{
                TextBoxP1.Text = Visi2Helper.UrlDecode(Request.QueryString["p1"]);
			}
			if (!string.IsNullOrEmpty(Request.QueryString["p2"]))
			{
                TextBoxP2.Text = Visi2Helper.UrlDecode(Request.QueryString["p2"]);
			}
			if (!string.IsNullOrEmpty(Request.QueryString["p3"]))
			{
                TextBoxP3.Text = Visi2Helper.UrlDecode(Request.QueryString["p3"]);
			}
			if (!string.IsNullOrEmpty(Request.QueryString["p4"]))
			{
                TextBoxP4.Text = Visi2Helper.UrlDecode(Request.QueryString["p4"]);
			}
			if (!string.IsNullOrEmpty(Request.QueryString["p5"]))
			{
                TextBoxP5.Text = Visi2Helper.UrlDecode(Request.QueryString["p5"]);
			}
            // bool.Parse accepts only true or false, in any letter case; any other text throws
            // FormatException.
            if (!string.IsNullOrEmpty(Request.QueryString["readonly"]) && bool.Parse(Request.QueryString["readonly"]))
            {
                TextBoxP1.ReadOnly = true;
                TextBoxP2.ReadOnly = true;
                TextBoxP3.ReadOnly = true;
                TextBoxP4.ReadOnly = true;
                TextBoxP5.ReadOnly = true;
            }

			var html = _hba.ReadText("ParametersCustomHtml", string.Empty);
			if (!string.IsNullOrEmpty(html))
			{
				// With custom HTML, the standard boxes are hidden and the client script
				// loadParamsFromP1 runs after the page loads, with p1 also shown in the read-only
				// label.
				DivParameters.Attributes["style"] = "display:none;";
				var d = new HtmlGenericControl();
				d.InnerHtml = html;
				PlaceHolderCustomHtml.Controls.Add(d);
				LabelP1ReadOnly.Text = TextBoxP1.Text;
				ScriptManager.RegisterStartupScript(Page, GetType(), "loadParams", "loadParamsFromP1();", true);
			}
		}
	}

	protected void ButtonOkClicked(object sender, EventArgs e)
	{
		string script = "parent.hidePopUp();";
		// JavaScriptStringEncode escapes quotes, so a value like O'Neil becomes O\'Neil and stays
		// inside the single-quoted literal.
		script += "parent.document.getElementById('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["p1id"]) + "').value = '" + HttpUtility.JavaScriptStringEncode(TextBoxP1.Text) + "';";
		script += "parent.document.getElementById('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["p2id"]) + "').value = '" + HttpUtility.JavaScriptStringEncode(TextBoxP2.Text) + "';";
		script += "parent.document.getElementById('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["p3id"]) + "').value = '" + HttpUtility.JavaScriptStringEncode(TextBoxP3.Text) + "';";
		script += "parent.document.getElementById('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["p4id"]) + "').value = '" + HttpUtility.JavaScriptStringEncode(TextBoxP4.Text) + "';";
		script += "parent.document.getElementById('" + HttpUtility.JavaScriptStringEncode(Request.QueryString["p5id"]) + "').value = '" + HttpUtility.JavaScriptStringEncode(TextBoxP5.Text) + "';";
		ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, script, true);
	}
}
