using System;
using System.Windows.Forms;

namespace InterfacesAndClasses2.ModuleFilter
{
    /// <summary>
    /// A filter box above an interface panel's modules: only the modules whose name or text holds
    /// the typed text stay visible. The controls docked at the top of the container (the filter
    /// itself and the interface) are not filtered.
    /// </summary>
    public class ModuleFilter : UserControl
    {
        private readonly TextBox _filterText = new TextBox();

        public ModuleFilter()
        {
            _filterText.Dock = DockStyle.Fill;
            _filterText.TextChanged += (sender, e) => ApplyFilter();
            Controls.Add(_filterText);
            Height = _filterText.PreferredHeight;
        }

        /// <summary>
        /// The control that holds the modules.
        /// </summary>
        public Control ModuleContainer { get; set; }

        private void ApplyFilter()
        {
            if (ModuleContainer == null)
                return;
            var filter = _filterText.Text.Trim();
            foreach (Control module in ModuleContainer.Controls)
            {
                if (module.Dock == DockStyle.Top)
                    continue;
                module.Visible = filter.Length == 0
                    || module.Name.IndexOf(filter, StringComparison.OrdinalIgnoreCase) >= 0
                    || module.Text.IndexOf(filter, StringComparison.OrdinalIgnoreCase) >= 0;
            }
        }
    }
}
