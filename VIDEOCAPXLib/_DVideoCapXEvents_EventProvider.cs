/*
 * Connects .NET event subscriptions to a COM connection point. Each add_ method creates a new sink
 * helper, registers it with the source's connection point, and stores the returned cookie and the
 * handler on it. The matching remove_ method finds that helper, unregisters it by cookie and drops
 * it. Init looks up the connection point on the first subscription, using the container passed to
 * the constructor. The connection point is released when the last helper is removed, so the next
 * subscription looks it up again. Every add and remove method locks the instance and shares the
 * helper list and connection point fields, and each event follows the same pattern with only its
 * delegate type and helper field differing.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
namespace VIDEOCAPXLib
{
	// Type definition for _DVideoCapXEvents_EventProvider
	internal sealed partial class _DVideoCapXEvents_EventProvider : VIDEOCAPXLib._DVideoCapXEvents_Event, IDisposable
	{
		// Private implementation.
		private IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Sink helpers that are currently advised, one for each successful add call. It is null
		/// before the first subscription and null again after the last helper is removed, and that
		/// null is what lets the remove methods return early.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Connection point that Init obtains from the container. It is null until the first add
		/// call and is set back to null once the COM reference is released after the final removal,
		/// which makes the next add call run Init again.
		/// </summary>
		private IConnectionPoint m_ConnectionPoint;
		/// <summary>
		/// Looks up the connection point for the fixed interface id in the byte array and starts an
		/// empty helper list. Only the add methods call it, while they hold the instance lock and
		/// only when the connection point is null.
		/// </summary>
		private void Init()
		{
			IConnectionPoint pCP = null;
			// Guid built from sixteen raw bytes in the byte-array constructor's order. It selects
			// which outgoing interface of the source the connection point is requested for.
			Guid guid = new Guid(new byte[] { 6, 176, 47, 145, 154, 221, 211, 17, 189, 141, 218, 175, 203, 141, 147, 120 });
			// The out parameter receives the connection point. The interop declaration turns a
			// failed lookup into an exception, so the lines below do not run and both fields keep
			// their previous values.
			m_ConnectionPointContainer.FindConnectionPoint(ref guid, out pCP);
			m_ConnectionPoint = pCP;
			// A fresh list for the helper that the calling add method is about to advise.
			m_aEventSinkHelpers = new ArrayList();
		}
		#region _DVideoCapXEvents_Event implementation
		/// <summary>
		/// Subscribes one handler. Every call creates and advises its own sink helper, so adding
		/// the same handler twice opens two connections, and each one needs its own remove call.
		/// </summary>
		public void add_CaptureStart(VIDEOCAPXLib._DVideoCapXEvents_CaptureStartEventHandler handler)
		{
			// A single lock on the instance guards every add and remove method. This way, no two
			// of them can run the lazy Init or change the list and connection point at the same
			// time.
			lock(this)
			{
				// Covers the first subscription and the first one after the last helper was
				// removed. Both cases look up the connection point and start a new list.
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				// Advise hands the helper to the COM source and returns a cookie that identifies
				// this connection. If Advise throws, the helper never reaches the list.
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				// Unadvise accepts only this cookie, so it has to be kept on the helper for the
				// remove method.
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				// Only this event's field is set on the new helper. The remove method finds the
				// helper again by comparing this field with the handler it receives.
				_dVideoCapXEvents_SinkHelper.m_CaptureStartDelegate = handler;
				// The helper is listed only after Advise has succeeded.
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Unsubscribes the first helper whose CaptureStart handler equals the given one, using
		/// delegate equality (same method and same target). Each call removes at most one entry, so
		/// a handler added twice needs two calls.
		/// </summary>
		public void remove_CaptureStart(VIDEOCAPXLib._DVideoCapXEvents_CaptureStartEventHandler handler)
		{
			lock(this)
			{
				// Either nothing was subscribed, or everything was already removed and the fields
				// were reset, so there is nothing to match.
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				// Count taken before any removal. It bounds the loop and later shows whether this
				// removal empties the list.
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					// Helpers created for other events hold null in this field. The null check
					// skips them before Equals is called.
					if ((null != sinkHelper.m_CaptureStartDelegate) && (sinkHelper.m_CaptureStartDelegate.Equals(handler)))
					{
						// The loop exits right after this removal, so the indexes that shift down
						// are never read.
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						// nLimit is the count before RemoveAt, so 1 means the list is now empty.
						// After two adds, the first removal sees 2 and keeps the connection point,
						// and the second sees 1 and releases it.
						if (nLimit <= 1)
						{
							// Drops the runtime callable wrapper's reference to the COM connection
							// point. The fields are cleared next so that no later call uses the
							// released object.
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							// Nulling the list as well makes later remove calls return early and
							// makes the next add call run Init.
							m_aEventSinkHelpers = null;
						}
						// Stops after the first match.
						break;
					}
				}
			}
		}
		/// <summary>
		/// Subscribes a CaptureEnd handler with the same steps as add_CaptureStart, storing it in
		/// the helper's CaptureEnd field. Helpers for other events stay on the same connection
		/// point and the same list.
		/// </summary>
		public void add_CaptureEnd(VIDEOCAPXLib._DVideoCapXEvents_CaptureEndEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_CaptureEndDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Matches only helpers whose CaptureEnd field equals the handler. The count covers helpers
		/// of every event together, so the connection point is released only when this removal
		/// leaves no helper of any kind.
		/// </summary>
		public void remove_CaptureEnd(VIDEOCAPXLib._DVideoCapXEvents_CaptureEndEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_CaptureEndDelegate) && (sinkHelper.m_CaptureEndDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Advises a new helper that carries only the Click handler. Each connection gets its own
		/// cookie, which is how each remove call unregisters exactly one helper.
		/// </summary>
		public void add_Click(VIDEOCAPXLib._DVideoCapXEvents_ClickEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_ClickDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Scans the shared list in insertion order. If the same Click handler was added twice, the
		/// earlier subscription is unadvised first.
		/// </summary>
		public void remove_Click(VIDEOCAPXLib._DVideoCapXEvents_ClickEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_ClickDelegate) && (sinkHelper.m_ClickDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Uses the same lazy lookup as the other add methods. If a removal emptied the list, Init
		/// runs again here before the DblClick helper is advised.
		/// </summary>
		public void add_DblClick(VIDEOCAPXLib._DVideoCapXEvents_DblClickEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_DblClickDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// A handler that was never added, or was added for a different event, matches nothing. The
		/// call then returns after the full scan without changing any state.
		/// </summary>
		public void remove_DblClick(VIDEOCAPXLib._DVideoCapXEvents_DblClickEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_DblClickDelegate) && (sinkHelper.m_DblClickDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Registers the ConnectionRequest handler on its own helper. The lock is held across
		/// Advise, so a remove call on another thread waits until the helper is in the list.
		/// </summary>
		public void add_ConnectionRequest(VIDEOCAPXLib._DVideoCapXEvents_ConnectionRequestEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_ConnectionRequestDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Unadvises the first helper whose ConnectionRequest field equals the handler. It then
		/// frees the connection point if that helper was the only one left.
		/// </summary>
		public void remove_ConnectionRequest(VIDEOCAPXLib._DVideoCapXEvents_ConnectionRequestEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_ConnectionRequestDelegate) && (sinkHelper.m_ConnectionRequestDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Subscribes a PlayerEnd handler on a newly advised helper and records the helper's cookie
		/// for the matching remove call.
		/// </summary>
		public void add_PlayerEnd(VIDEOCAPXLib._DVideoCapXEvents_PlayerEndEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_PlayerEndDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Removes one PlayerEnd subscription. If the list is null because every helper was already
		/// removed, it returns before touching the connection point field, which is null then too.
		/// </summary>
		public void remove_PlayerEnd(VIDEOCAPXLib._DVideoCapXEvents_PlayerEndEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_PlayerEndDelegate) && (sinkHelper.m_PlayerEndDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Adds a PlayerChangeState subscription. Because each add creates a separate helper, the
		/// number of advised connections equals the number of successful add calls across all
		/// events.
		/// </summary>
		public void add_PlayerChangeState(VIDEOCAPXLib._DVideoCapXEvents_PlayerChangeStateEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_PlayerChangeStateDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Unsubscribes by delegate equality on the PlayerChangeState field. A different delegate
		/// instance for the same method and target still matches.
		/// </summary>
		public void remove_PlayerChangeState(VIDEOCAPXLib._DVideoCapXEvents_PlayerChangeStateEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_PlayerChangeStateDelegate) && (sinkHelper.m_PlayerChangeStateDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Advises a helper for RecompressCompleted. If the connection point was released after an
		/// earlier last removal, it is looked up again first.
		/// </summary>
		public void add_RecompressCompleted(VIDEOCAPXLib._DVideoCapXEvents_RecompressCompletedEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_RecompressCompletedDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Looks for the RecompressCompleted handler among helpers of all events. Three live
		/// helpers give nLimit 3, so removing one leaves the connection point in place.
		/// </summary>
		public void remove_RecompressCompleted(VIDEOCAPXLib._DVideoCapXEvents_RecompressCompletedEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_RecompressCompletedDelegate) && (sinkHelper.m_RecompressCompletedDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Subscribes a MouseDown handler, storing the helper's cookie before the helper is added
		/// to the list.
		/// </summary>
		public void add_MouseDown(VIDEOCAPXLib._DVideoCapXEvents_MouseDownEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_MouseDownDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Removes the first MouseDown helper equal to the handler and unadvises it by its stored
		/// cookie. The list and connection point are reset only when it was the last helper.
		/// </summary>
		public void remove_MouseDown(VIDEOCAPXLib._DVideoCapXEvents_MouseDownEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_MouseDownDelegate) && (sinkHelper.m_MouseDownDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Adds a MouseMove subscription on a helper of its own, advised under the shared instance
		/// lock.
		/// </summary>
		public void add_MouseMove(VIDEOCAPXLib._DVideoCapXEvents_MouseMoveEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_MouseMoveDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Unsubscribes one MouseMove handler. A repeated call with the same handler removes the
		/// next equal helper, if one is left.
		/// </summary>
		public void remove_MouseMove(VIDEOCAPXLib._DVideoCapXEvents_MouseMoveEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_MouseMoveDelegate) && (sinkHelper.m_MouseMoveDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Subscribes a MouseUp handler, using the same cookie and list bookkeeping as every other
		/// add method.
		/// </summary>
		public void add_MouseUp(VIDEOCAPXLib._DVideoCapXEvents_MouseUpEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_MouseUpDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Finds the MouseUp helper by comparing its MouseUp field, unadvises it and, if the list
		/// is now empty, releases and clears the shared connection point.
		/// </summary>
		public void remove_MouseUp(VIDEOCAPXLib._DVideoCapXEvents_MouseUpEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_MouseUpDelegate) && (sinkHelper.m_MouseUpDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Advises a new helper holding only the KeyDown handler and keeps it in the list so it can
		/// be unadvised later.
		/// </summary>
		public void add_KeyDown(VIDEOCAPXLib._DVideoCapXEvents_KeyDownEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_KeyDownDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Removes the first KeyDown match. Helpers for other events are passed over because their
		/// KeyDown field is null.
		/// </summary>
		public void remove_KeyDown(VIDEOCAPXLib._DVideoCapXEvents_KeyDownEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_KeyDownDelegate) && (sinkHelper.m_KeyDownDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Subscribes a KeyPress handler. Init runs first only when no connection point is
		/// currently held.
		/// </summary>
		public void add_KeyPress(VIDEOCAPXLib._DVideoCapXEvents_KeyPressEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_KeyPressDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Unadvises one KeyPress subscription. When nLimit was 1 before removal, the connection
		/// point reference is released and both fields return to null.
		/// </summary>
		public void remove_KeyPress(VIDEOCAPXLib._DVideoCapXEvents_KeyPressEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_KeyPressDelegate) && (sinkHelper.m_KeyPressDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Adds a KeyUp subscription on a freshly advised helper.
		/// </summary>
		public void add_KeyUp(VIDEOCAPXLib._DVideoCapXEvents_KeyUpEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_KeyUpDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Removes the first helper whose KeyUp field equals the handler. Entries after it shift
		/// down, but the loop has already stopped.
		/// </summary>
		public void remove_KeyUp(VIDEOCAPXLib._DVideoCapXEvents_KeyUpEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_KeyUpDelegate) && (sinkHelper.m_KeyUpDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Subscribes a FullscreenLost handler with its own cookie, independent of any other
		/// subscription to the same event.
		/// </summary>
		public void add_FullscreenLost(VIDEOCAPXLib._DVideoCapXEvents_FullscreenLostEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_FullscreenLostDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Unsubscribes one FullscreenLost handler. The early return covers the state before any
		/// add and the state after the last removal.
		/// </summary>
		public void remove_FullscreenLost(VIDEOCAPXLib._DVideoCapXEvents_FullscreenLostEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_FullscreenLostDelegate) && (sinkHelper.m_FullscreenLostDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Advises a helper carrying the RecompressProgress handler and lists it under the instance
		/// lock.
		/// </summary>
		public void add_RecompressProgress(VIDEOCAPXLib._DVideoCapXEvents_RecompressProgressEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_RecompressProgressDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Matches the RecompressProgress field against the handler and removes only the first
		/// equal helper, releasing the connection point if it was the last.
		/// </summary>
		public void remove_RecompressProgress(VIDEOCAPXLib._DVideoCapXEvents_RecompressProgressEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_RecompressProgressDelegate) && (sinkHelper.m_RecompressProgressDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Subscribes a CaptureReady handler by advising a new helper on the shared connection
		/// point.
		/// </summary>
		public void add_CaptureReady(VIDEOCAPXLib._DVideoCapXEvents_CaptureReadyEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_CaptureReadyDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Removes one CaptureReady subscription. The helper is taken out of the list and then
		/// unadvised using the cookie stored at add time.
		/// </summary>
		public void remove_CaptureReady(VIDEOCAPXLib._DVideoCapXEvents_CaptureReadyEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_CaptureReadyDelegate) && (sinkHelper.m_CaptureReadyDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Adds a DeviceLost subscription, running Init first if this is the only live
		/// subscription.
		/// </summary>
		public void add_DeviceLost(VIDEOCAPXLib._DVideoCapXEvents_DeviceLostEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_DeviceLostDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Unadvises the first DeviceLost helper equal to the handler. With nLimit of 1 the shared
		/// state is torn down so a later add starts fresh.
		/// </summary>
		public void remove_DeviceLost(VIDEOCAPXLib._DVideoCapXEvents_DeviceLostEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_DeviceLostDelegate) && (sinkHelper.m_DeviceLostDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Subscribes a NewFrame handler on a helper of its own, recording its cookie for removal.
		/// </summary>
		public void add_NewFrame(VIDEOCAPXLib._DVideoCapXEvents_NewFrameEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_NewFrameDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Removes the first NewFrame match, leaving other NewFrame subscriptions and helpers for
		/// other events advised.
		/// </summary>
		public void remove_NewFrame(VIDEOCAPXLib._DVideoCapXEvents_NewFrameEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_NewFrameDelegate) && (sinkHelper.m_NewFrameDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Advises a helper holding the OnStatus handler. Each call adds one entry, even if the
		/// same handler is already subscribed.
		/// </summary>
		public void add_OnStatus(VIDEOCAPXLib._DVideoCapXEvents_OnStatusEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_OnStatusDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Unsubscribes one OnStatus handler by delegate equality, releasing the connection point
		/// only when no helper remains.
		/// </summary>
		public void remove_OnStatus(VIDEOCAPXLib._DVideoCapXEvents_OnStatusEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_OnStatusDelegate) && (sinkHelper.m_OnStatusDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Subscribes an HTTPUploadProgress handler with the same lazy Init, Advise, cookie and
		/// list steps as the other add methods.
		/// </summary>
		public void add_HTTPUploadProgress(VIDEOCAPXLib._DVideoCapXEvents_HTTPUploadProgressEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_HTTPUploadProgressDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Removes the first helper whose HTTPUploadProgress field equals the handler and unadvises
		/// it by cookie.
		/// </summary>
		public void remove_HTTPUploadProgress(VIDEOCAPXLib._DVideoCapXEvents_HTTPUploadProgressEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_HTTPUploadProgressDelegate) && (sinkHelper.m_HTTPUploadProgressDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// Adds a ConnectionClosed subscription on a newly advised helper.
		/// </summary>
		public void add_ConnectionClosed(VIDEOCAPXLib._DVideoCapXEvents_ConnectionClosedEventHandler handler)
		{
			lock(this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				VIDEOCAPXLib._DVideoCapXEvents_SinkHelper _dVideoCapXEvents_SinkHelper = new VIDEOCAPXLib._DVideoCapXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise((_dVideoCapXEvents_SinkHelper), out cookie);
				_dVideoCapXEvents_SinkHelper.m_dwCookie = cookie;
				_dVideoCapXEvents_SinkHelper.m_ConnectionClosedDelegate = handler;
				m_aEventSinkHelpers.Add(_dVideoCapXEvents_SinkHelper);
			}
		}
		/// <summary>
		/// Unsubscribes one ConnectionClosed handler. If it was the last helper of any event, the
		/// COM connection point is released and both fields are cleared.
		/// </summary>
		public void remove_ConnectionClosed(VIDEOCAPXLib._DVideoCapXEvents_ConnectionClosedEventHandler handler)
		{
			lock(this)
			{
				if (m_aEventSinkHelpers == null)
				{
					return;
				}
				int nLimit = m_aEventSinkHelpers.Count;
				for (int i = 0; i < nLimit; i++)
				{
					VIDEOCAPXLib._DVideoCapXEvents_SinkHelper sinkHelper = (VIDEOCAPXLib._DVideoCapXEvents_SinkHelper)m_aEventSinkHelpers[i];
					if ((null != sinkHelper.m_ConnectionClosedDelegate) && (sinkHelper.m_ConnectionClosedDelegate.Equals(handler)))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						if (nLimit <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		#endregion
		/// <summary>
		/// Stores the event source cast to IConnectionPointContainer, so a source that does not
		/// implement it fails here with an InvalidCastException. No connection point is looked up
		/// until the first add call.
		/// </summary>
		public _DVideoCapXEvents_EventProvider(Object source) { m_ConnectionPointContainer = (IConnectionPointContainer)source; }
		/// <summary>
		/// Invokes Object.Finalize through reflection on this instance; invoking a virtual method
		/// this way dispatches to the most derived override. SuppressFinalize then keeps the
		/// garbage collector from running finalization again for this object.
		/// </summary>
		public void Dispose() { typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null); System.GC.SuppressFinalize(this); }
	}
}
