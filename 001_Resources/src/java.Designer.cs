namespace Resources {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")]
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    public class java {
        
        private static global::System.Resources.ResourceManager resourceMan;
        
        private static global::System.Globalization.CultureInfo resourceCulture;
        
        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")]
        internal java() {
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        public static global::System.Resources.ResourceManager ResourceManager {
            get {
                if (object.ReferenceEquals(resourceMan, null)) {
                    global::System.Resources.ResourceManager temp = new global::System.Resources.ResourceManager("Resources.java", typeof(java).Assembly);
                    resourceMan = temp;
                }
                return resourceMan;
            }
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        public static global::System.Globalization.CultureInfo Culture {
            get {
                return resourceCulture;
            }
            set {
                resourceCulture = value;
            }
        }
        
        public static string ALERT {
            get {
                return ResourceManager.GetString("ALERT", resourceCulture);
            }
        }
        
        public static string APRIL {
            get {
                return ResourceManager.GetString("APRIL", resourceCulture);
            }
        }
        
        public static string APRIL_SHORT {
            get {
                return ResourceManager.GetString("APRIL_SHORT", resourceCulture);
            }
        }
        
        public static string AUGUST {
            get {
                return ResourceManager.GetString("AUGUST", resourceCulture);
            }
        }
        
        public static string AUGUST_SHORT {
            get {
                return ResourceManager.GetString("AUGUST_SHORT", resourceCulture);
            }
        }
        
        public static string CLICK_TO_INSERT {
            get {
                return ResourceManager.GetString("CLICK_TO_INSERT", resourceCulture);
            }
        }
        
        public static string CONFIRM {
            get {
                return ResourceManager.GetString("CONFIRM", resourceCulture);
            }
        }
        
        public static string CONFIRM_DELETE {
            get {
                return ResourceManager.GetString("CONFIRM_DELETE", resourceCulture);
            }
        }
        
        public static string CONTROL_KEEP_ASPECT {
            get {
                return ResourceManager.GetString("CONTROL_KEEP_ASPECT", resourceCulture);
            }
        }
        
        public static string DECEMBER {
            get {
                return ResourceManager.GetString("DECEMBER", resourceCulture);
            }
        }
        
        public static string DECEMBER_SHORT {
            get {
                return ResourceManager.GetString("DECEMBER_SHORT", resourceCulture);
            }
        }
        
        public static string DELETE {
            get {
                return ResourceManager.GetString("DELETE", resourceCulture);
            }
        }
        
        public static string FEBRUARY {
            get {
                return ResourceManager.GetString("FEBRUARY", resourceCulture);
            }
        }
        
        public static string FEBRUARY_SHORT {
            get {
                return ResourceManager.GetString("FEBRUARY_SHORT", resourceCulture);
            }
        }
        
        public static string FRIDAY {
            get {
                return ResourceManager.GetString("FRIDAY", resourceCulture);
            }
        }
        
        public static string FRIDAY_SHORT {
            get {
                return ResourceManager.GetString("FRIDAY_SHORT", resourceCulture);
            }
        }
        
        public static string HEIGHT {
            get {
                return ResourceManager.GetString("HEIGHT", resourceCulture);
            }
        }
        
        public static string INSERT_HERE {
            get {
                return ResourceManager.GetString("INSERT_HERE", resourceCulture);
            }
        }
        
        public static string INSERT_NAME {
            get {
                return ResourceManager.GetString("INSERT_NAME", resourceCulture);
            }
        }
        
        public static string JANUARY {
            get {
                return ResourceManager.GetString("JANUARY", resourceCulture);
            }
        }
        
        public static string JANUARY_SHORT {
            get {
                return ResourceManager.GetString("JANUARY_SHORT", resourceCulture);
            }
        }
        
        public static string JULY {
            get {
                return ResourceManager.GetString("JULY", resourceCulture);
            }
        }
        
        public static string JULY_SHORT {
            get {
                return ResourceManager.GetString("JULY_SHORT", resourceCulture);
            }
        }
        
        public static string JUNE {
            get {
                return ResourceManager.GetString("JUNE", resourceCulture);
            }
        }
        
        public static string JUNE_SHORT {
            get {
                return ResourceManager.GetString("JUNE_SHORT", resourceCulture);
            }
        }
        
        public static string MARCH {
            get {
                return ResourceManager.GetString("MARCH", resourceCulture);
            }
        }
        
        public static string MARCH_SHORT {
            get {
                return ResourceManager.GetString("MARCH_SHORT", resourceCulture);
            }
        }
        
        public static string MAY {
            get {
                return ResourceManager.GetString("MAY", resourceCulture);
            }
        }
        
        public static string MAY_SHORT {
            get {
                return ResourceManager.GetString("MAY_SHORT", resourceCulture);
            }
        }
        
        public static string MONDAY {
            get {
                return ResourceManager.GetString("MONDAY", resourceCulture);
            }
        }
        
        public static string MONDAY_SHORT {
            get {
                return ResourceManager.GetString("MONDAY_SHORT", resourceCulture);
            }
        }
        
        public static string NEW_LIST {
            get {
                return ResourceManager.GetString("NEW_LIST", resourceCulture);
            }
        }
        
        public static string NO_DATA {
            get {
                return ResourceManager.GetString("NO_DATA", resourceCulture);
            }
        }
        
        public static string NOVEMBER {
            get {
                return ResourceManager.GetString("NOVEMBER", resourceCulture);
            }
        }
        
        public static string NOVEMBER_SHORT {
            get {
                return ResourceManager.GetString("NOVEMBER_SHORT", resourceCulture);
            }
        }
        
        public static string OCTOBER {
            get {
                return ResourceManager.GetString("OCTOBER", resourceCulture);
            }
        }
        
        public static string OCTOBER_SHORT {
            get {
                return ResourceManager.GetString("OCTOBER_SHORT", resourceCulture);
            }
        }
        
        public static string SATURDAY {
            get {
                return ResourceManager.GetString("SATURDAY", resourceCulture);
            }
        }
        
        public static string SATURDAY_SHORT {
            get {
                return ResourceManager.GetString("SATURDAY_SHORT", resourceCulture);
            }
        }
        
        public static string SAVE_NEW_POSITIONS {
            get {
                return ResourceManager.GetString("SAVE_NEW_POSITIONS", resourceCulture);
            }
        }
        
        public static string SEPTEMBER {
            get {
                return ResourceManager.GetString("SEPTEMBER", resourceCulture);
            }
        }
        
        public static string SEPTEMBER_SHORT {
            get {
                return ResourceManager.GetString("SEPTEMBER_SHORT", resourceCulture);
            }
        }
        
        public static string SHIFT_NO_SNAP {
            get {
                return ResourceManager.GetString("SHIFT_NO_SNAP", resourceCulture);
            }
        }
        
        public static string SUNDAY {
            get {
                return ResourceManager.GetString("SUNDAY", resourceCulture);
            }
        }
        
        public static string SUNDAY_SHORT {
            get {
                return ResourceManager.GetString("SUNDAY_SHORT", resourceCulture);
            }
        }
        
        public static string SUNRISE_ADD {
            get {
                return ResourceManager.GetString("SUNRISE_ADD", resourceCulture);
            }
        }
        
        public static string SUNRISE_REMOVE {
            get {
                return ResourceManager.GetString("SUNRISE_REMOVE", resourceCulture);
            }
        }
        
        public static string SUNSET_ADD {
            get {
                return ResourceManager.GetString("SUNSET_ADD", resourceCulture);
            }
        }
        
        public static string SUNSET_REMOVE {
            get {
                return ResourceManager.GetString("SUNSET_REMOVE", resourceCulture);
            }
        }
        
        public static string THURSDAY {
            get {
                return ResourceManager.GetString("THURSDAY", resourceCulture);
            }
        }
        
        public static string THURSDAY_SHORT {
            get {
                return ResourceManager.GetString("THURSDAY_SHORT", resourceCulture);
            }
        }
        
        public static string TUESDAY {
            get {
                return ResourceManager.GetString("TUESDAY", resourceCulture);
            }
        }
        
        public static string TUESDAY_SHORT {
            get {
                return ResourceManager.GetString("TUESDAY_SHORT", resourceCulture);
            }
        }
        
        public static string WEDNESDAY {
            get {
                return ResourceManager.GetString("WEDNESDAY", resourceCulture);
            }
        }
        
        public static string WEDNESDAY_SHORT {
            get {
                return ResourceManager.GetString("WEDNESDAY_SHORT", resourceCulture);
            }
        }
        
        public static string WIDTH {
            get {
                return ResourceManager.GetString("WIDTH", resourceCulture);
            }
        }
    }
}
