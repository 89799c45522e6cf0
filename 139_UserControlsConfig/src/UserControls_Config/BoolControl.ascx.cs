/*
 * Wraps a checkbox and a text box behind three properties. Text and Checked pass through to the
 * checkbox, and HiddenInfo passes through to the text box, so the values live in those child
 * controls rather than in fields of this class. Text is run through
 * TranslationHelper.RemBlankLines before it is stored.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using SharedFunctions;

namespace UserControls_Config
{
    public partial class BoolControl : System.Web.UI.UserControl
    {
        #region protected methods

        protected void Page_Load(object sender, EventArgs e)
        {
        }

        #endregion

        #region public getters and setters

        //Text
        public String Text
        {
            get { return CheckBoxHiddenControl.Text; }
            set
            {
                String textCorrect = value;
                textCorrect = TranslationHelper.RemBlankLines(textCorrect);
                CheckBoxHiddenControl.Text = textCorrect;
            }
        }

        //Value
        public Boolean Checked
        {
            get { return this.CheckBoxHiddenControl.Checked; }

            set { this.CheckBoxHiddenControl.Checked = value; }
        }

        /// <summary>
        /// Hidden information
        /// </summary>
        public String HiddenInfo
        {
            get { return this.TextBoxHiddenControl.Text; }

            set { this.TextBoxHiddenControl.Text = value; }
        }

        #endregion
    }
}
