namespace Resources
{
    public partial class Resource {
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_GERMANY {
            get {
                return ResourceManager.GetString("COUNTRY_GERMANY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_GHANA {
            get {
                return ResourceManager.GetString("COUNTRY_GHANA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_GIBRALTAR {
            get {
                return ResourceManager.GetString("COUNTRY_GIBRALTAR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_GREECE {
            get {
                return ResourceManager.GetString("COUNTRY_GREECE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_GREENLAND {
            get {
                return ResourceManager.GetString("COUNTRY_GREENLAND", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_GRENADA {
            get {
                return ResourceManager.GetString("COUNTRY_GRENADA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_GUADELOUPE {
            get {
                return ResourceManager.GetString("COUNTRY_GUADELOUPE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_GUAM {
            get {
                return ResourceManager.GetString("COUNTRY_GUAM", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_GUATEMALA {
            get {
                return ResourceManager.GetString("COUNTRY_GUATEMALA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_GUINEA {
            get {
                return ResourceManager.GetString("COUNTRY_GUINEA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_GUINEA_BISSAU {
            get {
                return ResourceManager.GetString("COUNTRY_GUINEA_BISSAU", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_GUYANA {
            get {
                return ResourceManager.GetString("COUNTRY_GUYANA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_HAITI {
            get {
                return ResourceManager.GetString("COUNTRY_HAITI", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_HEARD_ISLAND_AND_MCDONALD_ISLANDS {
            get {
                return ResourceManager.GetString("COUNTRY_HEARD_ISLAND_AND_MCDONALD_ISLANDS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_HONDURAS {
            get {
                return ResourceManager.GetString("COUNTRY_HONDURAS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_HONG_KONG {
            get {
                return ResourceManager.GetString("COUNTRY_HONG_KONG", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_HUNGARY {
            get {
                return ResourceManager.GetString("COUNTRY_HUNGARY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_ICELAND {
            get {
                return ResourceManager.GetString("COUNTRY_ICELAND", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_INDIA {
            get {
                return ResourceManager.GetString("COUNTRY_INDIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_INDONESIA {
            get {
                return ResourceManager.GetString("COUNTRY_INDONESIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_IRAN {
            get {
                return ResourceManager.GetString("COUNTRY_IRAN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_IRAQ {
            get {
                return ResourceManager.GetString("COUNTRY_IRAQ", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_IRELAND {
            get {
                return ResourceManager.GetString("COUNTRY_IRELAND", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_ISRAEL {
            get {
                return ResourceManager.GetString("COUNTRY_ISRAEL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_ITALY {
            get {
                return ResourceManager.GetString("COUNTRY_ITALY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_IVORY_COAST {
            get {
                return ResourceManager.GetString("COUNTRY_IVORY_COAST", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_JAMAICA {
            get {
                return ResourceManager.GetString("COUNTRY_JAMAICA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_JAPAN {
            get {
                return ResourceManager.GetString("COUNTRY_JAPAN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_JORDAN {
            get {
                return ResourceManager.GetString("COUNTRY_JORDAN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_KAZAKHSTAN {
            get {
                return ResourceManager.GetString("COUNTRY_KAZAKHSTAN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_KENYA {
            get {
                return ResourceManager.GetString("COUNTRY_KENYA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_KIRIBATI {
            get {
                return ResourceManager.GetString("COUNTRY_KIRIBATI", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_KUWAIT {
            get {
                return ResourceManager.GetString("COUNTRY_KUWAIT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_KYRGYZSTAN {
            get {
                return ResourceManager.GetString("COUNTRY_KYRGYZSTAN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_LAOS {
            get {
                return ResourceManager.GetString("COUNTRY_LAOS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_LATVIA {
            get {
                return ResourceManager.GetString("COUNTRY_LATVIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_LEBANON {
            get {
                return ResourceManager.GetString("COUNTRY_LEBANON", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_LESOTHO {
            get {
                return ResourceManager.GetString("COUNTRY_LESOTHO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_LIBERIA {
            get {
                return ResourceManager.GetString("COUNTRY_LIBERIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_LIBYA {
            get {
                return ResourceManager.GetString("COUNTRY_LIBYA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_LICHTENSTEIN {
            get {
                return ResourceManager.GetString("COUNTRY_LICHTENSTEIN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_LITHUANIA {
            get {
                return ResourceManager.GetString("COUNTRY_LITHUANIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_LUXEMBOURG {
            get {
                return ResourceManager.GetString("COUNTRY_LUXEMBOURG", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MACAU {
            get {
                return ResourceManager.GetString("COUNTRY_MACAU", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MADAGASCAR {
            get {
                return ResourceManager.GetString("COUNTRY_MADAGASCAR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MALAWI {
            get {
                return ResourceManager.GetString("COUNTRY_MALAWI", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MALAYSIA {
            get {
                return ResourceManager.GetString("COUNTRY_MALAYSIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MALDIVES {
            get {
                return ResourceManager.GetString("COUNTRY_MALDIVES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MALI {
            get {
                return ResourceManager.GetString("COUNTRY_MALI", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MALTA {
            get {
                return ResourceManager.GetString("COUNTRY_MALTA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MARSHALL_ISLANDS {
            get {
                return ResourceManager.GetString("COUNTRY_MARSHALL_ISLANDS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MARTINIQUE {
            get {
                return ResourceManager.GetString("COUNTRY_MARTINIQUE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MAURITANIA {
            get {
                return ResourceManager.GetString("COUNTRY_MAURITANIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MAURITIUS {
            get {
                return ResourceManager.GetString("COUNTRY_MAURITIUS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MAYOTTE {
            get {
                return ResourceManager.GetString("COUNTRY_MAYOTTE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MECEDONIA {
            get {
                return ResourceManager.GetString("COUNTRY_MECEDONIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MEXICO {
            get {
                return ResourceManager.GetString("COUNTRY_MEXICO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MICRONEDSIA {
            get {
                return ResourceManager.GetString("COUNTRY_MICRONEDSIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MOLDOVA {
            get {
                return ResourceManager.GetString("COUNTRY_MOLDOVA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MONACO {
            get {
                return ResourceManager.GetString("COUNTRY_MONACO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MONGOLIA {
            get {
                return ResourceManager.GetString("COUNTRY_MONGOLIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MONTSERRAT {
            get {
                return ResourceManager.GetString("COUNTRY_MONTSERRAT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MOROCCO {
            get {
                return ResourceManager.GetString("COUNTRY_MOROCCO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MOZAMBIQUE {
            get {
                return ResourceManager.GetString("COUNTRY_MOZAMBIQUE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_MYANMAR {
            get {
                return ResourceManager.GetString("COUNTRY_MYANMAR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NAMIBIA {
            get {
                return ResourceManager.GetString("COUNTRY_NAMIBIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NAURU {
            get {
                return ResourceManager.GetString("COUNTRY_NAURU", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NEPAL {
            get {
                return ResourceManager.GetString("COUNTRY_NEPAL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NETHERLANDS {
            get {
                return ResourceManager.GetString("COUNTRY_NETHERLANDS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NETHERLANDS_ANTILLES {
            get {
                return ResourceManager.GetString("COUNTRY_NETHERLANDS_ANTILLES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NEW_CALEDONIA {
            get {
                return ResourceManager.GetString("COUNTRY_NEW_CALEDONIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NEW_ZEALAND {
            get {
                return ResourceManager.GetString("COUNTRY_NEW_ZEALAND", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NICARAGUA {
            get {
                return ResourceManager.GetString("COUNTRY_NICARAGUA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NIGER {
            get {
                return ResourceManager.GetString("COUNTRY_NIGER", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NIGERIA {
            get {
                return ResourceManager.GetString("COUNTRY_NIGERIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NIUE {
            get {
                return ResourceManager.GetString("COUNTRY_NIUE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NORFOLK_ISLAND {
            get {
                return ResourceManager.GetString("COUNTRY_NORFOLK_ISLAND", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NORTH_KOREA {
            get {
                return ResourceManager.GetString("COUNTRY_NORTH_KOREA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NORWAY {
            get {
                return ResourceManager.GetString("COUNTRY_NORWAY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_NOTHERN_MARIANEN {
            get {
                return ResourceManager.GetString("COUNTRY_NOTHERN_MARIANEN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_OMAN {
            get {
                return ResourceManager.GetString("COUNTRY_OMAN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_PAKISTAN {
            get {
                return ResourceManager.GetString("COUNTRY_PAKISTAN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_PALAU {
            get {
                return ResourceManager.GetString("COUNTRY_PALAU", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_PALESTINE {
            get {
                return ResourceManager.GetString("COUNTRY_PALESTINE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_PANAMA {
            get {
                return ResourceManager.GetString("COUNTRY_PANAMA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_PAPUA_NEW_GUINEA {
            get {
                return ResourceManager.GetString("COUNTRY_PAPUA_NEW_GUINEA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_PARAGUAY {
            get {
                return ResourceManager.GetString("COUNTRY_PARAGUAY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_PERU {
            get {
                return ResourceManager.GetString("COUNTRY_PERU", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_PHILIPPINES {
            get {
                return ResourceManager.GetString("COUNTRY_PHILIPPINES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_PITCAIRN_ISLANDS {
            get {
                return ResourceManager.GetString("COUNTRY_PITCAIRN_ISLANDS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_POLAND {
            get {
                return ResourceManager.GetString("COUNTRY_POLAND", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_PORTUGAL {
            get {
                return ResourceManager.GetString("COUNTRY_PORTUGAL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_PUERTO_RICO {
            get {
                return ResourceManager.GetString("COUNTRY_PUERTO_RICO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_QATAR {
            get {
                return ResourceManager.GetString("COUNTRY_QATAR", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_REUNION {
            get {
                return ResourceManager.GetString("COUNTRY_REUNION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_ROMANIA {
            get {
                return ResourceManager.GetString("COUNTRY_ROMANIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_RUSSIA {
            get {
                return ResourceManager.GetString("COUNTRY_RUSSIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_RWANDA {
            get {
                return ResourceManager.GetString("COUNTRY_RWANDA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SAINT_HELENA {
            get {
                return ResourceManager.GetString("COUNTRY_SAINT_HELENA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SAINT_LUCIA {
            get {
                return ResourceManager.GetString("COUNTRY_SAINT_LUCIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SAINT_PIERRE_AND_MIQUELON {
            get {
                return ResourceManager.GetString("COUNTRY_SAINT_PIERRE_AND_MIQUELON", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SAINT_VINCENT_AND_THE_GRENADINES {
            get {
                return ResourceManager.GetString("COUNTRY_SAINT_VINCENT_AND_THE_GRENADINES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SAMOA {
            get {
                return ResourceManager.GetString("COUNTRY_SAMOA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SAN_MARINO {
            get {
                return ResourceManager.GetString("COUNTRY_SAN_MARINO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SAO_TOME_AND_PRINCIPE {
            get {
                return ResourceManager.GetString("COUNTRY_SAO_TOME_AND_PRINCIPE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SAUDI_ARABIA {
            get {
                return ResourceManager.GetString("COUNTRY_SAUDI_ARABIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SENEGAL {
            get {
                return ResourceManager.GetString("COUNTRY_SENEGAL", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SERBIA {
            get {
                return ResourceManager.GetString("COUNTRY_SERBIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SEYCHELLES {
            get {
                return ResourceManager.GetString("COUNTRY_SEYCHELLES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SIERRA_LEONE {
            get {
                return ResourceManager.GetString("COUNTRY_SIERRA_LEONE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SINGAPORE {
            get {
                return ResourceManager.GetString("COUNTRY_SINGAPORE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SLOVAKIA {
            get {
                return ResourceManager.GetString("COUNTRY_SLOVAKIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SLOVENIA {
            get {
                return ResourceManager.GetString("COUNTRY_SLOVENIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SOLOMON_ISLANDS {
            get {
                return ResourceManager.GetString("COUNTRY_SOLOMON_ISLANDS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SOMALIA {
            get {
                return ResourceManager.GetString("COUNTRY_SOMALIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SOUTH_AFRICA {
            get {
                return ResourceManager.GetString("COUNTRY_SOUTH_AFRICA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SOUTH_GEORGIA_AND_THE_SOUTH_SANDWICH_ISLANDS {
            get {
                return ResourceManager.GetString("COUNTRY_SOUTH_GEORGIA_AND_THE_SOUTH_SANDWICH_ISLANDS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SOUTH_KOREA {
            get {
                return ResourceManager.GetString("COUNTRY_SOUTH_KOREA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SPAIN {
            get {
                return ResourceManager.GetString("COUNTRY_SPAIN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SRI_LANKA {
            get {
                return ResourceManager.GetString("COUNTRY_SRI_LANKA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_ST_KITTS_AND_NEVIS {
            get {
                return ResourceManager.GetString("COUNTRY_ST_KITTS_AND_NEVIS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SUDAN {
            get {
                return ResourceManager.GetString("COUNTRY_SUDAN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SURINAME {
            get {
                return ResourceManager.GetString("COUNTRY_SURINAME", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SVALBARD_AND_JAN_MAYEN {
            get {
                return ResourceManager.GetString("COUNTRY_SVALBARD_AND_JAN_MAYEN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SWAZILAND {
            get {
                return ResourceManager.GetString("COUNTRY_SWAZILAND", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SWEDEN_BEST {
            get {
                return ResourceManager.GetString("COUNTRY_SWEDEN_BEST", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SWITZERLAND {
            get {
                return ResourceManager.GetString("COUNTRY_SWITZERLAND", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_SYRIA {
            get {
                return ResourceManager.GetString("COUNTRY_SYRIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_TAIWAN {
            get {
                return ResourceManager.GetString("COUNTRY_TAIWAN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_TAJIKISTAN {
            get {
                return ResourceManager.GetString("COUNTRY_TAJIKISTAN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_TANZANIA {
            get {
                return ResourceManager.GetString("COUNTRY_TANZANIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_THAILAND {
            get {
                return ResourceManager.GetString("COUNTRY_THAILAND", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_THE_BAHAMAS {
            get {
                return ResourceManager.GetString("COUNTRY_THE_BAHAMAS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_THE_GAMBIA {
            get {
                return ResourceManager.GetString("COUNTRY_THE_GAMBIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_TOGO {
            get {
                return ResourceManager.GetString("COUNTRY_TOGO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_TOKELAU {
            get {
                return ResourceManager.GetString("COUNTRY_TOKELAU", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_TONGA {
            get {
                return ResourceManager.GetString("COUNTRY_TONGA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_TRINIDAD_AND_TOBAGO {
            get {
                return ResourceManager.GetString("COUNTRY_TRINIDAD_AND_TOBAGO", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_TUNISIA {
            get {
                return ResourceManager.GetString("COUNTRY_TUNISIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_TURKEY {
            get {
                return ResourceManager.GetString("COUNTRY_TURKEY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_TURKMENISTAN {
            get {
                return ResourceManager.GetString("COUNTRY_TURKMENISTAN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_TURKS_AND_CAICOS_ISLANDS {
            get {
                return ResourceManager.GetString("COUNTRY_TURKS_AND_CAICOS_ISLANDS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_TUVALU {
            get {
                return ResourceManager.GetString("COUNTRY_TUVALU", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_UGANDA {
            get {
                return ResourceManager.GetString("COUNTRY_UGANDA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_UKRAINE {
            get {
                return ResourceManager.GetString("COUNTRY_UKRAINE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_UNITED_ARAB_EMIRATES {
            get {
                return ResourceManager.GetString("COUNTRY_UNITED_ARAB_EMIRATES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_UNITED_KINGDOM {
            get {
                return ResourceManager.GetString("COUNTRY_UNITED_KINGDOM", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_UNITED_STATES {
            get {
                return ResourceManager.GetString("COUNTRY_UNITED_STATES", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_UNITED_STATES_MINOR_OUTLYING_ISLANDS {
            get {
                return ResourceManager.GetString("COUNTRY_UNITED_STATES_MINOR_OUTLYING_ISLANDS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_URUGUAY {
            get {
                return ResourceManager.GetString("COUNTRY_URUGUAY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_US_VIRGIN_ISLANDS {
            get {
                return ResourceManager.GetString("COUNTRY_US_VIRGIN_ISLANDS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_UZBEKISTAN {
            get {
                return ResourceManager.GetString("COUNTRY_UZBEKISTAN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_VANUATU {
            get {
                return ResourceManager.GetString("COUNTRY_VANUATU", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_VATICAN_CITY {
            get {
                return ResourceManager.GetString("COUNTRY_VATICAN_CITY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_VENEZUELA {
            get {
                return ResourceManager.GetString("COUNTRY_VENEZUELA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_VIETNAM {
            get {
                return ResourceManager.GetString("COUNTRY_VIETNAM", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_WALLIS_AND_FUTUNA {
            get {
                return ResourceManager.GetString("COUNTRY_WALLIS_AND_FUTUNA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_WESTERN_SAHARA {
            get {
                return ResourceManager.GetString("COUNTRY_WESTERN_SAHARA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_YEMEN {
            get {
                return ResourceManager.GetString("COUNTRY_YEMEN", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_YUGOSLAVIA {
            get {
                return ResourceManager.GetString("COUNTRY_YUGOSLAVIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_ZAMBIA {
            get {
                return ResourceManager.GetString("COUNTRY_ZAMBIA", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The country name
        /// </summary>
        public static string COUNTRY_ZIMBABWE {
            get {
                return ResourceManager.GetString("COUNTRY_ZIMBABWE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The label of button
        /// </summary>
        public static string CREATE {
            get {
                return ResourceManager.GetString("CREATE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The page tile of csv export dialog.
        /// </summary>
        public static string CSV_EXPORT {
            get {
                return ResourceManager.GetString("CSV_EXPORT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The label of text.
        /// </summary>
        public static string CSV_FILE {
            get {
                return ResourceManager.GetString("CSV_FILE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The page tile of csv import dialog.
        /// </summary>
        public static string CSV_IMPORT {
            get {
                return ResourceManager.GetString("CSV_IMPORT", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The message of &quot;should add a lot of elements&quot;.
        /// </summary>
        public static string DASHBOARD_CONFIG_MSG_SUGGESTION_ADD {
            get {
                return ResourceManager.GetString("DASHBOARD_CONFIG_MSG_SUGGESTION_ADD", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The elements management only works on tablet or pc.
        /// </summary>
        public static string DASHBOARD_CONFIG_ONLY_ON_TABLET_OR_PC {
            get {
                return ResourceManager.GetString("DASHBOARD_CONFIG_ONLY_ON_TABLET_OR_PC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The confirm message of delete widget.
        /// </summary>
        public static string DASHBOARD_CONFIRM_DELETE_WIDGET {
            get {
                return ResourceManager.GetString("DASHBOARD_CONFIRM_DELETE_WIDGET", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The label of dashboard elements.
        /// </summary>
        public static string DASHBOARD_ELEMENTS {
            get {
                return ResourceManager.GetString("DASHBOARD_ELEMENTS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The label of General settings.
        /// </summary>
        public static string DASHBOARD_GENERAL_SETTINGS {
            get {
                return ResourceManager.GetString("DASHBOARD_GENERAL_SETTINGS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The description of the general settings of car.
        /// </summary>
        public static string DASHBOARD_GENERAL_SETTINGS_CAR_DESC {
            get {
                return ResourceManager.GetString("DASHBOARD_GENERAL_SETTINGS_CAR_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The description of the general settings of electricity.
        /// </summary>
        public static string DASHBOARD_GENERAL_SETTINGS_ELECTRICITY_DESC {
            get {
                return ResourceManager.GetString("DASHBOARD_GENERAL_SETTINGS_ELECTRICITY_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The description of the general settings of name.
        /// </summary>
        public static string DASHBOARD_GENERAL_SETTINGS_NAME_DESC {
            get {
                return ResourceManager.GetString("DASHBOARD_GENERAL_SETTINGS_NAME_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The description of the general settings of solar.
        /// </summary>
        public static string DASHBOARD_GENERAL_SETTINGS_SUN_DESC {
            get {
                return ResourceManager.GetString("DASHBOARD_GENERAL_SETTINGS_SUN_DESC", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The message of no more devices to create widget.
        /// </summary>
        public static string DASHBOARD_MSG_ATTENDSIM_ALREADY_ADDED {
            get {
                return ResourceManager.GetString("DASHBOARD_MSG_ATTENDSIM_ALREADY_ADDED", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The message of no more elements add to add.
        /// </summary>
        public static string DASHBOARD_MSG_NO_ADDITIONAL_ELEMENTS_TO_ADD {
            get {
                return ResourceManager.GetString("DASHBOARD_MSG_NO_ADDITIONAL_ELEMENTS_TO_ADD", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The label of type number.
        /// </summary>
        public static string DASHBOARD_QUICK_ACCESS_NUMBER_OF_MOST_USED {
            get {
                return ResourceManager.GetString("DASHBOARD_QUICK_ACCESS_NUMBER_OF_MOST_USED", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The label of quick access settings.
        /// </summary>
        public static string DASHBOARD_QUICK_ACCESS_SETTINGS {
            get {
                return ResourceManager.GetString("DASHBOARD_QUICK_ACCESS_SETTINGS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The tile of dashboard settings.
        /// </summary>
        public static string DASHBOARD_SETTINGS {
            get {
                return ResourceManager.GetString("DASHBOARD_SETTINGS", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The label of &quot;+&quot;.
        /// </summary>
        public static string DASHBOARD_SYMBOL_ADD {
            get {
                return ResourceManager.GetString("DASHBOARD_SYMBOL_ADD", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The label of data resoluton.
        /// </summary>
        public static string DATA_RESOLUTION {
            get {
                return ResourceManager.GetString("DATA_RESOLUTION", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The label of date.
        /// </summary>
        public static string DATE {
            get {
                return ResourceManager.GetString("DATE", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The label of day.
        /// </summary>
        public static string DAY {
            get {
                return ResourceManager.GetString("DAY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The day short name of friday
        /// </summary>
        public static string DAY_SHORT_FRIDAY {
            get {
                return ResourceManager.GetString("DAY_SHORT_FRIDAY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The day short name of monday
        /// </summary>
        public static string DAY_SHORT_MONDAY {
            get {
                return ResourceManager.GetString("DAY_SHORT_MONDAY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The day short name of saturday
        /// </summary>
        public static string DAY_SHORT_SATURDAY {
            get {
                return ResourceManager.GetString("DAY_SHORT_SATURDAY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The day short name of sunday
        /// </summary>
        public static string DAY_SHORT_SUNDAY {
            get {
                return ResourceManager.GetString("DAY_SHORT_SUNDAY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The day short name of thursday
        /// </summary>
        public static string DAY_SHORT_THURSDAY {
            get {
                return ResourceManager.GetString("DAY_SHORT_THURSDAY", resourceCulture);
            }
        }
        
        /// <summary>
        ///   The day short name of tuesday
        /// </summary>
        public static string DAY_SHORT_TUESDAY {
            get {
                return ResourceManager.GetString("DAY_SHORT_TUESDAY", resourceCulture);
            }
        }
    }
}
