/*
 * Renders one list entry for a house base node with set, edit, delete, up and down buttons and an
 * optional preview image. Page_Init uses HbNode and the attached event handlers to choose titles
 * and which buttons show, so HbNode, the flags and any subscriptions must be in place before Init.
 * Up and Down either forward to subscribers or change the node's Index text themselves; Delete
 * removes the node's folder. Each of these then posts back through UpdatePanel, which must be set.
 */
using System;
using System.IO;
using System.Web.UI;
using HouseBaseData;

public partial class UserControls_Config_ConfigRowListEntryControl : UserControl
{
    #region Ereignisse

    /// <summary>
    /// Whether SetClicked and EditClicked have subscribers at Init decides whether their buttons
    /// are shown.
    /// </summary>
    public event EventHandler SetClicked;
    public event EventHandler EditClicked;
    public event EventHandler UpClicked;
    public event EventHandler DownClicked;

    #endregion

    #region Eigenschaften

    public int Index
    {
        get;
        set;
    }

    public HBNode HbNode
    {
        get;
        set;
    }

    public bool DisplaySetAsClicked
    {
        get;
        set;
    }

    public bool HideIndex
    {
        get;
        set;
    }

    public bool HideIndexControls
    {
        get;
        set;
    }

    public bool HideSetControl
    {
        get;
        set;
    }

    #endregion

    #region Ereignisbehandlung

    protected void Page_Init(object sender, EventArgs e)
    {
        ConfigRow.Title = HbNode.LocalizedDisplayName;
        ConfigRow.Subtitle = HbNode.EntryName;

        if (HbNode.ExistsText("Index"))
        {
            if (!HideIndex)
            {
                ConfigRow.Subtitle += "<br/>Index: " + HbNode.ReadText("Index", "");
            }
            // Index stays at its previous value when the node has no Index text; a non-numeric
            // text reads as 0.
            Index = HbNode.ReadIntegerText("Index", 0);
        }

        ButtonSet.Visible = SetClicked != null;
        if (ButtonSet.Visible)
        {
            ButtonSet.Pressed = DisplaySetAsClicked;
        }

        ButtonEdit.Visible = EditClicked != null;
        ButtonDelete.Visible = ShowDelete;
        ButtonUp.Visible = !HideIndexControls && HbNode.ExistsText("Index");
        ButtonDown.Visible = !HideIndexControls && HbNode.ExistsText("Index");
        // This overrides the visibility set from SetClicked above, so only HideSetControl decides
        // whether the set button shows.
        ButtonSet.Visible = !HideSetControl;

        // The preview container is floated when shown and hidden otherwise; a refresh speed of 0
        // is set when no preview is shown.
        RefreshImagePreview.Container.Attributes["style"] += ShowPreview ? ";float:left" : ";display:none";
        RefreshImagePreview.Source = Path.Combine(HbNode.HouseBasePath, "Preview.jpg");
        if (!_showPreview)
        {
            RefreshImagePreview.RefreshSpeedInMillis = 0;
        }
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // The client script returns false, so the server-side delete runs only through what the
        // confirm function triggers.
        ButtonDelete.OnClientClick += "altavioConfirm(this, '" 
            + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE) 
            + "'); return false;";
    }

    protected void ButtonEditClicked(object sender, EventArgs e)
    {
        if (EditClicked != null)
        {
            EditClicked(this, e);
        }
    }

    protected void ButtonSetClicked(object sender, EventArgs e)
    {
        if (SetClicked != null)
        {
            SetClicked(this, e);
        }
    }

    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        // Deletes the node's whole folder recursively, including all subfolders.
        if (Directory.Exists(HbNode.HouseBasePath))
        {
            IOAccess.DirectoryDelete(HbNode.HouseBasePath, true);
        }
        // Posting back the assigned update panel lets the surrounding list rebuild without the
        // deleted entry.
        ScriptManager.RegisterStartupScript(this, typeof(string), "manualPostBack", "__doPostBack('" + _updatePanel.ClientID + "', '');", true);
    }

    protected void ButtonDownClicked(object sender, EventArgs e)
    {
        if (DownClicked != null)
        {
            DownClicked(this, e);
        }
        else
        {
            // Without a subscriber the node's own Index text moves by one; a missing or unreadable
            // Index counts as 99, so Down writes 100 and Up writes 98.
            var index = HbNode.ReadIntegerText("Index", 99);
            HbNode.WriteText("Index", (index + 1).ToString());
        }
        ScriptManager.RegisterStartupScript(this, typeof(string), "manualPostBack", "__doPostBack('" + _updatePanel.ClientID + "', '');", true);
    }

    protected void ButtonUpClicked(object sender, EventArgs e)
    {
        if (UpClicked != null)
        {
            UpClicked(this, e);
        }
        else
        {
            var index = HbNode.ReadIntegerText("Index", 99);
            HbNode.WriteText("Index", (index - 1).ToString());
        }
        ScriptManager.RegisterStartupScript(this, typeof(string), "manualPostBack", "__doPostBack('" + _updatePanel.ClientID + "', '');", true);
    }

    #endregion

    private UpdatePanel _updatePanel;
    private bool _showPreview;
    private bool _showDelete;

    public UpdatePanel UpdatePanel
    {
        set
        {
            _updatePanel = value;
        }
        get
        {
            return _updatePanel;
        }
    }

    public bool ShowPreview
    {
        set
        {
            _showPreview = value;
        }
        get
        {
            return _showPreview;
        }
    }

    public bool ShowDelete
    {
        set
        {
            _showDelete = value;
        }
        get
        {
            return _showDelete;
        }
    }
}
