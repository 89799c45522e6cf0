using InterfaceLibrary;
using InterfaceLibrary.Data;
using Phidias.Data.DataObjects;
using Phidias.Data.Source;
using Ph = Phidias.Data;

public partial class Panels_Computer_Assistants_ImportExport_CSVImport : PagePanelComponent
{
}
