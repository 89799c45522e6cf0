namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/RoomAssign.ascx (029_ASP/src/RoomAssign.ascx),
    /// which the common tab names as a type; built here from that markup and served precompiled.
    /// </summary>
    public class usercontrols_roomassign_ascx : global::UserControls_RoomAssign
    {
        public usercontrols_roomassign_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/RoomAssign.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            IParserAccessor parser = this;
            this.HiddenSelectedRoom = new HiddenField { ID = "HiddenSelectedRoom" };
            this.BtnSaveRoom = new Button { ID = "BtnSaveRoom", ClientIDMode = ClientIDMode.Static };
            this.BtnSaveRoom.Attributes["style"] = "display: none";
            this.BtnSaveRoom.Click += this.OnClick;
            this.RoomDropDownList = new ListBox { ID = "RoomDropDownList", CssClass = "roomDropDownList", Width = Unit.Pixel(210), Rows = 1, SelectionMode = ListSelectionMode.Single };
            this.NewRoomTxtBox = new TextBox { ID = "NewRoomTxtBox", CssClass = "NewRoomTxtBox", Width = Unit.Pixel(200), ClientIDMode = ClientIDMode.Static };
            this.AddNewRoom = new HtmlGenericControl("div") { ID = "AddNewRoom" };
            this.AddNewRoom.Attributes["class"] = "addNewRoomDiv";
            this.AddNewRoom.Attributes["style"] = "display: none";
            this.SaveDiv = new HtmlGenericControl("div") { ID = "SaveDiv" };
            this.SaveDiv.Attributes["class"] = "tmi-ok green align-left text-center confirmRoom";
            this.SaveDiv.Attributes["onclick"] = "ClickSave($(this));";
            this.resetDiv = new HtmlGenericControl("div") { ID = "resetDiv" };
            this.resetDiv.Attributes["class"] = "tmi-cancel red align-left text-center cancelNewRoom";
            this.resetDiv.Attributes["onclick"] = "cancelAddNewRoom($(this));";
            this.AddNewRoom.Controls.Add(new LiteralControl("<div style=\"float:left;\" class=\"align-left\">"));
            this.AddNewRoom.Controls.Add(this.NewRoomTxtBox);
            this.AddNewRoom.Controls.Add(new LiteralControl("</div>"));
            this.AddNewRoom.Controls.Add(this.SaveDiv);
            this.AddNewRoom.Controls.Add(this.resetDiv);

            parser.AddParsedSubObject(new LiteralControl("<div class=\"RoomAssignDiv\">"));
            parser.AddParsedSubObject(this.HiddenSelectedRoom);
            parser.AddParsedSubObject(new LiteralControl("<div class=\"saveBtnDiv\">"));
            parser.AddParsedSubObject(this.BtnSaveRoom);
            parser.AddParsedSubObject(new LiteralControl("</div><div class=\"align-right roomSelection\" style=\"float:right;margin-right: 30px;\">"));
            parser.AddParsedSubObject(this.RoomDropDownList);
            parser.AddParsedSubObject(new LiteralControl("</div><div class=\"col-12\">"));
            parser.AddParsedSubObject(this.AddNewRoom);
            parser.AddParsedSubObject(new LiteralControl("</div></div>"));
        }
    }
}
