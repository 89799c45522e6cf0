using System;

namespace Knx.Auxiliary
{
	/// <summary>
	/// helper for log handling
	/// </summary>
	public class KnxLogHelper
	{
		public delegate void InfoLogHandler(string sInfoLog);

		public event InfoLogHandler OnInfoLog;

		public delegate void ErrorLogHandler(string sErrorLog);

		public event ErrorLogHandler OnErrorLog;

		private bool m_bEnableErrorLog = true;

		public bool bEnableErrorLog
		{
			set
			{
				m_bEnableErrorLog = value;
			}
			get
			{
				return m_bEnableErrorLog;
			}
		}

		private bool m_bEnableInfoLog = true;

		public bool bEnableInfoLog 
		{
			set
			{
				m_bEnableInfoLog = value;
			}
			get
			{
				return m_bEnableInfoLog;
			}
		}

		private bool m_bAddDateTimeInErrorLog = false;

		/// <summary>
		/// Should date time prefix be added to every error log
		/// </summary>
		public bool bAddDateTimeInErrorLog 
		{
			set
			{
				m_bAddDateTimeInErrorLog = value;
			}
			get
			{
				return m_bAddDateTimeInErrorLog;
			}
		}

		private bool m_bAddDateTimeInInfoLog = false;

		/// <summary>
		/// Should date time prefix be added to every info log
		/// </summary>
		public bool bAddDateTimeInInfoLog 
		{
			set
			{
				m_bAddDateTimeInInfoLog = value;
			}
			get
			{
				return m_bAddDateTimeInInfoLog;
			}
		}

		private string m_sSourceDescription = "";

		/// <summary>
		/// Description of the log source
		/// </summary>
		public string sSourceDescription
		{
			set
			{
				m_sSourceDescription = value;
			}
			get
			{
				return m_sSourceDescription;
			}
		}

		public bool IsInfoLogEnabled()
		{
			// A level counts as enabled only if it is switched on and at least one handler is
			// attached. Without the handler check, raising the event would throw on null.
			return ( ( OnInfoLog != null && m_bEnableInfoLog ) );
		}
		public bool IsErrorLogEnabled()
		{
			return ( ( OnErrorLog != null && m_bEnableErrorLog ) );
		}

		/// <summary>
		/// calls the OnInfoLog
		/// </summary>
		/// <param name="sInfoLog"></param>
		public void InfoLog( string sInfoLog )
		{
			if(this.IsInfoLogEnabled())
			{
				string sRealLog = sInfoLog;

				// The source description is added first, so with a date the result reads date,
				// then source, then message.
				if(m_sSourceDescription.Length > 0)
				{
					// For example, a source "GW" and the message "up" give "GW up". An empty
					// source adds nothing.
					sRealLog = m_sSourceDescription + " " + sRealLog;
				}
				
				if(m_bAddDateTimeInInfoLog)
				{
					// The date prefix uses the current culture's default format.
					sRealLog = System.DateTime.Now.ToString() + " " + sRealLog;
				}
				// Handlers run synchronously on the caller's thread. An exception thrown in a
				// handler reaches the caller.
				OnInfoLog(sRealLog);
			}
		}

		/// <summary>
		/// calls the OnErrorLog
		/// </summary>
		/// <param name="sErrorLog"></param>
		public void ErrorLog( string sErrorLog )
		{
			if(this.IsErrorLogEnabled())
			{
				string sRealLog = sErrorLog;
				
				// The source is added before the date, so the final order is date, then source,
				// then message.
				if(m_sSourceDescription.Length > 0)
				{
					sRealLog = m_sSourceDescription + " " + sRealLog;
				}
				
				if(m_bAddDateTimeInErrorLog)
				{
					sRealLog = System.DateTime.Now.ToString() + " " + sRealLog;
				}

				// Handlers run synchronously. A throwing handler propagates to the caller of
				// ErrorLog.
				OnErrorLog(sRealLog);
			}
		}
	}
}
