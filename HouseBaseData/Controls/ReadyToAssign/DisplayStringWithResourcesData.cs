using Newtonsoft.Json;
using System;
using System.Resources;
using System.Runtime.Serialization;

/* 
 -----------------------------------------------------------------------------------------------------
 ATTENTION, THIS CLASS REPRESENTS API
 - DO NOT CHANGE ANYTHING ON HERE UNLESS YOU ARE SURE WHAT YOU ARE DOING
 - MAKE SURE TO NOT BREAK MODULES IN OTHER PROGRAMMING LANGUAGES THAT HANDLE THIS CLASS / STRUCTURE
 -----------------------------------------------------------------------------------------------------
*/

namespace HouseBaseData.Controls.ReadyToAssign
{
    /// <summary>
    /// Text shown to the user. It is either a literal message or a resource key with format
    /// parameters, and is stored as JSON.
    /// </summary>
    public class DisplayStringWithResourcesData
    {
        /// <summary>
        /// Defines the displayed message. Default is empty
        /// </summary>
        [JsonProperty("message")]
        [DataMember]
        public String Message
        {
            get;
            set;
        }


        /// <summary>
        /// Defines the resource ID, that will be translated according to current language. Default is empty
        /// </summary>
        [JsonProperty("resource")]
        [DataMember]
        public String Resource
        {
            get;
            set;
        }

        /// <summary>
        /// Defines the params that are used in the standard C# string.Format()
        /// </summary>
        [JsonProperty("parameters")]
        [DataMember]
        public Object[] Parameters
        {
            get;
            private set;
        }

        /// <summary>
        /// Keeps the array reference it is given, not a copy.
        /// </summary>
        public void SetParameters(params Object[] parameters)
        {
            Parameters = parameters;
        }

        public String GetString(ResourceManager resourceManager)
        {
            // A non-blank Message always wins over Resource. A message made only of whitespace
            // falls through to the resource lookup.
            if (!String.IsNullOrWhiteSpace(Message))
            {
                return Message;
            }
            else if (String.IsNullOrEmpty(Resource))
            {
                return String.Empty;
            }

            try
            {
                String resourceText = resourceManager.GetString(Resource);
                if (resourceText != null)
                {
                    if (Parameters != null)
                    {
                        Object[] formatParameters = (Object[])Parameters.Clone();
                        for (int i = 0; i < Parameters.Length; i++)
                        {
                            Object param = Parameters[i];
                            if (param != null)
                            {
                                // A parameter that itself names a resource, e.g. "on" looked up as
                                // "READY_TO_ASSIGN_TEXT_ON", is replaced by its translation. The
                                // replacement goes into a copy, so Parameters keeps its original
                                // values.
                                String paramResourceText = resourceManager.GetString("READY_TO_ASSIGN_TEXT_" + param.ToString().ToUpper());
                                if (paramResourceText != null)
                                {
                                    formatParameters[i] = paramResourceText;
                                }
                            }
                        }
                            
                        // A format item in the resource above the parameter count makes
                        // String.Format throw. The catch below rewraps that.
                        return String.Format(resourceText, formatParameters);
                    }
                    else
                    {
                        return resourceText;
                    }
                }
                else
                {
                    throw new Exception("Resource not found: " + Resource);
                }
            }
            catch (Exception e)
            {
                // Every failure, including a missing resource and a null resourceManager, is
                // rethrown with this class prefix and the original kept as the inner exception.
                throw new Exception("[DisplayStringWithResourcesData] GetString() " + e.Message, e);
            }
        }

        public static DisplayStringWithResourcesData DeserializeObject(String value)
        {
            try
            {
                // A blank string or invalid JSON gives null, never an exception.
                return String.IsNullOrWhiteSpace(value) ? null : JsonConvert.DeserializeObject<DisplayStringWithResourcesData>(value);
            }
            catch (Exception)
            {
                return null;
            }
        }

        public String SerializeObject()
        {
            // Null and default members are left out to keep the stored JSON short.
            return JsonConvert.SerializeObject(this,
                new JsonSerializerSettings
                {
                    DefaultValueHandling = DefaultValueHandling.Ignore
                });
        }
    }
}
