/*
 * Runs a subscription page that shows one of several panels (suspended account, synced
 * installation, or buy form with optional free trial) and queues support messages for each user
 * action. Page_Load styles the info area from the "Configuration" or "Assistant" query value and
 * saves that choice in Session["SubscribePage"] as "Type|Name". It then picks the panel from
 * CloudDataStoreHelper checks keyed by the user id and Session["HouseBaseGuid"]. On the first
 * request it also pre-fills address boxes. The click handlers run after Page_Load;
 * ConfirmSubscription_OnClick and ButtonOkFreeTrial_OnClick call RedirectBack, which turns the
 * saved "Type|Name" back into the URL of the originating page.
 */
using System;
using System.Linq;
using System.Text.RegularExpressions;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Controls.Messaging;
using Microsoft.AspNet.Identity;
using Enum = HouseBaseData.Enum;

public partial class Panels_Computer_Assistants_Subscription_Subscription : Visi2PageBase, IRequiresSessionState
{
    /// <summary>
    /// Put in front of every queued support message, joined to the rest of the text by a pipe, in
    /// all four mail-sending handlers.
    /// </summary>
    public string Email = "mail@vendor.example";
    /// <summary>
    /// Only assigned on a first (non-postback) request in the normal branch, so on postbacks this
    /// property stays null for the new page instance.
    /// </summary>
    public HBRoot Root { get; set; }
    /// <summary>
    /// Runs before any click handler in the Web Forms lifecycle, so the panel visibility chosen
    /// here reflects the stored state before the handler's own store call.
    /// </summary>
    protected void Page_Load(object sender, EventArgs e)
    {
        // Both panels are hidden at the start of each request; ConfirmFreeTrial is only turned on
        // by FreeTrial_OnClick later in the same request, and SubscriptionSync only by the sync
        // branch below.
        this.ConfirmFreeTrial.Visible = false;
        this.SubscriptionSync.Visible = false;
        var user = User.Identity.GetUserId();
        // The script is only registered when the page hosts a ScriptManager; without one, the
        // reference is silently skipped.
        var scriptManager = ScriptManager.GetCurrent(Page);
        if (scriptManager != null)
        {
            scriptManager.Scripts.Add(new ScriptReference(Page.ResolveUrl("~/scripts/Vague.js?rev16382")));
        }

        // Configuration takes precedence: the Assistant query value is only read when
        // Configuration is missing or whitespace.
        if (!string.IsNullOrWhiteSpace(Request.QueryString["Configuration"]))
        {
            var configuration = Request.QueryString["Configuration"];
            // Enum.Parse with ignoreCase true accepts "script" as Script; a name that matches no
            // member throws ArgumentException, and a numeric string parses even if no member has
            // that value.
            var config = (Enum.Configuration)System.Enum.Parse(typeof(Enum.Configuration), configuration, true);
            if (config != Enum.Configuration.Unknown)
            {
                LoadConfiguration(config);
                // ToString("G") writes the member name, so for example Script stores
                // "Configuration|Script", which RedirectBack later splits on the pipe and matches
                // case-insensitively.
                Session["SubscribePage"] = "Configuration|" + config.ToString("G");
            }
        }
        else if (!string.IsNullOrWhiteSpace(Request.QueryString["Assistant"]))
        {
            // Same parse-and-store pattern as the Configuration branch, but with the "Assistants"
            // prefix, which RedirectBack uses to choose its URL table.
            var assistant = Request.QueryString["Assistant"];
            var assistantItem = (Enum.Assistants)System.Enum.Parse(typeof(Enum.Assistants), assistant, true);
            if (assistantItem != Enum.Assistants.Unknown)
            {
                LoadAssistant(assistantItem);
                Session["SubscribePage"] = "Assistants|" + assistantItem.ToString("G");;
            }
        }

        // A missing session key becomes the empty string, and that value is what every
        // CloudDataStoreHelper call on this page receives.
        var houseBaseGuid = Session["HouseBaseGuid"] != null ? Session["HouseBaseGuid"].ToString() : "";
        var isSuspendend = CloudDataStoreHelper.IsSubscriptionBlocked(user, houseBaseGuid);
        // Suspended takes priority: when blocked, the sync and buy checks below never run and only
        // the suspended panel is shown.
        if (isSuspendend)
        {
            // Billing boxes are filled from the stored address only on the first request, so
            // values the user typed survive the postback to ChangeBillingAddressBtn_OnClick.
            if (!IsPostBack)
            {
                var existing = CloudDataStoreHelper.GetHouseBaseSubscriptionAddress(user, houseBaseGuid);
                TextboxNameBilling.Text = existing.Name;
                TextboxLastNameBilling.Text = existing.LastName;
                TextboxAddressBilling.Text = existing.Address;
                TextboxPostalCodeBilling.Text = existing.PostalCode;
                TextboxLocationBilling.Text = existing.Location;
            }
            SubscriptionSuspended.Visible = true;
            BuyNowPart.Visible = false;
            showBuyForm.Visible = false;
            FreeTrialContainer.Visible = false;
            SubscriptionSync.Visible = false;

        }
        else
        {
            // Address pre-fill happens only on the first request so a postback does not overwrite
            // what the user entered in the buy form.
            if (!IsPostBack)
            {
                Root = new HBRoot();
                var location = Root.Location;
                // Looks for four digits ending at a word boundary, optional whitespace, then a
                // word of at least three characters. For "Main Street 5 8000 Zurich" the match is
                // "8000 Zurich".
                var regex = new Regex(@"\d{4}\b\s*\w{3,}");
                var match = regex.Match(location);
                if (match.Success)
                {
                    var zipCity = match.Value;
                    // Splitting on a single space yields exactly two parts only when one space
                    // separates code and place; "8000  Zurich" (two spaces) gives three parts and
                    // leaves all boxes empty.
                    var zipCityArr = zipCity.Split(' ');
                    if (zipCityArr.Length == 2)
                    {
                        TextboxPostalCode.Text = zipCityArr[0];
                        TextboxLocation.Text = zipCityArr[1];
                        // The address is everything before the first occurrence of the match. In
                        // the example above, it is "Main Street 5 " with its trailing space kept.
                        TextboxAddress.Text = location.Substring(0, location.IndexOf(zipCity, StringComparison.Ordinal));
                    }
                }
                else if(location.Contains(Environment.NewLine))
                {
                    // Fallback for multi-line locations with no postal-code match: the first
                    // non-empty line is the street. The second line is split on a space into
                    // postal code and place; only its first two parts are used.
                    var addrBlocks = location.Split(new []{Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries);
                    TextboxAddress.Text = addrBlocks[0];
                    if (addrBlocks.Length >= 2)
                    {
                        var zipCity = addrBlocks[1].Split(' ');
                        TextboxPostalCode.Text = zipCity[0];
                        if (zipCity.Length > 1)
                        {
                            TextboxLocation.Text = zipCity[1];
                        }
                    }
                }
                else
                {
                    // Single-line location without a recognisable postal code: the whole text goes
                    // into the address box and the postal code comes from Root.LocCode instead.
                    TextboxAddress.Text = location;
                    TextboxPostalCode.Text = Root.LocCode;
                }
            }

            // Sync is only checked when the subscription is not blocked. A synced installation
            // sees just the sync panel, with no buy form or trial offer.
            var isSync = CloudDataStoreHelper.IsSyncHouseBase(user, houseBaseGuid);
            if (isSync)
            {
                this.FreeTrialContainer.Visible = false;
                this.showBuyForm.Visible = false;
                SubscriptionSuspended.Visible = false;
                BuyNowPart.Visible = false;
                SubscriptionSync.Visible = true;
            }
            else
            {
                SubscriptionSync.Visible = false;
                SubscriptionSuspended.Visible = false;
                BuyNowPart.Visible = true;
                showBuyForm.Visible = true;
                // The free-trial box is offered only while the store reports the trial as unused
                // for this user and installation.
                this.FreeTrialContainer.Visible = !CloudDataStoreHelper.HasUsedFreeTrial(user, houseBaseGuid);
            }
        }
    }

    /// <summary>
    /// Adds a CSS class to both image containers and sets the info title and text from resources.
    /// The switch has no default, so Configuration values without a case (for example Devices or
    /// Room) leave the panel as rendered by markup.
    /// </summary>
    private void LoadConfiguration(Enum.Configuration configuration)
    {
        switch (configuration)
        {
            case Enum.Configuration.System:
                // The leading space keeps the new class separate from whatever class the markup
                // already set on the container.
                this.ImageDiv.Attributes["class"] += (" system");
                this.ImageDivMobile.Attributes["class"] += (" system");
                this.iconDiv.Attributes["class"] += "";

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_SYSTEM;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_SYSTEM;
                break;
            case Enum.Configuration.Script:
                this.ImageDiv.Attributes["class"] += (" script");
                this.ImageDivMobile.Attributes["class"] += (" script");
                this.iconDiv.Attributes["class"] += "";

                this.InfoTitle.Text = Resources.Resource.CONFIG_USER_RIGHT_SHOW_CONFIGURATION_DIRECT_SCRIPT;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_DIRECT_SCRIPT;
                break;
            case Enum.Configuration.Interfaces:
                this.ImageDiv.Attributes["class"] += (" interfaces");
                this.ImageDivMobile.Attributes["class"] += (" interfaces");
                this.iconDiv.Attributes["class"] += "";

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_INTERFACES;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_INTERFACES;
                break;
            case Enum.Configuration.Documentation:
                this.ImageDiv.Attributes["class"] += (" documentation");
                this.ImageDivMobile.Attributes["class"] += (" documentation");
                this.iconDiv.Attributes["class"] += "";

                this.InfoTitle.Text = Resources.Resource.CONFIG_DOCUMENTATION;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_DOCUMENTATION;
                break;
            case Enum.Configuration.Memo:
                this.ImageDiv.Attributes["class"] += (" memo");
                this.ImageDivMobile.Attributes["class"] += (" memo");
                this.iconDiv.Attributes["class"] += "";

                this.InfoTitle.Text = Resources.Resource.CONFIG_MEMO;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_MEMO;
                break;
            case Enum.Configuration.Process:
                this.ImageDiv.Attributes["class"] += (" process");
                this.ImageDivMobile.Attributes["class"] += (" process");
                this.iconDiv.Attributes["class"] += "";

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_PROCESSES;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_PROCESSES;
                break;
            case Enum.Configuration.ControlLoop:
                this.ImageDiv.Attributes["class"] += (" controlLoop");
                this.ImageDivMobile.Attributes["class"] += (" controlLoop");
                this.iconDiv.Attributes["class"] += "";

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_CONTROL_LOOPS;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_CONTROL_LOOPS;
                break;
            case Enum.Configuration.Messaging:
                this.ImageDiv.Attributes["class"] += (" messaging");
                this.ImageDivMobile.Attributes["class"] += (" messaging");
                this.iconDiv.Attributes["class"] += "";

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_MESSAGE_SYSTEM;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_MESSAGING;
                break;
            case Enum.Configuration.UserRights:
                this.ImageDiv.Attributes["class"] += (" userRights");
                this.ImageDivMobile.Attributes["class"] += (" userRights");
                this.iconDiv.Attributes["class"] += ("tmi-lock-9");

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_USER_RIGHTS;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_USER_RIGHTS;
                break;
            case Enum.Configuration.Functions:
                this.ImageDiv.Attributes["class"] += (" functions");
                this.ImageDivMobile.Attributes["class"] += (" functions");
                this.iconDiv.Attributes["class"] += "";

                this.InfoTitle.Text = Resources.Resource.FUNCTIONS;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_FUNCTIONS;
                break;
            case Enum.Configuration.Lists:
                this.ImageDiv.Attributes["class"] += (" lists");
                this.ImageDivMobile.Attributes["class"] += (" lists");
                this.iconDiv.Attributes["class"] += "";

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_LISTS_AND_DOCUMENTS;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_LSISTS;
                break;
        }
    }

    /// <summary>
    /// Same role as LoadConfiguration for assistants. The mobile container sometimes gets a
    /// different class from the desktop one, and Security has no case here even though RedirectBack
    /// knows its URL.
    /// </summary>
    private void LoadAssistant(Enum.Assistants assistant)
    {
        switch (assistant)
        {
            case Enum.Assistants.Timeswitch:
                this.ImageDiv.Attributes["class"] += (" timeswitch");
                this.ImageDivMobile.Attributes["class"] += (" timeswitchMobile");
                this.iconDiv.Attributes["class"] += ("tmi-clock");

                this.InfoTitle.Text = Resources.Resource.CONFIG_TIMESWITCH;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_TIMESWITCH;
                break;

            case Enum.Assistants.Sunswitch:
                this.ImageDiv.Attributes["class"] += (" sunswitch");
                this.ImageDivMobile.Attributes["class"] += (" sunswitchMobile");
                this.iconDiv.Attributes["class"] += ("tmi-sun");

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_SUNSWITCH;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_SUNSWITCH;
                break;

            case Enum.Assistants.Status:
                this.ImageDiv.Attributes["class"] += ( " status");
                this.ImageDivMobile.Attributes["class"] += (" status");
                this.iconDiv.Attributes["class"] += ("tmi-user");

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_HOUSESTATE;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_STATUS;
                break;

            case Enum.Assistants.Alarmclock:
                // Unlike Timeswitch and Sunswitch, this case and several below also add
                // imageLeftTop to the desktop container along with the assistant's own class.
                this.ImageDiv.Attributes["class"] += (" imageLeftTop wakeup");
                this.ImageDivMobile.Attributes["class"] += (" wakeupMobile");
                this.iconDiv.Attributes["class"] += ("tmi-alarm-clock");

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_ALARMCLOCK;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_ALARMCLOCK;
                break;

            case Enum.Assistants.Group:
                this.ImageDiv.Attributes["class"] += (" imageLeftTop groups");
                this.ImageDivMobile.Attributes["class"] += (" groups");
                this.iconDiv.Attributes["class"] += (" tmi-display-landscape");

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_GROUP;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_GROUP;
                break;

            case Enum.Assistants.Scene:
                this.ImageDiv.Attributes["class"] += (" imageLeftTop scenes");
                this.ImageDivMobile.Attributes["class"] += (" scenesMobile");
                this.iconDiv.Attributes["class"] += (" tmi-scene");

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_SCENES;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_SCNES;
                break;

            case Enum.Assistants.AttendSim:
                this.ImageDiv.Attributes["class"] += (" imageLeftTop attendsim");
                this.ImageDivMobile.Attributes["class"] += (" attendsimMobile");
                this.iconDiv.Attributes["class"] += ("tmi-house-out");

                // The resource title has every "|" and "-" stripped before display; the Address
                // case below strips only "-".
                var simT = Resources.Resource.TAB_ASSISTANT_SUB_PRESENCE_SIMULATION;
                this.InfoTitle.Text = simT.Replace("|", "").Replace("-", "");
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_ATTENDSIM;
                break;

            case Enum.Assistants.Calendar:
                this.ImageDiv.Attributes["class"] += (" imageLeftTop calendar");
                this.ImageDivMobile.Attributes["class"] += (" calendar");
                this.iconDiv.Attributes["class"] += ("tmi-calendar");

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_CALENDER;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_CALENDAR;
                break;

            case Enum.Assistants.Recording:
                this.ImageDiv.Attributes["class"] += ("  recordings");
                this.ImageDivMobile.Attributes["class"] += (" recordings");
                this.iconDiv.Attributes["class"] += ("tmi-linewatch");

                this.InfoTitle.Text = Resources.Resource.CONFIG_RECORDINGS;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_RECORDINGS;
                break;

            case Enum.Assistants.Persons:
                this.ImageDiv.Attributes["class"] += ("  persons");
                this.ImageDivMobile.Attributes["class"] += (" persons");
                this.iconDiv.Attributes["class"] += ("tmi-fingerprint");

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_PERSONS_KEYS;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_PERSONS;
                break;

            case Enum.Assistants.Alarmzone:
                this.ImageDiv.Attributes["class"] += (" imageLeftTop alarm");
                this.ImageDivMobile.Attributes["class"] += (" alarm");
                this.iconDiv.Attributes["class"] += ("tmi-bell");

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_ALARM_ZONES;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_ALARMZONE;
                break;

            case Enum.Assistants.Address:
                this.ImageDiv.Attributes["class"] += (" imageLeftTop address");
                this.ImageDivMobile.Attributes["class"] += (" address");
                this.iconDiv.Attributes["class"] += ("tmi-book");

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_ADDRESSLIST.Replace("-", "");
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_ADDRESS;
                break;

            case Enum.Assistants.Statistics:
                this.ImageDiv.Attributes["class"] += (" imageLeftTop statistics");
                this.ImageDivMobile.Attributes["class"] += (" statistics");
                this.iconDiv.Attributes["class"] += ("tmi-chart-1");

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_STASTISTICS;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_STASTISTICS;
                break;

            case Enum.Assistants.Message:
                this.ImageDiv.Attributes["class"] += (" imageLeftTop message");
                this.ImageDivMobile.Attributes["class"] += (" message");
                this.iconDiv.Attributes["class"] += ("tmi-envelope-open");

                this.InfoTitle.Text = Resources.Resource.TAB_ASSISTANT_SUB_MESSAGES;
                this.InfoText.Text = Resources.Resource.SUBSCRIPTION_DESC_MESSAGE;
                break;
            
        }
    }

    /// <summary>
    /// Server-side check for the terms checkbox; its result feeds Page.IsValid, which
    /// ConfirmSubscription_OnClick tests before doing anything.
    /// </summary>
    protected void CheckBoxRequired_ServerValidate(object sender, ServerValidateEventArgs e)
    {
        e.IsValid = AcceptTerms.Checked;
    }

    /// <summary>
    /// The support message is queued only when UseFreeTrial reports success. The panel switch to
    /// the confirmation view happens either way, so a refused trial still shows ConfirmFreeTrial.
    /// </summary>
    protected void FreeTrial_OnClick(object sender, EventArgs e)
    {
        var houseBaseGuid = Session["HouseBaseGuid"] != null ? Session["HouseBaseGuid"].ToString() : "";
        if (CloudDataStoreHelper.UseFreeTrial(User.Identity.GetUserId(), houseBaseGuid))
        {
            var mail = new HBMessageingMail();
            // The queue key is followed by one string: the Email field and the text after it,
            // joined by a pipe; the user name and id appear in the body along with the
            // installation guid.
            mail.OutgoingQueue.WriteText("mailToSupportFreeTrial", Email + "|" + User.Identity.GetUserName() + " Abo Trial gestartet " +
                                                         Environment.NewLine +
                                                         " Der User :" + User.Identity.GetUserName() + " [" + User.Identity.GetUserId() + "] hat Free Trial 90 Tage angefangen (Anlage: " +houseBaseGuid+")", false);
        }
        this.BuyNowPart.Visible = false;
        this.SubscriptionSuspended.Visible = false;
        this.showBuyForm.Visible = false;
        this.FreeTrialContainer.Visible = false;
        // From this confirmation view the user continues with ButtonOkFreeTrial_OnClick, which
        // sends them back to the originating page.
        this.ConfirmFreeTrial.Visible = true;
    }

    /// <summary>
    /// Reads the stored billing address and builds the new one from the billing boxes. Both are
    /// sent to support in one queued message; this handler makes no store call, so the stored
    /// address is unchanged.
    /// </summary>
    protected void ChangeBillingAddressBtn_OnClick(object sender, EventArgs e)
    {
        var houseBaseGuid = Session["HouseBaseGuid"] != null ? Session["HouseBaseGuid"].ToString() : "";
        // The old address is fetched fresh here rather than taken from the boxes, because the
        // boxes may already hold the user's edits.
        var existing = CloudDataStoreHelper.GetHouseBaseSubscriptionAddress(User.Identity.GetUserId(), houseBaseGuid);
        var newAddress = new CloudDataStoreHelper.SubscriptionAddress()
        {
            Address = TextboxAddressBilling.Text,
            Name = TextboxNameBilling.Text,
            LastName = TextboxLastNameBilling.Text,
            PostalCode = TextboxPostalCodeBilling.Text,
            Location = TextboxLocationBilling.Text,
            Country = DropDownCountryBilling.SelectedValue
        };
        
        var mail = new HBMessageingMail();
        // Both addresses are concatenated into the text through their ToString, separated by a
        // line of equals signs, so the message content depends on how SubscriptionAddress formats
        // itself.
        mail.OutgoingQueue.WriteText("mailToSupportCngAddr", Email + "|" + User.Identity.GetUserName() + " Abo Rechnungsadresse angepasst " +
                                                     Environment.NewLine +
                                                     " Der User :" + User.Identity.GetUserName() + " [" + User.Identity.GetUserId() + "] hat seine Rechnungsadresse angepasst (Anlage: " +houseBaseGuid+")"+
                                                     Environment.NewLine+"Alte RechnungsAdresse:"+ Environment.NewLine+existing+
                                                     Environment.NewLine+"===================="+ Environment.NewLine+"Neue RechnungsAdresse:"+ Environment.NewLine+newAddress, false);



        // Hides the continue section, clears the info text and replaces the suspended label with a
        // follow-up notice, leaving the suspended panel visible as the user's only feedback.
        this.DivContinueToCheckBillingAddress.Visible = false;
        this.InfoText.Text = string.Empty;
        LabelSubscriptionSuspended.Text = Resources.Resource.SUBSCRIPTION_WE_WILL_GET_IN_TOUCH;
    }

    /// <summary>
    /// Runs only when all validators, including the terms checkbox, pass. The steps are: queue a
    /// support message, record the subscription, then send the user back to the originating page.
    /// </summary>
    protected void ConfirmSubscription_OnClick(object sender, EventArgs e)
    {
        if (Page.IsValid)
        {
            var houseBaseGuid = Session["HouseBaseGuid"] != null ? Session["HouseBaseGuid"].ToString() : "";
            var address = new CloudDataStoreHelper.SubscriptionAddress()
            {
                Address = TextboxAddress.Text,
                Name = TextboxName.Text,
                LastName = TextboxLastName.Text,
                PostalCode = TextboxPostalCode.Text,
                Location = TextboxLocation.Text,
                Country = DropDownCountry.SelectedValue
            };

            var mail = new HBMessageingMail();
            // The message is queued before UserSubscribe runs, so a support message exists even if
            // the store call then throws.
            mail.OutgoingQueue.WriteText("mailToSupportAbo", Email + "|" + User.Identity.GetUserName() + " Abo gestartet" +
                                                             Environment.NewLine +
                                                             "Der User :" + User.Identity.GetUserName() + " [" + User.Identity.GetUserId() + "] hat ein Abo abgeschlossen (Anlage: " + houseBaseGuid + ") " +
                                                             Environment.NewLine +
                                                             "RechnungsAdresse:" + Environment.NewLine + address, false);

            // Persists the subscription with the buy-form address for this user and installation,
            // keyed by the same session guid used elsewhere on the page.
            CloudDataStoreHelper.UserSubscribe(User.Identity.GetUserId(), houseBaseGuid, address);
            // Response.Redirect(string) ends the response when a URL is found. The return only
            // matters when RedirectBack finds no target, in which case the page re-renders with
            // the panels Page_Load chose before subscribing.
            RedirectBack();
            return;
        }
        // Reached only when validation fails, and shows the validity flag and the postal code in
        // the Debug label.
        Debug.Text = "page valid: " + Page.IsValid + " plz: " + TextboxPostalCode.Text;
    }

    /// <summary>
    /// Rebuilds the originating page's URL from Session["SubscribePage"] ("Type|Name"). Nothing
    /// happens when the value is missing, has no pipe, or names an item with no URL. Because the
    /// session value outlives the request, a visit without a query string reuses the last stored
    /// one.
    /// </summary>
    private void RedirectBack()
    {
        var pageData = Session["SubscribePage"] != null ? Session["SubscribePage"].ToString() : "";
        if (!string.IsNullOrWhiteSpace(pageData))
        {
            var data = pageData.Split('|');
            // A value with no pipe yields a single element and is ignored; extra pipe-separated
            // parts beyond the second are not read.
            if (data.Length > 1)
            {
                var url = string.Empty;
                var type = data[0];
                var item = data[1];
                // Any type other than "Assistants", compared case-insensitively, goes to the
                // Configuration URL table in the else branch.
                var isAssitants = type.Equals("Assistants", StringComparison.CurrentCultureIgnoreCase);
                if (isAssitants)
                {
                    // Assistant URLs share this template with a {URL} placeholder and
                    // Standalone=false. For "Assistants|Scene" the result is the application root
                    // followed by Panels/Computer/Assistants/Scenes/Scenes.aspx?Standalone=false.
                    url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/{URL}?Standalone=false";
                    if (item.Equals(Enum.Assistants.Status.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Status/Status.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.Group.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Groups/Groups.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.Timeswitch.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "TimeSwitch/TimeSwitch.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.Sunswitch.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "SunSwitch/Sunswitch.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.Alarmclock.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "WakeUp/WakeUp.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.Calendar.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Calendar/ConfigCalendars.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.Scene.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Scenes/Scenes.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.AttendSim.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "AttendSim/AttendSim.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.Recording.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "LogAndRecord/Records.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.Persons.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "IdentityManagement/Identities.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.Alarmzone.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Alarm/ConfigAlarms.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.Address.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Messageing/Messageing.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.Statistics.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Statistics/Statistics.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.Message.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        // The relative "../" resolves against the Assistants folder, pointing one
                        // level up to Panels/Computer/Messageing.
                        url = url.Replace("{URL}", "../Messageing/Messaging.aspx");
                    }
                    else if (item.Equals(Enum.Assistants.Security.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = url.Replace("{URL}", "Security/SetSecurity.aspx");
                    }
                }
                else
                {
                    // Configuration URLs are built directly without the placeholder or the
                    // Standalone parameter. An unmatched item leaves url empty.
                    if (item.Equals(Enum.Configuration.System.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/System/System.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Script.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/FunctionWizards/NewAssistant.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Interfaces.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/Interface/Interfaces.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Devices.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/Devices/Devices.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Documentation.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/Documentation/Documentation.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Memo.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/Memo/Memo.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Room.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/Rooms/Rooms.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Process.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/SetProcess/Processes.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Processor.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/computer/Assistants/Processors/Processors.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Messaging.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/Messageing/MessagePrg.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Terminal.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/PanelData/PanelConfig.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Functions.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/Functions/Functions.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.DeviceControl.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/DeviceControl/DeviceControls.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.MediaMixers.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Media/Config/MediaMixers.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.BusAddresses.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/Diagnosis/BusAddresses.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Lists.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/Lists/ListMain.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.ImportExport.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/ImportExport/ImportExport.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Telephone.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/Telephony/ShowPBXManager.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.ProcessControl.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/ProcessControl/ProcessControl.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.UserRights.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/Security/ConfigUserLevels.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Cloud.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/Cloud/ConfigCloud.aspx";
                    }
                    else if (item.Equals(Enum.Configuration.Browser.ToString("G"), StringComparison.CurrentCultureIgnoreCase))
                    {
                        url = Page.ResolveUrl("~") + "Panels/Computer/Assistants/HouseBaseBrowser/HBBrowser_MainFrame.aspx";
                    }
                }
                // Blocks both failure cases: an empty url from an unmatched Configuration item,
                // and a template still holding {URL} from an unmatched assistant.
                if (!string.IsNullOrWhiteSpace(url) && !url.Contains("{URL}"))
                {
                    Response.Redirect(url);
                }
            }
        }
    }

    /// <summary>
    /// Only navigates back; the free trial itself was already recorded by FreeTrial_OnClick in an
    /// earlier postback.
    /// </summary>
    protected void ButtonOkFreeTrial_OnClick(object sender, EventArgs e)
    {
        RedirectBack();
    }

    /// <summary>
    /// Only queues a support message asking to confirm the synced installation. Nothing is stored
    /// and no panel changes, so the user keeps seeing the sync panel.
    /// </summary>
    protected void RequestSyncAccess_OnClick(object sender, EventArgs e)
    {
        var houseBaseGuid = Session["HouseBaseGuid"] != null ? Session["HouseBaseGuid"].ToString() : "";
        var mail = new HBMessageingMail();
        // Here the text after the Email field's pipe begins with a product name and the user name,
        // and the body carries the installation guid taken from the session.
        mail.OutgoingQueue.WriteText("mailToSupportSyncAbo", Email + "|Infinity Pro Abo überprüfen User: " + User.Identity.GetUserName() +
                                                             Environment.NewLine +
                                                             "Der User :" + User.Identity.GetUserName() + " [" + User.Identity.GetUserId() + "] möchte seine gesyncte Anlage bestätigen lassen (Anlage: " + houseBaseGuid + ") " +
                                                             Environment.NewLine, false);
    }
}
