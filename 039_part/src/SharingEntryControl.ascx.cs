/*
 * Renders one sharing entry by showing its title, showing the entry name only when it differs from
 * that title, and adding one child bool control per API with the entry, type, rights flag and that
 * API's access value.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;

public partial class Panels_Computer_Assistants_Sharing_SharingEntryControl : UserControl
{
    public string Title { get; set; }
    public string EntryName { get; set; }
    public string Type { get; set; }
    public List<KeyValuePair<string, bool>> Apis { get; set; }
    public bool Hasrights { get; set; }

    protected void Page_Load(object sender, EventArgs e)
    {
        DescriptionLabel.Text = Title;
        // Underscores count as spaces, so Title "living room" against EntryName "Living_Room"
        // hides the name; visibility:hidden still keeps its layout space.
        if (Title.Equals(EntryName, StringComparison.CurrentCultureIgnoreCase) || Title.Equals(EntryName.Replace("_", " "), StringComparison.CurrentCultureIgnoreCase))
        {
            entryNameDiv.Style.Value = "visibility:hidden";
        }
        else
        {
            EntryNameLabel.Text = EntryName;
        }
        foreach (var item in Apis)
        {
            var sharingBoolControl = (Panels_Computer_Assistants_Sharing_SharingBoolControl)LoadControl("SharingBoolControl.ascx");
            sharingBoolControl.Api = item.Key;
            sharingBoolControl.Hasrights = Hasrights;
            sharingBoolControl.EntryName = EntryName;
            sharingBoolControl.Type = Type;
            // Only the exact key "Alexa" gets a link; every other API gets an empty string.
            sharingBoolControl.LinkUrl =  item.Key.Equals("Alexa") ? "https://alexa.amazon.de/spa/index.html#appliances" : "";
            sharingBoolControl.ApiAccessAllowed = item.Value;
            ApiShareBoolPlaceHolder.Controls.Add(sharingBoolControl);
        }
    }
}
