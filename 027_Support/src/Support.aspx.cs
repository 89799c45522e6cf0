/*
 * Renders a support page with integrator contact details, a hotline number, the system serial,
 * installed component versions and the browser user agent, and lets users with the integrator
 * right edit those details in place. Page_Init checks the show right and creates the integrator
 * object that all handlers share. On postback, click handlers run before Page_PreRender, so the
 * values ButtonSave_OnClick assigns are the ones PreRender then displays. The edit and save
 * handlers swap the show and edit panels and buttons, and the remote buttons redirect to a remote
 * access page with a start or stop command.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using Resources;

using HouseBaseData;
using HouseBaseData.Systems;
using InterfacesAndClasses2;

public partial class Panels_Computer_Assistants_Support_Support : Visi2PageBase
{
    /// <summary>
    /// Created per request in Page_Init; the edit handler and PreRender read it, and the save
    /// handler writes it.
    /// </summary>
    private HBIntegrator _integratorInfo;

    protected void Page_Init(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("Support_Show");

        _integratorInfo = new HBIntegrator();
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            // Set only on first load, so on postbacks the visibility chosen by the edit and save
            // handlers stays in effect.
            ButtonEdit.Visible = SecurityHelper.HasRight("Support_Integrator");
        }

        HBRoot root = new HBRoot();

        string view = "";
        if (!String.IsNullOrWhiteSpace(_integratorInfo.IntegratorTitle))
        {
            Labelintegrator.Attributes["style"] = "";

            // Every value is HTML-encoded because the label renders its text as markup; a blank
            // line follows the title and the address, and another follows the fax line.
            view += "<b>" + System.Web.HttpUtility.HtmlEncode(_integratorInfo.IntegratorTitle) + "</b>" + Environment.NewLine + Environment.NewLine;
            view += System.Web.HttpUtility.HtmlEncode(_integratorInfo.Address) + Environment.NewLine + Environment.NewLine;
            if (!String.IsNullOrWhiteSpace(_integratorInfo.TelNr))
            {
                view += Resource.CONFIG_TEL + ".: " + System.Web.HttpUtility.HtmlEncode(_integratorInfo.TelNr) + Environment.NewLine;
            }
            if (!String.IsNullOrWhiteSpace(_integratorInfo.FaxNr))
            {
                view += Resource.CONFIG_FAX + ".: " + System.Web.HttpUtility.HtmlEncode(_integratorInfo.FaxNr) + Environment.NewLine + Environment.NewLine;
            }
            if (!String.IsNullOrWhiteSpace(_integratorInfo.Mail))
            {
                view += Resource.CONFIG_MAIL + ": " + System.Web.HttpUtility.HtmlEncode(_integratorInfo.Mail) + Environment.NewLine;
            }
            if (!String.IsNullOrWhiteSpace(_integratorInfo.Web))
            {
                view += Resource.CONFIG_WEB + ": " + System.Web.HttpUtility.HtmlEncode(_integratorInfo.Web) + Environment.NewLine;
            }

            view = view ?? "";
        }
        else if (!SecurityHelper.HasRight("Support_Integrator"))
        {
            PanelIntegrator.Visible = false;
        }
        if (!String.IsNullOrWhiteSpace(_integratorInfo.Hotline))
        {
            LabelHotline.Text = Resource.CONFIG_TEL + ".: " + System.Web.HttpUtility.HtmlEncode(_integratorInfo.Hotline);
        }
        else
        {
            PanelHotline.Visible = false;
        }
        // When there is no title, view stays empty and the label keeps its existing text.
        if (!String.IsNullOrWhiteSpace(view))
        {
            Labelintegrator.Text = view;
        }

        LabelSerial.Text = root.Serial;

        VersionContainer.Attributes["style"] = "overflow:auto;";
        Hashtable versions = new Hashtable();
        // Entries with a blank key or value are dropped; Hashtable.Add throws if the same key
        // appears twice.
        foreach(KeyValuePair<string,string> version in
            InstallationHelper.GetAllVersions().ToList().Where(s=> !String.IsNullOrWhiteSpace(s.Key) && !String.IsNullOrWhiteSpace(s.Value))
            .ToList())
        {
            versions.Add(version.Key, version.Value);
        }
        if (versions.Count == 0)
        {
            LabelVisi.Text = root.Version;
        }
        else
        {
            // common takes the first value and haveMultiple is set if any other value differs,
            // e.g. {A:"1.2", B:"1.2"} shows just "1.2", while {A:"1.2", B:"1.3"} lists "1.2 - A"
            // and "1.3 - B", in Hashtable order.
            bool haveMultiple = false; string common = String.Empty;
            foreach (DictionaryEntry version in versions)
            {
                if (String.IsNullOrEmpty(common))
                    common = (string)version.Value;
                if ((string)version.Value != common)
                    haveMultiple = true;
            }

            LabelVisi.Text = "<br/>";
            foreach (DictionaryEntry version in versions)
            {
                if (!haveMultiple)
                {
                    // With a single shared version this replaces the leading line break with the
                    // bare value.
                    LabelVisi.Text = (string)version.Value;
                    break;
                }
                VersionLeftContainer.CssClass = "leftContainer";
                VersionContainer.CssClass = "rightContainer";
                LabelVisi.Text += version.Value + " - " + version.Key + "<br/>";
            }
        }

        LabelBrowser.Text = System.Web.HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.UserAgent); 
    }

    protected void ButtonEdit_OnClick(object sender, EventArgs e)
    {
        ButtonEdit.Visible = false;
        ButtonSave.Visible = true;

        InputTitle.Text = _integratorInfo.IntegratorTitle;
        // Splits the stored address on the same line break that ButtonSave_OnClick inserts: the
        // first part fills the street field and the second the place field, and any further parts
        // are ignored.
        string[] addressArray = System.Text.RegularExpressions.Regex.Split(_integratorInfo.Address, Environment.NewLine);
        if (addressArray.Length >= 2)
        {
            InputAddress.Text = addressArray[0];
            InputPlace.Text = addressArray[1];
        }
        else
        {
            // With no line break, the whole address goes into the street field and the place field
            // is left unchanged.
            InputAddress.Text = _integratorInfo.Address;
        }

        InputTel.Text = _integratorInfo.TelNr;
        InputFax.Text = _integratorInfo.FaxNr;
        InputMail.Text = _integratorInfo.Mail;
        InputWeb.Text = _integratorInfo.Web;
        InputHotline.Text = _integratorInfo.Hotline;

        PanelShowIntegrator.Visible = false;
        PanelEditIntegrator.Visible = true;
    }

    protected void RemoteOn_OnClick(object sender, EventArgs eventArgs)
    {
        Response.Redirect("/Visi2/Panels/Computer/Assistants/RemoteAccess/RemoteSopport.aspx?CMD=Start");
    }

    protected void RemoteOff_OnClick(object sender, EventArgs eventArgs)
    {
        Response.Redirect("/Visi2/Panels/Computer/Assistants/RemoteAccess/RemoteSopport.aspx?CMD=Stop");
    }

    protected void ButtonSave_OnClick(object sender, EventArgs e)
    {
        _integratorInfo.IntegratorTitle = InputTitle.Text;
        // Street and place are joined with a line break so the edit handler can split them apart
        // again.
        _integratorInfo.Address = InputAddress.Text + Environment.NewLine + InputPlace.Text;
        _integratorInfo.TelNr = InputTel.Text;
        _integratorInfo.FaxNr = InputFax.Text;
        _integratorInfo.Mail = InputMail.Text;
        _integratorInfo.Web = InputWeb.Text;
        _integratorInfo.Hotline = InputHotline.Text;

        ButtonEdit.Visible = true;
        ButtonSave.Visible = false;

        PanelShowIntegrator.Visible = true;
        PanelEditIntegrator.Visible = false;
        
    }
}
