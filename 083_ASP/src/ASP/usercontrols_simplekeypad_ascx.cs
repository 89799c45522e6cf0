/*
 * Builds a numeric keypad in code: a div holding a hidden info div, a password text box, twelve
 * buttons in the order 1 to 9, C, 0, OK, and an invisible server button. The digit and clear
 * buttons act only in the browser through enterKey, which RenderKeyPad writes out after rendering
 * the div. Both OK buttons raise ButtonOkClicked on postback. FrameworkInitialize runs the base
 * first and then BuildControlTree, which assigns members inherited from UserControls_SimpleKeypad
 * so the base type can reach the text box and buttons.
 */
#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    /// usercontrols_simplekeypad_ascx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    public class usercontrols_simplekeypad_ascx : global::UserControls_SimpleKeypad {

        /// <summary>
        /// Whitespace written between neighbouring buttons; the loop below writes a different
        /// literal after the last button.
        /// </summary>
        private const string ButtonSeparator = "\r\n        ";

        public usercontrols_simplekeypad_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/SimpleKeypad.ascx";
        }

        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            BuildControlTree();
        }

        private void BuildControlTree() {
            System.Web.UI.IParserAccessor parser = this;
            parser.AddParsedSubObject(BuildKeyPad());
            // The render delegate takes over child rendering, so RenderKeyPad decides what is
            // written: the keypad div followed by the script.
            SetRenderMethodDelegate(new System.Web.UI.RenderMethod(RenderKeyPad));
        }

        private System.Web.UI.HtmlControls.HtmlGenericControl BuildKeyPad() {
            System.Web.UI.HtmlControls.HtmlGenericControl keyPad = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            // The inherited member is assigned as soon as the div exists, before its ID and
            // children are set.
            KeyPad = keyPad;
            keyPad.ID = "KeyPad";
            keyPad.Attributes["style"] = "position:relative;width:150px;height:230px;";

            // Children are added in markup order, and the literal controls supply the surrounding
            // HTML and its whitespace.
            System.Web.UI.IParserAccessor parser = keyPad;
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            parser.AddParsedSubObject(BuildInnerInfo());
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div style=\"margin-right:5px\">\r\n        "));
            parser.AddParsedSubObject(BuildKeyPadTextBox());
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div style=\"margin-top:5px;width:165px\">\r\n        "));

            Button1 = CreateKeyButton("Button1", "1");
            Button2 = CreateKeyButton("Button2", "2");
            Button3 = CreateKeyButton("Button3", "3");
            Button4 = CreateKeyButton("Button4", "4");
            Button5 = CreateKeyButton("Button5", "5");
            Button6 = CreateKeyButton("Button6", "6");
            Button7 = CreateKeyButton("Button7", "7");
            Button8 = CreateKeyButton("Button8", "8");
            Button9 = CreateKeyButton("Button9", "9");
            ButtonClear = BuildClearButton();
            Button0 = CreateKeyButton("Button0", "0");
            ButtonOk = BuildOkButton();

            // The array order sets the render order, which gives rows 1-2-3, 4-5-6, 7-8-9 and
            // C-0-OK.
            System.Web.UI.Control[] buttons = new System.Web.UI.Control[] {
                Button1, Button2, Button3,
                Button4, Button5, Button6,
                Button7, Button8, Button9,
                ButtonClear, Button0, ButtonOk
            };
            for (int index = 0; index < buttons.Length; index++) {
                parser.AddParsedSubObject(buttons[index]);
                // Indexes 0 to 10 get ButtonSeparator; index 11, the OK button, gets a blank line
                // before the hidden button.
                parser.AddParsedSubObject(new System.Web.UI.LiteralControl(index < buttons.Length - 1 ? ButtonSeparator : "\r\n\r\n        "));
            }

            // Wired to the same ButtonOkClicked handler as the visible OK button and marked with
            // the ButtonOkClass CSS class.
            parser.AddParsedSubObject(BuildHiddenOkButton());
            parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n"));
            return keyPad;
        }

        private System.Web.UI.HtmlControls.HtmlGenericControl BuildInnerInfo() {
            System.Web.UI.HtmlControls.HtmlGenericControl innerInfo = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            DivInnerInfo = innerInfo;
            innerInfo.ID = "DivInnerInfo";
            innerInfo.Attributes["style"] = "display:none";
            return innerInfo;
        }

        private System.Web.UI.WebControls.TextBox BuildKeyPadTextBox() {
            System.Web.UI.WebControls.TextBox textBox = new System.Web.UI.WebControls.TextBox();
            KeyPadTextBox = textBox;
            // The skin is applied before the explicit settings below, so those settings take
            // precedence over skin values.
            textBox.ApplyStyleSheetSkin(this.Page);
            textBox.ID = "KeyPadTextBox";
            textBox.CssClass = "KeyPadTextBoxClass";
            textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.Password;
            textBox.Attributes["style"] = "background-color:black;color:white;width:155px;height:25px;border:0px;text-align:center;font-size:16px";
            return textBox;
        }

        private usercontrols_button_ascx CreateButton(string id, string text) {
            usercontrols_button_ascx button = new usercontrols_button_ascx();
            // The nested user control is initialized against the page before its ID and Text are
            // set.
            button.InitializeAsUserControl(this.Page);
            button.ID = id;
            button.Text = text;
            return button;
        }

        private usercontrols_button_ascx CreateKeyButton(string id, string key) {
            usercontrols_button_ascx button = CreateButton(id, key);
            // For key "5" this gives "enterKey('5');return false;", and the return false stops the
            // postback.
            button.OnClientClick = "enterKey('" + key + "');return false;";
            return button;
        }

        private usercontrols_button_ascx BuildClearButton() {
            usercontrols_button_ascx button = CreateButton("ButtonClear", "C");
            button.Color = "FFFF88";
            button.TextColor = "000000";
            // The 'clear' argument matches enterKey's lower-cased check, which empties the text
            // box instead of appending.
            button.OnClientClick = "enterKey('clear'); return false;";
            return button;
        }

        private usercontrols_button_ascx BuildOkButton() {
            usercontrols_button_ascx button = CreateButton("ButtonOk", "OK");
            button.Color = "88FF88";
            button.TextColor = "000000";
            // Only this button and the hidden button cause server-side handling; the other ten
            // stay client-side.
            button.Click += new System.EventHandler(ButtonOkClicked);
            return button;
        }

        private System.Web.UI.WebControls.Button BuildHiddenOkButton() {
            System.Web.UI.WebControls.Button button = new System.Web.UI.WebControls.Button();
            button.ApplyStyleSheetSkin(this.Page);
            button.CssClass = "ButtonOkClass";
            // With visibility hidden the button is not shown but still takes up layout space and
            // stays in the page.
            button.Attributes["style"] = "visibility: hidden";
            button.Click += new System.EventHandler(ButtonOkClicked);
            return button;
        }

        private void RenderKeyPad(System.Web.UI.HtmlTextWriter writer, System.Web.UI.Control container) {
            // Controls[0] is the KeyPad div, the single child added in BuildControlTree.
            container.Controls[0].RenderControl(writer);
            // ClientID is used because a naming container can make the rendered id differ from
            // "KeyPadTextBox".
            string textBoxId = KeyPadTextBox.ClientID;
            // The emitted enterKey ignores null or empty keys, clears on 'clear' in any case,
            // otherwise appends the key, and then focuses the text box.
            writer.Write("\r\n\r\n<script type=\"text/javascript\">\r\n    \r\n    function enterKey(key) {\r\n\r\n        if (key == null || key == '') return;\r\n        if (key.toLowerCase() == 'clear')\r\n            document.getElementById('");
            writer.Write(textBoxId);
            writer.Write("').value = '';\r\n        else\r\n            document.getElementById('");
            writer.Write(textBoxId);
            writer.Write("').value += key;\r\n\r\n        document.getElementById('");
            writer.Write(textBoxId);
            // The text box also receives focus 500 milliseconds after the script runs.
            writer.Write("').focus();\r\n    }\r\n\r\n    setTimeout('document.getElementById(\\'");
            writer.Write(textBoxId);
            writer.Write("\\').focus();', 500);\r\n</script>\r\n");
        }
    }
}
