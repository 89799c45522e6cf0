// The code-behind of ~/UserControls/Button.ascx (029) calls CPPS, the licence check of
// InterfacesAndClasses, without importing that namespace (which would make its GlobalParameters
// ambiguous there).
global using CPPS = InterfacesAndClasses.CPPS;
// The site's pages name the node types (HouseBaseData.Enum.HouseBaseType) without importing that
// namespace.
global using HouseBaseType = HouseBaseData.Enum.HouseBaseType;
