/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Subscription/Subscription.aspx
/// (153_Subscription/src/Panels/Computer/Assistants/Subscription/Subscription.aspx) that its code uses.
/// </summary>
public partial class Panels_Computer_Assistants_Subscription_Subscription
{
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ImageDiv;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ImageDivMobile;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl iconDiv;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SubscriptionSuspended;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl DivContinueToCheckBillingAddress;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl SubscriptionSync;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl BuyNowPart;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl ConfirmFreeTrial;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl showBuyForm;
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl FreeTrialContainer;
    protected global::System.Web.UI.WebControls.Label Debug;
    protected global::System.Web.UI.WebControls.Label InfoTitle;
    protected global::System.Web.UI.WebControls.Label InfoText;
    protected global::System.Web.UI.WebControls.Label LabelSubscriptionSuspended;
    protected global::System.Web.UI.WebControls.TextBox TextboxName;
    protected global::System.Web.UI.WebControls.TextBox TextboxLastName;
    protected global::System.Web.UI.WebControls.TextBox TextboxAddress;
    protected global::System.Web.UI.WebControls.TextBox TextboxPostalCode;
    protected global::System.Web.UI.WebControls.TextBox TextboxLocation;
    protected global::System.Web.UI.WebControls.TextBox TextboxNameBilling;
    protected global::System.Web.UI.WebControls.TextBox TextboxLastNameBilling;
    protected global::System.Web.UI.WebControls.TextBox TextboxAddressBilling;
    protected global::System.Web.UI.WebControls.TextBox TextboxPostalCodeBilling;
    protected global::System.Web.UI.WebControls.TextBox TextboxLocationBilling;
    protected global::System.Web.UI.WebControls.DropDownList DropDownCountry;
    protected global::System.Web.UI.WebControls.DropDownList DropDownCountryBilling;
    protected global::System.Web.UI.WebControls.CheckBox AcceptTerms;
}
