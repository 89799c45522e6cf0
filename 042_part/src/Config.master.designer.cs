    
public partial class MasterPages_Config {
}
