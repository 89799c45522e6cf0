using System;
using System.Collections.Generic;
using System.Collections;
using System.Windows.Forms;
using System.IO;
using InterfacesAndClasses;
using InterfacesAndClasses2.ModuleFilter;

namespace Interface_EnOcean
{
    public partial class EnOcean_MainPanel : UserControl
    {
        #region Variables
        /// <summary>
        /// Information about the caller of an problem.
        /// </summary>
        static private ErrorPointer _ErrorReporter = new ErrorPointer("Interface_EnOcean", "EnOcean_MainPanel");

        /// <summary>
        /// Reference to the EnOcean interface
        /// </summary>
        private EnOcean_Interface _EnOceanInterface = null;

        /// <summary>
        /// New Module list for the ModuleFilter
        /// </summary>
        private IList<IEnOceanUserControl> _NewModules;

        /// <summary>
        /// Loaded modules by their directory.
        /// </summary>
        private Hashtable _Modules;

        /// <summary>
        /// Whether the interface starts with its log box ticked; set by setLogChkBox.
        /// </summary>
        private bool _LogTelegrams;
        #endregion Variables

        #region Constructor
        /// <summary>
        /// Construktur of the MainPanel
        /// </summary>
        public EnOcean_MainPanel()
        {
            _NewModules = new List<IEnOceanUserControl>();
            _Modules = new Hashtable();
            InitializeComponent();
        }
        #endregion Constructor

        #region Methods
        ///<summary>
        ///Start this plugin.
        ///</summary>
        public void Start(string houseBasePath, string interfaceName, string interfaceType)
        {
            // Initialize the Global Error Pointer.
            _ErrorReporter.Start();

            _EnOceanInterface = new EnOcean_Interface();
            _EnOceanInterface.Dock = DockStyle.Top;
            ModuleFilter moduleFilter = new ModuleFilter();
            moduleFilter.Dock = DockStyle.Top;
            moduleFilter.ModuleContainer = panelControlSuiteFramework;
            // Both the interface and the module filter must be created before this call, and Start
            // must run before AddModule, which uses the interface's address list.
            string interfacePath = Path.Combine(Path.Combine(houseBasePath, "Interface"), interfaceName);
            _EnOceanInterface.Start(interfacePath, interfaceType, this, moduleFilter);
            // With DockStyle.Top, the control added last is docked first, so the module filter
            // appears above the interface.
            panelControlSuiteFramework.Controls.Add(_EnOceanInterface);
            panelControlSuiteFramework.Controls.Add(moduleFilter);
            LoadModules(interfacePath);
        }

        /// <summary>
        /// Puts a module on the panel for each sub-folder of the interface's folder that is not
        /// there yet, then starts the new ones.
        /// </summary>
        private void LoadModules(string interfacePath)
        {
            try
            {
                if (Directory.Exists(interfacePath))
                {
                    foreach (string directory in Directory.GetDirectories(interfacePath))
                    {
                        if (!HasModule(directory))
                            AddModule(directory, new EnOcean_Module(directory));
                    }
                }
                foreach (IEnOceanUserControl module in NewModuleList)
                    module.Start();
                ResetNewModuleList();
            }
            catch (Exception ex)
            {
                _ErrorReporter.RaiseError("LoadModules", ErrorPointer.ErrorType.GeneralError, ex.ToString(), ex.Source);
            }
        }

        ///<summary>
        ///Ticks the interface's log box, so received telegrams are listed. The manager calls this
        ///before Start.
        ///</summary>
        public void setLogChkBox()
        {
            _LogTelegrams = true;
        }

        internal bool LogTelegrams
        {
            get
            {
                return _LogTelegrams;
            }
        }

        public void ResetNewModuleList()
        {
            // A new list is assigned instead of clearing the old one, so callers keep the list
            // they read earlier unchanged.
            _NewModules = new List<IEnOceanUserControl>();
        }

        public IList<IEnOceanUserControl> NewModuleList
        {
            get
            {
                return _NewModules;
            }
        }

        /// <summary>
        /// Prüft, ob ein reading/writing Control schon geladen wurde.
        /// </summary>
        /// <param name="directory">Der komplette Pfad zum module-Ordner - nicht file!!!</param>
        public bool HasModule(string directory)
        {
                // Keys are normalized to a full path without a trailing backslash, so "C:\a\mod\"
                // and "C:\a\mod" count as the same module folder.
                return _Modules.ContainsKey(Path.GetFullPath(directory).TrimEnd('\\'));
        }

        public void RemoveModule(string directory)
        {
            // RemoveModule only drops the entry and leaves the control on the panel.
            if (HasModule(directory))
                _Modules.Remove(Path.GetFullPath(directory).TrimEnd('\\'));
        }

        public void AddModule(string directory, Control control)
        {
            panelControlSuiteFramework.Controls.Add(control);
            // The index comes from this.Controls, not from the panel's own collection, so the new
            // module's position depends on how many controls the user control itself holds.
            panelControlSuiteFramework.Controls.SetChildIndex(control, this.Controls.Count - 1);
            // Hashtable.Add throws if the folder is already registered, which happens after the
            // control has been added to the panel, so check HasModule first.
            _Modules.Add(Path.GetFullPath(directory).TrimEnd('\\'), control);
            if (control is IEnOceanUserControl)
                _NewModules.Add(control as IEnOceanUserControl);

            // Save EnOcean id into the address list
            HouseBaseAccess hbInterface = new HouseBaseAccess(directory);
            string address = hbInterface.ReadText("EnOceanId", string.Empty);
            // Modules without an EnOceanId are skipped, and a second module with the same id
            // overwrites the earlier entry, e.g. "0181A2B3 (Lamp: Switch)".
            if (!string.IsNullOrWhiteSpace(address))
                _EnOceanInterface.AddressList[address] = address + " (" + hbInterface.EntryName + ": " + hbInterface.ReadText("MODULE_TYPE", string.Empty) + ")";
        }
        #endregion Methods
    }
}
