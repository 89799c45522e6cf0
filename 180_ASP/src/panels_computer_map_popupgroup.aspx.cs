/*
 * Handles the group-creation popup: CustomValidation checks the typed name, and ButtonOkClicked
 * parses shape indexes from a hidden field into four nested lists, serializes each one, appends a
 * new group holding them to the groups from the user manager and writes the whole set back. On
 * success a client script adds the name to the parent window's group list and closes the popup;
 * otherwise the popup stays open so the validator message can show.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Security.Cryptography;
using System.Collections.Generic;

public partial class Panels_Computer_Map_PopUpGroup : PanelsBase
{
    // on click on Ok Button
    protected void ButtonOkClicked(object sender, EventArgs e)
    {
        // name of the group
        string groupName = TextBoxGroupName.Text;
        UshortManager userManager = new UshortManager();

        // retrieve the hidden field containing the indexes of the shapes separated by id
        string[] shapesIndexesArrays = HiddenFieldData.Value.Split(';');

        // The value is expected to end with ';', so the split leaves an empty last entry that is
        // dropped here; "4,7;2;" becomes ["4,7","2"], and an empty field gives no entries.
        Array.Resize(ref shapesIndexesArrays, shapesIndexesArrays.Length - 1);
        // create our 4 arrays
        List<List<int>> indexes0 = new List<List<int>>();
        List<List<int>> indexes1 = new List<List<int>>();
        List<List<int>> indexes2 = new List<List<int>>();
        List<List<int>> indexes3 = new List<List<int>>();

        // fill up the 4 arrays    
        for (int i = 0; i < shapesIndexesArrays.Length; i++)
        {
            string[] shapesIndexes = shapesIndexesArrays[i].Split(',');
            List<int> list0 = new List<int>();
            List<int> list1 = new List<int>();
            List<int> list2 = new List<int>();
            List<int> list3 = new List<int>();
            for (int j = 0; j < shapesIndexes.Length; j++)
            {
                // Int32.Parse throws on an empty or non-numeric entry, such as the middle of
                // "1,,2"; negative values are not stored.
                int indexShape = Int32.Parse(shapesIndexes[j]);
                if (indexShape > -1)
                {
                    switch (i)
                    {
                        case 0:
                            list0.Add(indexShape);
                            break;
                        case 1:
                            list1.Add(indexShape);
                            break;
                        case 2:
                            list2.Add(indexShape);
                            break;
                        case 3:
                            list3.Add(indexShape);
                            break;
                    }
                }
            }

            indexes0.Add(list0);
            indexes1.Add(list1);
            indexes2.Add(list2);
            indexes3.Add(list3);
        }
        // Parsing runs before this check, so a malformed hidden field throws even when the name is
        // invalid.
        if (Page.IsValid && !String.IsNullOrEmpty(groupName))
        {
            // serialize the lists
            string json0 = Json.Serialize(indexes0);
            string json1 = Json.Serialize(indexes1);
            string json2 = Json.Serialize(indexes2);
            string json3 = Json.Serialize(indexes3);

            // insert the new group into the database
            User.GroupInfo[] groups = userManager.GetGroups();
            Array.Resize(ref groups, groups.Length + 1);
            groups[groups.Length - 1] = new User.GroupInfo { name = groupName, connectors0 = json0, connectors1 = json1, connectors2 = json2, connectors3 = json3 };
            userManager.SetGroups(groups);

            // refresh the parent window
            string encodedGroupName = HttpUtility.JavaScriptStringEncode(HttpUtility.HtmlEncode(groupName));
            Common.RegisterClientScriptBlock("close",
                        "<script type=\"text/javascript\"> top.$('#groupList').append(\"<option value='" + encodedGroupName + "' >" + encodedGroupName +
                        "</option>\"); top.$('#groupList').trigger('change'); window.close(); </script>");
        }
        else
        {
            Common.RegisterClientScriptBlock("close", "");
        }
    }

    // on validation of textbox empty
    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        // Accepted names are 6 to 49 characters after trimming, so "  abcd  " trims to 4 and fails
        // the second check; ButtonOkClicked still stores the untrimmed text.
        string txt = TextBoxGroupName.Text.Trim();
        if (txt.Length == 0)
        {
            cusCustom.ErrorMessage = GetGlobalResourceObject("Resource", "POPUP_GROUP_NAME_NULL").ToString();
            e.IsValid = false;
        }
        else if (txt.Length <= 5)
        {
            cusCustom.ErrorMessage = GetGlobalResourceObject("Resource", "POPUP_GROUP_NAME_LESS_THAN_5").ToString();
            e.IsValid = false;
        }
        else if (txt.Length >= 50)
        {
            cusCustom.ErrorMessage = GetGlobalResourceObject("Resource", "POPUP_GROUP_NAME_MORE_THAN_50").ToString();
            e.IsValid = false;
        }
        else
        {
            e.IsValid = true;
        }
    }
}
