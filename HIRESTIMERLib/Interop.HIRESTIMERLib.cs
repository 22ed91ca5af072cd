/*
 * Declares the COM interop surface for a timer control and bridges its COM events to .NET events.
 * HiResTimerClass forwards property and method calls to the COM object by dispatch ID. Subscribing
 * to Timer goes through _DHiResTimerEvents_EventProvider. On the first subscription it finds the
 * connection point for _DHiResTimerEvents. Each handler then gets its own sink helper, registered
 * with Advise. When the COM source fires Timer on a sink, the sink invokes its stored delegate.
 * Removing the last handler, or disposing the provider, unadvises the sinks and drops the
 * connection point, so a later subscription starts over.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Security;
using System.Security.Permissions;
namespace HIRESTIMERLib {
	[ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), ComSourceInterfaces("HIRESTIMERLib._DHiResTimerEvents\0\0"), Guid("F36F6847-D389-11D1-8968-006097AA579E")]
	[ClassInterface(ClassInterfaceType.None)]
	public partial class HiResTimerClass : _DHiResTimer, HiResTimer, _DHiResTimerEvents_Event
	{
		/// <summary>
		/// These extern InternalCall members have no managed body; the runtime forwards each access
		/// to the COM object by the DispId shown, which matches _DHiResTimer's.
		/// </summary>
		[DispId(1)]
		public virtual extern int Interval
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		/// <summary>
		/// -514 is the standard OLE dispatch ID for the Enabled property.
		/// </summary>
		[DispId(-514)]
		public virtual extern bool Enabled
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[DispId(2)]
		public virtual extern int EventsMissed
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[DispId(3)]
		public virtual extern string Version
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		public virtual extern event _DHiResTimerEvents_TimerEventHandler Timer;

		[DispId(4)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void StartTimer();

		[DispId(5)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void StopTimer();

		/// <summary>
		/// -552 is the standard OLE dispatch ID for AboutBox.
		/// </summary>
		[DispId(-552)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void AboutBox();
	}

	/// <summary>
	/// One instance per subscribed delegate; the COM source calls Timer on it through the
	/// _DHiResTimerEvents dispatch interface.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	internal sealed class _DHiResTimerEvents_SinkHelper : _DHiResTimerEvents
	{
		public _DHiResTimerEvents_TimerEventHandler m_TimerDelegate;
		/// <summary>
		/// Cookie returned by Advise, needed later to Unadvise this sink.
		/// </summary>
		public int m_dwCookie;

		internal _DHiResTimerEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_TimerDelegate = null;
		}

		public void Timer()
		{
			// The delegate is set only after Advise returns, so a call arriving in between finds
			// null and is ignored.
			if (m_TimerDelegate != null)
			{
				m_TimerDelegate();
			}
		}
	}

	internal sealed partial class _DHiResTimerEvents_EventProvider : _DHiResTimerEvents_Event, IDisposable
	{
		/// <summary>
		/// The connection point and sink list are null until the first add, and null again after
		/// the last removal or Dispose.
		/// </summary>
		private UCOMIConnectionPointContainer m_ConnectionPointContainer;
		private ArrayList m_aEventSinkHelpers;
		private UCOMIConnectionPoint m_ConnectionPoint;

		public _DHiResTimerEvents_EventProvider(object connectionPointContainer)
		{
			m_ConnectionPointContainer = (UCOMIConnectionPointContainer)connectionPointContainer;
		}

		private void Init()
		{
			UCOMIConnectionPoint connectionPoint = null;
			// The same GUID as _DHiResTimerEvents, selecting that interface's connection point.
			Guid eventsGuid = new Guid("F36F6846-D389-11D1-8968-006097AA579E");
			m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out connectionPoint);
			m_ConnectionPoint = connectionPoint;
			m_aEventSinkHelpers = new ArrayList();
		}

		public event _DHiResTimerEvents_TimerEventHandler Timer
		{
			add
			{
				lock (this)
				{
					// Lazy setup, repeated after the last handler is removed, because removal
					// nulls the connection point.
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_DHiResTimerEvents_SinkHelper sinkHelper = new _DHiResTimerEvents_SinkHelper();
					int cookie = 0;
					// If Advise throws, the sink is never added to the list, so it leaves nothing
					// to unadvise.
					m_ConnectionPoint.Advise(sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_TimerDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					// The count is read once, before the loop; the loop breaks right after
					// RemoveAt, so the shifted list is never read with a stale count. With no list
					// (nothing added yet, or the last sink gone) there is nothing to remove.
					int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
					for (int index = 0; index < count; index++)
					{
						_DHiResTimerEvents_SinkHelper sinkHelper = (_DHiResTimerEvents_SinkHelper)m_aEventSinkHelpers[index];
						// Delegate equality compares target and method; only the first match is
						// removed, so a handler added twice needs two removals.
						if (sinkHelper.m_TimerDelegate != null && sinkHelper.m_TimerDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							// count is the size before removal, so count 1 means the list is now
							// empty and the provider resets; the next add calls Init again.
							if (count <= 1)
							{
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		public void Dispose()
		{
			ReleaseEventSinks();
			GC.SuppressFinalize(this);
		}

		private void ReleaseEventSinks()
		{
			lock (this)
			{
				// A null connection point means nothing is advised, so Dispose does nothing after
				// the last removal.
				if (m_ConnectionPoint != null)
				{
					foreach (_DHiResTimerEvents_SinkHelper sinkHelper in m_aEventSinkHelpers)
					{
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
					}
					m_ConnectionPoint = null;
					m_aEventSinkHelpers = null;
				}
			}
		}
	}

	/// <summary>
	/// Dispatch interface of the control; the coclass interface HiResTimer shares its GUID.
	/// </summary>
	[ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("F36F6845-D389-11D1-8968-006097AA579E")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FHidden)]
	public interface _DHiResTimer
	{
		[DispId(1)]
		int Interval
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[DispId(-514)]
		bool Enabled
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[DispId(2)]
		int EventsMissed
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[DispId(3)]
		string Version
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[DispId(4)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void StartTimer();

		[DispId(5)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void StopTimer();

		[DispId(-552)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void AboutBox();
	}

	[ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("F36F6846-D389-11D1-8968-006097AA579E")]
	public interface _DHiResTimerEvents
	{
		[DispId(1)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void Timer();
	}

	[ComVisible(false)]
	public delegate void _DHiResTimerEvents_TimerEventHandler();

	/// <summary>
	/// The CoClass attribute lets code write new HiResTimer(), which creates a HiResTimerClass.
	/// </summary>
	[ComImport, CoClass(typeof(HiResTimerClass)), Guid("F36F6845-D389-11D1-8968-006097AA579E")]
	public interface HiResTimer : _DHiResTimer, _DHiResTimerEvents_Event
	{
	}

	/// <summary>
	/// ComEventInterface tells the runtime to route Timer add and remove through
	/// _DHiResTimerEvents_EventProvider.
	/// </summary>
	[ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
	[ComEventInterface(typeof(_DHiResTimerEvents), typeof(_DHiResTimerEvents_EventProvider))]
	public interface _DHiResTimerEvents_Event
	{
		event _DHiResTimerEvents_TimerEventHandler Timer;
	}

}
