using System;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_IdentityManagement_CategoryAndAttributeControl : System.Web.UI.UserControl
{
    protected void Page_Load(object sender, EventArgs e)
    {
        // An empty Category is added on every load, before any AddCategory call from the page.
        Category selectedCategory = new Category();
        AttributeTab.AddCategory(selectedCategory);
    }

    public void AddCategory(Category category)
    {
        AttributeTab.AddCategory(category);
    }

    public void SetSelectedValue(Category category)
    {
        // Get the currently selected value of the CategoryDropdown.
        string currentSelectedValue = CategoryDropdown.SelectedValue;

        // Check if items are in the dropdown before modifying
        if (CategoryDropdown.Items.Count > 0)
        {
            // Modify the description of the item with the current selected value.
            var selectedListItem = CategoryDropdown.Items.FindByValue(currentSelectedValue);

            // A selected value with no matching item leaves the list unchanged.
            if (selectedListItem != null)
            {
                selectedListItem.Text = Convert.ToString(GetGlobalResourceObject("Resource", "TITLE_CATEGORY")) + ": " + (category.Description ?? "");
            }
        }
    }

    public void RemoveCategories()
    {
        AttributeTab.ClearCategories();
    }

    public void SetCategoryDropdown(Category category)
    {
        // Clear the previous selection
        this.CategoryDropdown.Items.Clear();

        // Set the new selection
        CategoryDropdown.Items.Add(Convert.ToString(GetGlobalResourceObject("Resource", "TITLE_CATEGORY")) + ": " + (category.Description ?? ""));
        // The list always holds exactly one item, so index 0 is the only choice.
        CategoryDropdown.SelectedIndex = 0;
    }

    public Category GetSelectdCategoryName()
    {
        return AttributeTab.GetCategory();
    }

    public void ShowCategoryListPanel()
    {
        AttributeTab.Visible = false;
    }
}
