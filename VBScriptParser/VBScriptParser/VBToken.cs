/*
 * Base class for every node of the parse tree, whose Terminal attributes also make it the token
 * type for EOF, error, whitespace, comma, parentheses and NewLine. Each instance gets an Id from a
 * static counter, and FindToken and IsTokenTheSame use that Id to locate nodes. Subclasses fill
 * Keywords and Parameters and then call CheckSemantic here, which checks keywords against a
 * whitelist and parameters against a blacklist.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.Serialization;

using bsn.GoldParser.Parser;
using bsn.GoldParser.Semantic;

using VBScriptParser.ParserLogic;

namespace VBScriptParser
{
    [Terminal("(EOF)")]
    [Terminal("(Error)")]
    [Terminal("(Whitespace)")]
    [Terminal(",")]
    [Terminal("(")]
    [Terminal(")")]
    [Terminal("NewLine")]
    [Serializable]
    public class VBToken : SemanticToken, ISerializable
    {
        /// <summary>
        /// Shared by all instances and incremented by every parameterless construction, so ids
        /// follow creation order. Deserialized tokens restore their stored Id without touching the
        /// counter.
        /// </summary>
        static int _counter;
        int _id;
        public List<string> Keywords = new List<string>();
        public List<string> Parameters = new List<string>();
        public bool IsAllowed = false;

        public VBToken()
        {
            _id = _counter++;
        }

        public int Id
        {
            get { return _id; }
            set { _id = value; }
        }

        public virtual void RemoveElement(VBToken token)
        {
        }

        public virtual void AddElement(VBToken followToken, VBToken addToken)
        {
        }

        /// <summary>
        /// Two nulls count as the same; otherwise the Ids must match, and with exactCompare the
        /// ToString texts must also match, ignoring case.
        /// </summary>
        public bool IsTokenTheSame(VBToken token1, VBToken token2, bool exactCompare = false)
        {
            if (token1 == null && token2 == null)
            {
                return true;
            }

            if (token1 == null || token2 == null)
            {
                return false;
            }
            return (token1.Id == token2.Id) && (!exactCompare || token1.ToString().Equals(token2.ToString(), StringComparison.CurrentCultureIgnoreCase));
        }

        /// <summary>
        /// int.MinValue acts as a null id and matches only a null token. With exactCompare, the
        /// token's text is compared with the number's text.
        /// </summary>
        public bool IsTokenTheSame(VBToken token1, int token2, bool exactCompare = false)
        {
            if (token1 == null && token2 == int.MinValue)
            {
                return true;
            }

            if (token1 == null || token2 == int.MinValue)
            {
                return false;
            }
            return (token1.Id == token2) && (!exactCompare || token1.ToString().Equals(token2.ToString(), StringComparison.CurrentCultureIgnoreCase));
        }

        /// <summary>
        /// A keyword is accepted only if the whitelist contains it, and a parameter is rejected
        /// only if the blacklist contains it, both ignoring case. For example, keyword "Dim" with
        /// whitelist ["dim"] adds Info "keyword: 'Dim' whitelisted". Distinct removes exact
        /// duplicates only, so "Dim" and "dim" are both reported.
        /// </summary>
        public virtual CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            var retval = new CheckResult();
            if (Keywords != null)
            {
                foreach (var keyword in Keywords.Distinct())
                {
                    if (whiteList.Any(o => o.Equals(keyword, StringComparison.CurrentCultureIgnoreCase)))
                    {

                        if (retval.Info == null)
                        {
                            retval.Info = new List<string>();
                        }
                        retval.Info.Add("keyword: '" + keyword + "' whitelisted");
                    }
                    else
                    {
                        if (retval.Error == null)
                        {
                            retval.Error = new List<string>();
                        }
                        retval.Error.Add("keyword: '" + keyword + "' is not whitelisted");
                    }
                }
            }
            if (Parameters != null)
            {
                foreach (var para in Parameters.Distinct())
                {
                    if (!blackList.Any(o => o.Equals(para, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        if (retval.Info == null)
                        {
                            retval.Info = new List<string>();
                        }
                        retval.Info.Add("parameter: '" + para + "' not blacklisted");
                    }
                    else
                    {
                        if (retval.Error == null)
                        {
                            retval.Error = new List<string>();
                        }
                        retval.Error.Add("parameter: '" + para + "' is blacklisted");
                    }
                }
            }
            return retval;
        }

        #region ISerializable Members

        /// <summary>
        /// Only the Id is written, under key "i"; Keywords, Parameters and IsAllowed are not
        /// stored.
        /// </summary>
        public virtual void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            info.AddValue("i", Id);
        }

        public VBToken(SerializationInfo info, StreamingContext context)
        {
            Id = info.GetInt32("i");
        }

        #endregion

        /// <summary>
        /// Subclasses override this to search their children, and this base version matches only
        /// the token's own Id.
        /// </summary>
        public virtual VBToken FindToken(int id)
        {
            if (id != Id)
            {
                return null;
            }
            return this;
        }
    }
}
