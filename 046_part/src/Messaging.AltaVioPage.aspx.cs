/*
 * Renders a messaging page that lists messages in five kinds (A, W, I, M, X) into one div per kind
 * and lets toolbar buttons pick one kind or all. Page_Load reads the saved selection from
 * PageGroup[0][0] on a first load and calls LoadMessages, while a button click calls it through
 * ButtonClicked. LoadMessages presses the matching button, saves the selection, fetches each
 * wanted kind through GetMessages with the current house, room, security group and device filters,
 * sorts them by time and renders each one through ShowMessage. ShowMessage and LoadMessages share
 * a background-colour string passed by ref.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;
using AltaVio.Database;
using AltaVio.Functions;
using AltaVio.Functions.MessageObject;
using AltaVio.Resources;
using AltaVio.Types;

public partial class Panels_Computer_Messageing_Messaging : altaVioPage
{
    #region Page_Load

    protected void Page_Load(object sender, EventArgs e)
    {
        // The divs are emptied on every request, postbacks included; on a postback the button
        // handler runs after Page_Load and refills them.
        DivMessagesAlert.InnerHtml = "";
        DivMessagesWarning.InnerHtml = "";
        DivMessagesInfo.InnerHtml = "";
        DivMessagesMessage.InnerHtml = "";
        DivMessagesArchive.InnerHtml = "";

        OpenPageGroup("Messaging");
        if (!IsPostBack)
        {
            // The "as string" cast yields null for a missing or non-string value, which falls to
            // the default and shows every kind.
            switch (PageGroup[0][0] as string)
            {
                case "ALERT": LoadMessages(Message.TYPE.A, null); break;
                case "WARNING": LoadMessages(Message.TYPE.W, null); break;
                case "INFO": LoadMessages(Message.TYPE.I, null); break;
                case "MESSAGE": LoadMessages(Message.TYPE.M, null); break;
                case "ARCHIVE": LoadMessages(Message.TYPE.X, null); break;
                default: LoadMessages(null,      null); break;
            }

        }
    }

    #endregion

    #region LoadMessages

    /// <summary>
    /// A null type means all kinds. fromMessage is passed on to GetMessages and, when it is set,
    /// the saved selection is left unchanged.
    /// </summary>
    private void LoadMessages(Message.TYPE? type, Message fromMessage) 
    {
        // Exactly one button ends up pressed: the one whose kind equals type, or ButtonAll when
        // type is null.
        SetBoolean(ButtonAll, type == null);
        SetBoolean(ButtonAlerts, type == Message.TYPE.A);
        SetBoolean(ButtonWarnings, type == Message.TYPE.W);
        SetBoolean(ButtonInfos, type == Message.TYPE.I);
        SetBoolean(ButtonMessages, type == Message.TYPE.M);
        SetBoolean(ButtonArchive, type == Message.TYPE.X);
        if (fromMessage == null)
        {
            // These names are the ones Page_Load's switch maps back to a type. "All" matches no
            // case there and so reaches the default, which again shows all kinds.
            switch (type)
            {
                case Message.TYPE.A: PageGroup[0][0] = "ALERT"; break;
                case Message.TYPE.W: PageGroup[0][0] = "WARNING"; break;
                case Message.TYPE.I: PageGroup[0][0] = "INFO"; break;
                case Message.TYPE.M: PageGroup[0][0] = "MESSAGE"; break;
                case Message.TYPE.X: PageGroup[0][0] = "ARCHIVE"; break;
                default: PageGroup[0][0] = "All"; break;
            }
        }


        StringBuilder htmlAlert = new StringBuilder();
        StringBuilder htmlWarning =new StringBuilder();
        StringBuilder htmlInfo    =new StringBuilder();
        StringBuilder htmlMessage =new StringBuilder();
        StringBuilder htmlArchive =new StringBuilder();
        // Starts empty so the first message rendered in this call gets the #FF0000 background.
        string bgColor = "";

        if (type == null)
            DivMessagesAlert.InnerHtml += "";
        else
            DivMessagesAlert.InnerHtml = "";
        // The alert div is handled separately just above; these four are always reset before new
        // content is appended.
        DivMessagesWarning.InnerHtml = "";
        DivMessagesInfo.InnerHtml = "";
        DivMessagesMessage.InnerHtml = "";
        DivMessagesArchive.InnerHtml = "";

        // Types are queried A, W, I, M, X. The list is sorted by When, ascending, so the oldest
        // message renders first; the sort is stable, so messages sharing a When keep the order
        // added, which gives that type order on a tie.
        List<Message> mess2show = new List<Message>();

        // Each block queries a single kind only when it is selected or when all are shown, so an
        // unselected kind costs no call to GetMessages.
        if (type == null || type == Message.TYPE.A)
        {
            Message[] msgs = GetMessages(Message.TYPE.A, fromMessage, FilterHouse.RecordId, FilterRoom.RecordId, FilterSecurityGroup.RecordId, FilterDevice.RecordId);
            foreach (Message m in msgs)
            {
                mess2show.Add(m);
            }
        }
        if (type == null || type == Message.TYPE.W)
        {
            Message[] msgs = GetMessages(Message.TYPE.W, fromMessage, FilterHouse.RecordId, FilterRoom.RecordId, FilterSecurityGroup.RecordId, FilterDevice.RecordId);
            foreach (Message m in msgs)
            {
                mess2show.Add(m);
            }
        }
        if (type == null || type == Message.TYPE.I)
        {
            Message[] msgs = GetMessages(Message.TYPE.I, fromMessage, FilterHouse.RecordId, FilterRoom.RecordId, FilterSecurityGroup.RecordId, FilterDevice.RecordId);
            foreach (Message m in msgs)
            {
                mess2show.Add(m);
            }
        }
        if (type == null || type == Message.TYPE.M)
        {
            Message[] msgs = GetMessages(Message.TYPE.M, fromMessage, FilterHouse.RecordId, FilterRoom.RecordId, FilterSecurityGroup.RecordId, FilterDevice.RecordId);
            foreach (Message m in msgs)
            {
                mess2show.Add(m);
            }
        }
        if (type == null || type == Message.TYPE.X)
        {
            Message[] msgs = GetMessages(Message.TYPE.X, fromMessage, FilterHouse.RecordId, FilterRoom.RecordId, FilterSecurityGroup.RecordId, FilterDevice.RecordId);
            foreach (Message m in msgs)
            {
                mess2show.Add(m);
            }
        }

        // For example, an A message at 10:00 and a W message at 09:00 produce the W entry first,
        // in the warning div, then the A entry in the alert div.
        foreach (Message m in mess2show.OrderBy(o => o.When))
        {
            // The target builder is chosen by the message's own Type, not by the type argument.
            switch (m.Type)
            {
                case Message.TYPE.A: ShowMessage(m, htmlAlert, ref bgColor); break;
                case Message.TYPE.W: ShowMessage(m, htmlWarning, ref bgColor); break;
                case Message.TYPE.I: ShowMessage(m, htmlInfo, ref bgColor); break;
                case Message.TYPE.M: ShowMessage(m, htmlMessage, ref bgColor); break;
                case Message.TYPE.X: ShowMessage(m, htmlArchive, ref bgColor); break;
            }
            // ShowMessage empties the builder before writing, so each builder holds only the
            // current message. Appending it here, inside the loop, is what adds the messages to a
            // div one by one.
            switch (m.Type)
            {
                case Message.TYPE.A:
                    if (type == null || type == Message.TYPE.A) 
                        DivMessagesAlert.InnerHtml    += htmlAlert.ToString(); 
                    break;
                case Message.TYPE.W:
                    if (type == null || type == Message.TYPE.W) 
                        DivMessagesWarning.InnerHtml  += htmlWarning.ToString(); 
                    break;
                case Message.TYPE.I:
                    if (type == null || type == Message.TYPE.I) 
                        DivMessagesInfo.InnerHtml     += htmlInfo.ToString(); 
                    break;
                case Message.TYPE.M:
                    if (type == null || type == Message.TYPE.M) 
                        DivMessagesMessage.InnerHtml  += htmlMessage.ToString(); 
                    break;
                case Message.TYPE.X:
                    if (type == null || type == Message.TYPE.X) 
                        DivMessagesArchive.InnerHtml  += htmlArchive.ToString(); 
                    break;
            }
        }

        // Only the selected divs, or all five when type is null, lose any inline display style and
        // are made visible; the others keep whatever state they already have.
        if (type == null || type == Message.TYPE.A) DivMessagesAlert.Style   .Remove("display");
        if (type == null || type == Message.TYPE.W) DivMessagesWarning.Style .Remove("display");
        if (type == null || type == Message.TYPE.I) DivMessagesInfo.Style    .Remove("display");
        if (type == null || type == Message.TYPE.M) DivMessagesMessage.Style .Remove("display");
        if (type == null || type == Message.TYPE.X) DivMessagesArchive.Style .Remove("display");

        if (type == null || type == Message.TYPE.A) DivMessagesAlert.Visible = true;
        if (type == null || type == Message.TYPE.W) DivMessagesWarning.Visible = true;
        if (type == null || type == Message.TYPE.I) DivMessagesInfo.Visible = true;
        if (type == null || type == Message.TYPE.M) DivMessagesMessage.Visible = true;
        if (type == null || type == Message.TYPE.X) DivMessagesArchive.Visible = true;
    }
    /// <summary>
    /// Writes one message as a coloured div holding a bold, medium, black label of "When: Text". It
    /// replaces any earlier content of html.
    /// </summary>
    private static void ShowMessage(Message m, StringBuilder html, ref string bgColor)
    {
        html.Length = 0;
        // Because bgColor is set to #FF0000 after every message, only the first message rendered
        // in a LoadMessages call gets #FF0000, and every later one gets #880000, whatever its
        // kind.
        if (bgColor != "#FF0000")
            html.AppendLine("<div style=\"background-color: #FF0000\">");
        else
            html.AppendLine("<div style=\"background-color: #880000\">");
        // When is turned into text by string concatenation, so its default ToString format is what
        // appears.
        html.AppendLine(HtmlLabelText(m.When + ": " + m.Text,
            AltaVio.Types.Font.Style.BOLD,
            AltaVio.Types.Font.Size.M,
            AltaVio.Types.Color.RGB.BLACK));
        html.AppendLine("</div>");
        bgColor = "#FF0000";
    }

    #endregion

    #region Buttons

    /// <summary>
    /// Shared click handler that tells the buttons apart by reference. A sender matching none of
    /// the six buttons leaves the page as Page_Load left it, with all message divs empty.
    /// </summary>
    protected void ButtonClicked(object sender, EventArgs e)
    {
        if      (sender == ButtonAll     ) LoadMessages(null,           null);
        else if (sender == ButtonAlerts  ) LoadMessages(Message.TYPE.A, null);
        else if (sender == ButtonWarnings) LoadMessages(Message.TYPE.W, null);
        else if (sender == ButtonInfos   ) LoadMessages(Message.TYPE.I, null);
        else if (sender == ButtonMessages) LoadMessages(Message.TYPE.M, null);
        else if (sender == ButtonArchive ) LoadMessages(Message.TYPE.X, null);
    }

    /// <summary>
    /// Sets only the Pressed flag; the button control decides how a pressed state is shown.
    /// </summary>
    private void SetBoolean(UserControls_Button button, bool value)
    {
        button.Pressed = value;
    }

    #endregion

}
