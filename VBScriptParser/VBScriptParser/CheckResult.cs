/*
 * Collects informational and error messages from semantic checks, and AggregateResult creates each
 * list lazily when there is something to merge.
 */
using System.Collections.Generic;
using System.Linq;

namespace VBScriptParser
{
    public class CheckResult
    {
        public List<string> Info { get; set; }
        public List<string> Error { get; set; }

        /// <summary>
        /// True when there are no errors, whether Error is null or empty.
        /// </summary>
        public bool Result {
            get {
                return (Error == null || !Error.Any());
            }
        }

        /// <summary>
        /// Appends the other result's messages, ignores a null argument, and returns this so that
        /// merges can be chained.
        /// </summary>
        public CheckResult AggregateResult(CheckResult result)
        {
            if (result != null)
            {
                if (Info == null && result.Info != null)
                {
                    Info = new List<string>();
                }
                if (result.Info != null)
                {
                    Info.AddRange(result.Info);
                }
                if (Error == null && result.Error != null)
                {
                    Error = new List<string>();
                }
                if (result.Error != null)
                {
                    Error.AddRange(result.Error);
                }
            }
            return this;
        }
    }
}
