/*
 * Code-behind for a user control that shows one API's access setting as a boolean toggle. On every
 * page load it copies the API name, type and entry name into a label, a CSS class and hidden
 * fields, along with the toggle's current value. Without rights the toggle becomes read-only and a
 * click shows an encoded alert instead.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

    public partial class Panels_Computer_Assistants_Sharing_SharingBoolControl : System.Web.UI.UserControl
    {
        public string EntryName { get; set; }

        public string Type { get; set; }

        public string LinkUrl { get; set; }
        public string LinkText { get; set; }

        public string Api { get; set; }

        /// <summary>
        /// Has no storage of its own; reads and writes go straight through to the nested bool
        /// control.
        /// </summary>
        public bool ApiAccessAllowed
        {
            get
            {
                return this.EntryApiAccessAllowed.BoolValue;
            }
            set
            {
                this.EntryApiAccessAllowed.BoolValue = value;
            }
        }

        public bool Hasrights { get; set; }

        protected void Page_Load(object sender, EventArgs e)
        {
            this.ApiNameLabel.Text = Api;
            // Appends the lowercased API name as an extra class, so an Api of "Foo" adds " foo".
            this.ApiImage.Attributes["class"] = this.ApiImage.Attributes["class"] + " " + Api.ToLower();
            this.HiddenFieldApi.Value = Api;
            this.HiddenFieldType.Value = Type;
            this.HiddenFieldName.Value = EntryName;
            // The bool gives "True" or "False", which is lowercased to "true" or "false".
            this.HiddenFieldValue.Value = this.ApiAccessAllowed.ToString().ToLower();
            if (!this.Hasrights)
            {
                this.EntryApiAccessAllowed.IsReadOnly = true;
                this.EntryApiAccessAllowed.ClientClickScript = "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERR_NOT_ENOUGH_USER_RIGHTS) + "');";
            }
            if (!string.IsNullOrWhiteSpace(LinkUrl))
            {
                this.ApiInfo.Attributes["onclick"] = "window.open('" + LinkUrl + "', '_blank');";
                this.ApiInfo.Attributes["style"] = this.ApiInfo.Attributes["style"] + ";cursor:pointer;";
            }

            // Ссылка для кнопки под контролом
            if (!string.IsNullOrWhiteSpace(LinkText))
            {
                this.LinkButton.Text = LinkText;
                // The button opens LinkUrl, the same address used by the info element above.
                this.LinkButton.ClientClick = "window.open('" + LinkUrl + "', '_blank');";
            }
            else
            {
                this.LinkContainer.Visible = false;
            }
        }
    }
