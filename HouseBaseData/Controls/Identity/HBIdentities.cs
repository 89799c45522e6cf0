/*
 * Keeps an identity store as a tree of nodes under a fixed path below the HouseBase root.
 * HBIdentities holds the running counters and the shared Attributes and Categories tables, and it
 * creates numbered HBIdentity nodes beneath its "Identities" subnode. Each HBIdentity keeps its
 * name, category, its own attributes, a day and hour schedule, and a "Tokens" subnode in which
 * every token is a child node with text entries. HBKey nodes live in a separate "Keys" subtree and
 * map token names to true or false. The static members build a new HBIdentities on each call, so
 * each read and write reaches the store through a fresh node object.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Xml.Linq;

namespace HouseBaseData.Controls.Identity
{
    public class HBIdentities : HBNode
    {
        /// <summary>
        /// This is computed once, when the class is first used; because it is a public static field
        /// that is not readonly, assigning it redirects every HBIdentities constructed after that.
        /// </summary>
        public static string HBIdentitiesPath = Path.Combine(HouseBaseRoot, "Controls", "Identity");

        public HBIdentities() : base(HBIdentitiesPath) { }
        //Basic counter for new IDs because windoes put folders in alphabetical order
        public string LastIDNr
        {
            // The counter is stored as text, and GetNextID and GetNextTokenID parse it back to an
            // int.
            get { return ReadText("LastIDNr"); }
            set { WriteText("LastIDNr", value); }
        }
        //Basic counter for new Keys because windows puts folders in alphabetical order
        public string LastKeyNr
        {
            get { return ReadText("LastKeyNr"); }
            set { WriteText("LastKeyNr", value); }
        }
        //Basic counter for new Tokens because windows puts folders in alphabetical order
        public string LastTokenNr
        {
            get { return ReadText("LastTokenNr"); }
            set { WriteText("LastTokenNr", value); }
        }

        //Returns the next available ID sequence and raises the count automatically
        public static string GetNextTokenID()
        {
            int intLastTokenNr = 0;
            // When the entry is missing or not a number, TryParse leaves 0, so numbering starts
            // again at 1.
            int.TryParse(new HBIdentities().LastTokenNr, out intLastTokenNr);
            intLastTokenNr++;
            // The counter is read from one new node object and written through another, and it is
            // written back before the formatted value is returned.
            new HBIdentities().LastTokenNr = intLastTokenNr.ToString();
            // D9 pads to nine digits, so a stored "41" becomes 42 and returns "TK000000042".
            return "TK" + intLastTokenNr.ToString("D9");
        }
        //Returns the next available ID sequence and raises the count automatically
        public static string GetNextID()
        {
            var lastId = 0;
            int.TryParse(new HBIdentities().LastIDNr, out lastId);
            lastId++;
            new HBIdentities().LastIDNr = lastId.ToString();
            // It uses the same scheme with an "ID" prefix: a stored "6" returns "ID000000007".
            // Because of the padding, the names have equal length and sort in numeric order.
            return "ID" + lastId.ToString("D9");
        }
        //Gets all possible attributes in a human readable list
        public static Dictionary<string, string> Attributes
        {
            get
            {
                var alist = new Dictionary<string, string>();
                // The "Attributes" entry of the "Identities" subnode holds one Key=Value pair per
                // line, and blank lines are skipped.
                foreach (string pair in Regex.Split(new HBIdentities().GetSubNode("Identities").ReadText("Attributes"), Environment.NewLine))
                {
                    if (string.IsNullOrWhiteSpace(pair)) continue;
                    // Only the first two parts are used, so "a=b=c" gives the key "a" and the
                    // value "b". Each non-blank line must contain '=', and each key must be
                    // unique, because Dictionary.Add throws on a repeated key.
                    string[] itempair = pair.Split('=');
                    alist.Add(itempair[0], itempair[1]);
                }
                return alist;
            }
            set
            {
                string text = string.Empty;
                // The setter rebuilds the whole entry sorted by key, with a line break after each
                // pair. For example, {b=2, a=1} is written as "a=1", then "b=2". A key containing
                // '=' or a line break would not read back the same way.
                foreach (var pair in value.OrderBy(o => o.Key))
                {
                    text += pair.Key + "=" + pair.Value + Environment.NewLine;
                }
                new HBIdentities().GetSubNode("Identities").WriteText("Attributes", text);
            }
        }

        //Gets all possible categories in a human readable list
        public static Dictionary<string, string> Categories
        {
            get
            {
                var clist = new Dictionary<string, string>();
                // This uses the same Key=Value line format as Attributes, stored in the
                // "Categories" entry.
                foreach (string pair in Regex.Split(new HBIdentities().GetSubNode("Identities").ReadText("Categories"), Environment.NewLine))
                {
                    if (string.IsNullOrWhiteSpace(pair)) continue;
                    string[] itempair = pair.Split('=');
                    clist.Add(itempair[0], itempair[1]);
                }
                return clist;
            }
            set
            {
                string text = string.Empty;
                foreach (var pair in value.OrderBy(o => o.Key))
                {
                    text += pair.Key + "=" + pair.Value + Environment.NewLine;
                }
                new HBIdentities().GetSubNode("Identities").WriteText("Categories", text);
            }
        }

        public bool AddCategory(string categoryKey, string categoryValue)
        {
            // This instance method changes the shared table: it reads Categories, adds the pair to
            // a copy and writes the whole table back. It returns false and leaves the stored value
            // unchanged when the key already exists.
            bool alreadyExists = Categories.Any(cat => cat.Key == categoryKey);
            if (alreadyExists == false)
            {
                var cats = Categories;
                cats.Add(categoryKey, categoryValue);
                Categories = cats;
                return true;
            }
            return false;
        }

        public bool RemoveCategory(string categoryKey)
        {
            // After a removal, any identity that still names this key as its Category gets a null
            // CategoryDescription.
            if (Categories.Any(cat => cat.Key == categoryKey))
            {
                var cats = Categories;
                cats.Remove(categoryKey);
                Categories = cats;
                return true;
            }
            return false;

        }

        //Adds a new Attribute
        public bool AddAttribute(string attributeKey, string attributeValue)
        {
            // It follows the same read, add and write-back steps as AddCategory, applied to the
            // shared Attributes table.
            bool alreadyExists = Attributes.Any(att => att.Key == attributeKey);
            if (alreadyExists == false)
            {
                var atts = Attributes;
                atts.Add(attributeKey, attributeValue);
                Attributes = atts;
                return true;
            }
            return false;
        }

        //Removes an Attribute - duh
        public bool RemoveAtribute(string attribute)
        {
            // This changes only the shared list. Values already stored on identities under this
            // key stay, but AttributesToString hides them unless includeAll is set.
            if (Attributes.Any(attr => attr.Key == attribute))
            {
                var attrs = Attributes;
                attrs.Remove(attribute);
                Attributes = attrs;
                return true;
            }
            return false;
        }

        //Factory method for creating a HouseBaseIdentity insance
        public static HBIdentity AddNewIdentity(string description = "")
        {
            // The ID is taken first, so the counter has already advanced if a later step throws.
            string nextID = GetNextID();
            // The new node is created under "Identities" with the ID as its name. A blank
            // description gives a name such as "Neue ID ID000000005", and the identity starts out
            // Active.
            HBIdentity identity = new HBIdentity(new HBIdentities().GetSubNode("Identities").CreateSubNode(nextID, true).HouseBasePath) { Active = true, Name = string.IsNullOrWhiteSpace(description) ? "Neue ID " + nextID : description };
            // This makes sure the "Tokens" subnode exists from the start.
            identity.GetSubNode("Tokens").MakePath();
            return identity;
        }

        //Removes a HouseBaseIdentity(HBI) by hbi name
        public static void RemoveIdentity(string identity)
        {
            // This looks in the "Identities" folder that AddNewIdentity writes into.
            var removingIdentity = new HBIdentity(new HBIdentities().GetSubNode("Identities").GetSubNode(identity).HouseBasePath);
            // An unknown name does nothing, because Delete runs only when the node exists.
            if (removingIdentity.Exists()) removingIdentity.Delete();
        }

        //Removes a HouseBaseIdentity(HBI)
        public static void RemoveIdentity(HBIdentity identity)
        {
            // Unlike the overload that takes a name, this deletes without checking that the node
            // exists.
            identity.Delete();
        }

        //Geats a list of all HBI
        public static List<HBIdentity> FindAllIdentities()
        {
            // Every child of "Identities" becomes an HBIdentity, whatever entries it holds.
            var allIdents = new HBIdentities().GetSubNode("Identities").SubNodes.Select(sunNode => new HBIdentity(sunNode.HouseBasePath)).ToList();
            return allIdents;
        }

        //Geats a list of HBI that are active
        public static List<HBIdentity> FindAllActiveIdentities()
        {
            // The stored Active flag and the schedule for the current local day and hour must both
            // hold. An identity with empty AllowedDays or AllowedHours is never returned.
            return FindAllIdentities().Where(o => o.Active && o.IsNowActive).ToList();
        }

        //Gets a specific HBI
        public static HBIdentity FindIdentityByName(string identity)
        {
            // The entry name is compared without regard to case, so "id000000003" finds
            // "ID000000003". First throws InvalidOperationException when nothing matches.
            var foundIdent = new HBIdentities().GetSubNode("Identities").SubNodes.Select(sunNode => new HBIdentity(sunNode.HouseBasePath)).Where(o => o.EntryName.Equals(identity, StringComparison.CurrentCultureIgnoreCase)).First();
            var newIdent = new HBIdentity(foundIdent.HouseBasePath);
            return newIdent;
        }

        //Gets all HBK
        public static List<HBKey> FindAllKeys()
        {
            return HBKey.FindAll();
        }


    }

    /// <summary>
    /// Each property reads or writes a named text entry on this identity's node on every access,
    /// and nothing is cached.
    /// </summary>
    public class HBIdentity : HouseBaseData.HBNode
    {
        public HBIdentity(string houseBasePath) : base(houseBasePath) { }

        //Adds a new Token. a Token is a card or an account or something for the attribution of an identity(HBI)
        public bool AddNewToken(string tokenId, string type, string typeDesc, string compatibilityKey, string tokenData, string description = "", string readerName = "")
        {

            // Any exception makes the method return false, and the entries written before the
            // failure stay.
            try
            {
                if (GetSubNode("Tokens").Exists() == false) CreateSubNode("Tokens", true);

                var tokensPath = GetSubNode("Tokens");
                // An existing token with the same id is reused, so calling this again overwrites
                // that token's entries.
                if (tokensPath.GetSubNode(tokenId).Exists() == false) tokensPath.CreateSubNode(tokenId, true);
                var hbToken = tokensPath.GetSubNode(tokenId);
                // Description is written only when one is given, so an earlier description
                // survives an update without one. The reader name is always written, even when it
                // is empty.
                if (string.IsNullOrEmpty(description) == false) hbToken.WriteText("Description", description);
                hbToken.WriteText("Type", type);
                hbToken.WriteText("TypeDescription", typeDesc);
                hbToken.WriteText("CompatibilityKey", compatibilityKey);
                hbToken.WriteText("TokenData", tokenData);
                hbToken.WriteText("TokenReader", readerName);
                return true;
            }
            catch (Exception)
            {
            }
            return false;
        }
        //Identity Category(Category are customer or employee kind of thing. Visitor Card is for Visitors. 
        public string Category
        {
            get { return ReadText("Category"); }
            set { WriteText("Category", value); }
        }

        //Identity Category human readable / better description...like meh!not important bu still
        public string CategoryDescription
        {
            get
            {
                string description = null;
                // This looks up this identity's Category in the shared Categories table.
                // TryGetValue leaves null when the key is absent.
                HouseBaseData.Controls.Identity.HBIdentities.Categories.TryGetValue(Category, out description);
                return description;

            }
        }

        //Returns a list of all created Attributes
        public Dictionary<string, string> Attributes
        {
            get
            {
                var alist = new Dictionary<string, string>();
                // With no "Attributes" subnode, the result is an empty dictionary.
                if (GetSubNode("Attributes").Exists() == false) return alist;

                // Each name returned by FindAttributes is used as a key and read back through
                // ReadText.
                foreach (var fieldName in GetSubNode("Attributes").FindAttributes("*.txt", true))
                {

                    var value = GetSubNode("Attributes").ReadText(fieldName);
                    alist.Add(fieldName, value);
                }
                return alist;
            }
            set
            {
                // The setter only writes the given pairs. Entries that are missing from the value
                // are not removed, so setting the property merges rather than replaces.
                foreach (var pair in value)
                {
                    GetSubNode("Attributes").WriteText(pair.Key, pair.Value);
                }
            }
        }

        //Gets the attributes to string because of...meh!
        public string AttributesToString(bool includeAll = false)
        {
            var text = string.Empty;

            foreach (var pair in Attributes)
            {
                // With includeAll false, a pair is listed only when its key is in the shared
                // Attributes table and its value is not blank. For example, if the shared list has
                // "Phone" and the identity has Phone=123 and Note=x, the result is just "Phone:
                // 123".
                if ((HBIdentities.Attributes.ContainsKey(pair.Key) && !String.IsNullOrWhiteSpace(pair.Value)) | includeAll)
                    text += pair.Key + ": " + pair.Value + Environment.NewLine;
            }
            return text;
        }

        //Sets the name for the HBI visible for the admin
        public string Name
        {
            get { return ReadText("Name"); }
            set { WriteText("Name", value); }
        }
        //This is kind of like a match point it finds HBI by this criteria like a name or number idk
        public string SearchString
        {
            get { return ReadText("SearchString"); }
            set { WriteText("SearchString", value); }
        }
        //Defines if a HBI is generally active or not
        public bool Active
        {
            get { return ReadBooleanText("Active"); }
            // Concatenating a bool with an empty string gives "True" or "False", which
            // ReadBooleanText reads back.
            set { WriteText("Active", value + string.Empty); }
        }
        //contains the days of the week a HBI is valid. One string it can be 0101010101 stuff like that
        public string AllowedDays
        {
            // The stored string holds the digits 0 to 6 from GetNumberFromDay. Order and repeats
            // have no effect, because GetActiveDays tests each digit with Contains.
            get { return ReadText("AllowedDays"); }
            set { WriteText("AllowedDays", value); }
        }
        //contains the hours of the day a HBI is valid. One string it can be abcdefanckwhojetzo stuff like that
        public string AllowedHours
        {
            // The stored string holds the letters a to x, which stand for hours 0 to 23, as
            // decoded by ActiveHours.
            get { return ReadText("AllowedHours"); }
            set { WriteText("AllowedHours", value); }
        }

        //A supplementary object that summs up the tokens used in transactions for HBI
        public class Token
        {
            /// <summary>
            /// Name is filled from the token node's entry name, not from a stored text entry.
            /// </summary>
            public string Name { get; set; }
            public string Description { get; set; }
            public string TokenData { get; set; }
            public string CompatibilityKey { get; set; }
            public string Type { get; set; }
            public string TypeDescription { get; set; }
            public string ReaderName { get; set; }
        }
        //returns a list of all Tokens in a HBI
        public List<HBIdentity.Token> FindAllTokens()
        {
            var tokenlist = new List<HBIdentity.Token>();
            try
            {

                // If anything throws, including a missing "Tokens" subnode, the tokens collected
                // so far are returned.
                foreach (var hbToken in GetSubNode("Tokens").SubNodes)
                {
                    var newToken = new Token();
                    newToken.Name = hbToken.EntryName;
                    newToken.Description = hbToken.ReadText("Description");
                    newToken.CompatibilityKey = hbToken.ReadText("CompatibilityKey");
                    newToken.TokenData = hbToken.ReadText("TokenData");
                    newToken.Type = hbToken.ReadText("Type");
                    newToken.TypeDescription = hbToken.ReadText("TypeDescription");
                    newToken.ReaderName = hbToken.ReadText("TokenReader");
                    tokenlist.Add(newToken);
                }
            }
            catch (Exception)
            {
            }
            return tokenlist;
        }
        /// <summary>
        /// This fills only Name, CompatibilityKey and TokenData, and leaves the other fields null.
        /// It returns an empty list when there is no "Tokens" subnode.
        /// </summary>
        public List<HBIdentity.Token> FindAllTokensLight()
        {
            var tokenlist = new List<HBIdentity.Token>();
            try
            {
                if (!GetSubNode("Tokens").Exists())
                {
                    return tokenlist;
                }
                foreach (var hbToken in GetSubNode("Tokens").SubNodes)
                {
                    var newToken = new Token();
                    newToken.Name = hbToken.EntryName;
                    newToken.CompatibilityKey = hbToken.ReadText("CompatibilityKey");
                    newToken.TokenData = hbToken.ReadText("TokenData");
                    tokenlist.Add(newToken);
                }
            }
            catch (Exception)
            {
            }
            return tokenlist;
        }

        public bool TokenExistsDataWithCompatibilityKey(string data, string key)
        {
            // Both TokenData and CompatibilityKey must match, ignoring case, and the first match
            // returns true. Unlike the Find methods, there is no try block here, so any exception
            // from reading the tokens reaches the caller.
            foreach (var hbToken in GetSubNode("Tokens").SubNodes)
            {
                if (hbToken.ReadText("TokenData").Equals(data, StringComparison.CurrentCultureIgnoreCase) && hbToken.ReadText("CompatibilityKey").Equals(key, StringComparison.CurrentCultureIgnoreCase))
                    return true;
            }
            return false;
        }

        //gets a token by the tokenname(its renamed folder structure!!!)
        public Token GetTokenByName(string name)
        {
            // When no token matches, the result is a new Token whose Name is null, never a null
            // reference.
            var tk = new Token();

            var gotToken = FindAllTokens();
            foreach (var token in gotToken)
            {
                // The name must match exactly, including case. The loop does not stop, so the last
                // match is kept.
                if (token.Name.Equals(name)) tk = token;
            }
            return tk;
        }

        public bool HasTokenByName(string name)
        {
            var token = GetTokenByName(name);

            // This depends on GetTokenByName returning an empty Token, whose Name is null, when
            // nothing is found.
            if (token != null && token.Name != null && token.Name != "")
            {
                return true;
            }
            return false;
        }
        //deletes a token by name
        public void RemoveToken(string tokenName)
        {
            if (GetSubNode("Tokens").GetSubNode(tokenName).Exists())
                GetSubNode("Tokens").GetSubNode(tokenName).Delete();
        }
        //gets all active days over a list
        public List<DayOfWeek> GetActiveDays()
        {
            var activeDays = new List<DayOfWeek>();

            var days = AllowedDays;
            // Each digit is tested separately, so "531" gives Monday, Wednesday and Friday in that
            // fixed Sunday-first order. Any other characters are ignored.
            if (string.IsNullOrEmpty(days)) return activeDays;
            if (days.Contains("0")) activeDays.Add(DayOfWeek.Sunday);
            if (days.Contains("1")) activeDays.Add(DayOfWeek.Monday);
            if (days.Contains("2")) activeDays.Add(DayOfWeek.Tuesday);
            if (days.Contains("3")) activeDays.Add(DayOfWeek.Wednesday);
            if (days.Contains("4")) activeDays.Add(DayOfWeek.Thursday);
            if (days.Contains("5")) activeDays.Add(DayOfWeek.Friday);
            if (days.Contains("6")) activeDays.Add(DayOfWeek.Saturday);
            return activeDays;
        }
        //sets all active days
        public void SetActiveDays(List<DayOfWeek> activeDays)
        {
            var writeDays = string.Empty;

            // Days are written in list order and repeats are kept. An empty list writes "", which
            // makes no day active.
            foreach (var dayOfWeek in activeDays)
            {
                writeDays += GetNumberFromDay(dayOfWeek);
            }
            AllowedDays = writeDays;

        }
        //Int number from day enum(idk why it want that but its here like whatever...doesnt care...though its about my preference of code styles...yea i no right!) 
        public static string GetNumberFromDay(DayOfWeek day)
        {
            // The digits match DayOfWeek's own numbers, with Sunday as 0.
            switch (day)
            {
                case DayOfWeek.Sunday: return "0";
                case DayOfWeek.Monday: return "1";
                case DayOfWeek.Tuesday: return "2";
                case DayOfWeek.Wednesday: return "3";
                case DayOfWeek.Thursday: return "4";
                case DayOfWeek.Friday: return "5";
                case DayOfWeek.Saturday: return "6";
            }
            // A value outside the seven named days gives "", which adds nothing to AllowedDays.
            return string.Empty;
        }
        //as name say if ll good its on 1 or true. idk
        public bool IsDayOfWeekActive(DayOfWeek dayOfWeek)
        {
            return GetActiveDays().Contains(dayOfWeek);
        }

        //list of active hours idk i explained before i no
        public List<int> ActiveHours
        {
            get
            {
                var activeHours = new List<int>();

                // Lowering the case lets upper-case letters count too, so "IJK" gives the hours 8,
                // 9 and 10.
                var hours = AllowedHours.ToLower();
                if (string.IsNullOrEmpty(hours)) return activeHours;
                if (hours.Contains("a")) activeHours.Add(0);
                if (hours.Contains("b")) activeHours.Add(1);
                if (hours.Contains("c")) activeHours.Add(2);
                if (hours.Contains("d")) activeHours.Add(3);
                if (hours.Contains("e")) activeHours.Add(4);
                if (hours.Contains("f")) activeHours.Add(5);
                if (hours.Contains("g")) activeHours.Add(6);
                if (hours.Contains("h")) activeHours.Add(7);
                if (hours.Contains("i")) activeHours.Add(8);
                if (hours.Contains("j")) activeHours.Add(9);
                if (hours.Contains("k")) activeHours.Add(10);
                if (hours.Contains("l")) activeHours.Add(11);
                if (hours.Contains("m")) activeHours.Add(12);
                if (hours.Contains("n")) activeHours.Add(13);
                if (hours.Contains("o")) activeHours.Add(14);
                if (hours.Contains("p")) activeHours.Add(15);
                if (hours.Contains("q")) activeHours.Add(16);
                if (hours.Contains("r")) activeHours.Add(17);
                if (hours.Contains("s")) activeHours.Add(18);
                if (hours.Contains("t")) activeHours.Add(19);
                if (hours.Contains("u")) activeHours.Add(20);
                if (hours.Contains("v")) activeHours.Add(21);
                if (hours.Contains("w")) activeHours.Add(22);
                if (hours.Contains("x")) activeHours.Add(23);
                return activeHours;
            }
            set
            {
                var hourString = string.Empty;

                foreach (var i in value)
                {
                    // Adding 97 turns hour 0 into 'a' and hour 23 into 'x', so [8, 9] is written
                    // as "ij". Hours outside 0 to 23 produce characters that the getter does not
                    // map back.
                    hourString += Convert.ToChar((i + 97)).ToString();
                }
                WriteText("AllowedHours", hourString);
            }
        }

        //as name say if ll good its on 1 or true. idk
        public bool IsHourActive(int hour)
        {
            return ActiveHours.Contains(hour);
        }
        //you all know this because it is made environment stylish blabla! If active day is correct and active time is correcz it also must be active
        public bool IsNowActive
        {
            get
            {
                // This uses the local time. On a Tuesday at 14:30, AllowedDays must contain "2"
                // and AllowedHours must contain "o".
                return IsDayOfWeekActive(DateTime.Now.DayOfWeek) && IsHourActive(DateTime.Now.Hour);
            }
        }
        //gets the correct token node you used. just a path
        public HBNode GetTokenNodeByName(string tokenName)
        {

            // This returns null when no token of that name exists. The check reads every token's
            // entries through FindAllTokens.
            if (HasTokenByName(tokenName))
            {
                return GetSubNode("Tokens").GetSubNode(tokenName);
            }
            return null;
        }
    }

    public class HBKey : HBNode
    {
        /// <summary>
        /// This is the identity store path with "Keys" added, built separately from
        /// HBIdentitiesPath.
        /// </summary>
        public static string HBKeysRootPath = Path.Combine(HouseBaseRoot, "Controls", "Identity", "Keys");
        public HBKey(string houseBasePath) : base(houseBasePath) { }

        public string CompatibilityKey
        {
            get { return ReadText("CompatibilityKey"); }
            set { WriteText("CompatibilityKey", value); }
        }

        public string Description
        {
            get { return ReadText("Description"); }
            set { WriteText("Description", value); }
        }

        /// <summary>
        /// Each entry name under "Association" is a token name, and its value is read as a boolean.
        /// </summary>
        public Dictionary<string, bool> Association
        {
            get
            {
                var alist = new Dictionary<string, bool>();
                if (GetSubNode("Association").Exists() == false) return alist;

                foreach (var fieldName in GetSubNode("Association").FindAttributes("*.txt", true))
                {

                    var value = GetSubNode("Association").ReadBooleanText(fieldName);
                    alist.Add(fieldName, value);
                }
                return alist;
            }
            set
            {
                foreach (var pair in value)
                {
                    // Values are written as "True" or "False". As with the identity attributes,
                    // the setter merges and does not remove entries.
                    GetSubNode("Association").WriteText(pair.Key, pair.Value.ToString());
                }
            }
        }

        public bool IsAssociatedWithToken(string token)
        {
            var ass = Association;
            // The match is exact and case-sensitive. A token listed with False counts as not
            // associated, the same as an absent one.
            bool found = ass.Any(o => o.Key.Equals(token)) && ass.First(o => o.Key.Equals(token)).Value;
            return found;
        }

        public static List<HBKey> FindAll()
        {
            // Every child of the Keys root becomes an HBKey.
            var allKeys = new HBKey(HBKeysRootPath).SubNodes.Select(subNode => new HBKey(subNode.HouseBasePath)).ToList();
            return allKeys;
        }

        public static List<HBKey> FindAllAssociatedWithToken(string token)
        {
            var allKeys = new HBKey(HBKeysRootPath).SubNodes.Select(subNode => new HBKey(subNode.HouseBasePath)).Where(key => key.IsAssociatedWithToken(token)).ToList();
            return allKeys;
        }

        /// <summary>
        /// This filters a list the caller has already loaded, instead of listing the Keys root
        /// again.
        /// </summary>
        public static List<HBKey> FindAllAssociatedWithToken(List<HBKey> keys, string token)
        {
            var allKeys = keys.Where(key => key.IsAssociatedWithToken(token)).ToList();
            return allKeys;
        }

        public static HBKey FindByName(string name)
        {

            // The result is null when no key node has that name.
            if (new HBKey(HBKeysRootPath).GetSubNode(name).Exists())
            {
                var correctHBKey = new HBKey(HBKeysRootPath).GetSubNode(name);
                return new HBKey(correctHBKey.HouseBasePath);
            }
            else return null;

        }

        /// <summary>
        /// The instance it is called on is not used; everything works under HBKeysRootPath. An
        /// existing key has its CompatibilityKey cleared and its Description replaced, the same as
        /// a new one.
        /// </summary>
        public void AddKey(string name, string description = "")
        {
            HBNode key;

            if (new HBKey(HBKeysRootPath).GetSubNode(name).Exists())
            {
                key = new HBKey(HBKeysRootPath).GetSubNode(name);
                key.RenameHouseBaseNode(name);
            }
            else
            {
                new HBKey(HBKeysRootPath).GetSubNode(name).MakePath();
                key = new HBKey(HBKeysRootPath).GetSubNode(name);
            }
            key.WriteText("CompatibilityKey", "");
            key.WriteText("Description", description);
        }

        public void RemoveKey(HBKey removeKey)
        {
            if (removeKey.Exists()) removeKey.Delete();
        }

        public void RemoveKey(string name)
        {
            // An unknown name does nothing.
            if (new HBKey(HBKeysRootPath).GetSubNode(name).Exists()) new HBKey(HBKeysRootPath).GetSubNode(name).Delete();
        }
    }
}
