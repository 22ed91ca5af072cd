/*
 * Wraps a COM high-resolution timer control so it can be hosted on Windows Forms through AxHost.
 * Its properties and methods are forwarded to the control's interface, and the control's timer
 * callback is relayed as a .NET event. AxHost calls AttachInterfaces to get that interface. It
 * then calls CreateSink to connect a multicaster object to the control's event connection point,
 * and DetachSink disconnects it. The multicaster calls back into RaiseOnTimer, which fires Timer.
 * Until AttachInterfaces succeeds the interface field stays null, so most members throw
 * InvalidActiveXStateException.
 */
using System;
using Microsoft.Win32;
using System.Runtime.InteropServices;
using System.ComponentModel;
using System.Windows.Forms;
namespace AxHIRESTIMERLib
{

	[System.Windows.Forms.AxHost.ClsidAttribute("{f36f6847-d389-11d1-8968-006097aa579e}")]
	[System.ComponentModel.DefaultEventAttribute("Timer")]
	[System.ComponentModel.DesignTimeVisibleAttribute(true)]
	public class AxHiResTimer : AxHost
	{
        /// <summary>
        /// Stays null until AttachInterfaces obtains the control, and every forwarding member
        /// checks it before calling through.
        /// </summary>
        private HIRESTIMERLib._DHiResTimer ocx = null;
	
		private AxHiResTimerEventMulticaster eventMulticaster = null;
		/// <summary>
		/// Holds the link made in CreateSink between the control's event source and the
		/// multicaster, so that DetachSink can disconnect it.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;
	
		public AxHiResTimer() : 
				base("f36f6847-d389-11d1-8968-006097aa579e")
		{
			// Routes the host's about-box request to AboutBox, which forwards it to the control.
			SetAboutBoxDelegate(new AboutBoxDelegate(this.AboutBox));
		}
	
		[DispId(1)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int Interval
		{
			get 
			{
                if( ocx == null )
                    throw new AxHost.InvalidActiveXStateException("Interval", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Interval;
			}
			set
			{
                if( ocx == null )
                    throw new AxHost.InvalidActiveXStateException("Interval", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Interval = value;
			}
		}
	
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		[DispId(-514)]
		[System.ComponentModel.Browsable(true)]
		public override bool Enabled
		{
			get 
			{
                // Unlike the other properties, this getter falls back to the base value instead of
                // throwing when no control is attached or properties are not valid.
                if( ocx != null && PropsValid())
                    return ocx.Enabled;
                else
					return base.Enabled;
			}
			set
			{
				// Stores the value on the base first, so it is kept even when no control is
				// attached yet.
				base.Enabled = value;
                if( ocx != null)
					ocx.Enabled = value;
			}
		}
	
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		[DispId(2)]
		public virtual int EventsMissed
		{
			get 
			{
                if( ocx == null )
                    throw new AxHost.InvalidActiveXStateException("EventsMissed", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.EventsMissed;
			}
			set
			{
                if( ocx == null )
                    throw new AxHost.InvalidActiveXStateException("EventsMissed", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.EventsMissed = value;
			}
		}
	
		[DispId(3)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string Version
		{
			get 
			{
                if( ocx == null )
                    throw new AxHost.InvalidActiveXStateException("Version", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Version;
			}
			set
			{
                if( ocx == null )
                    throw new AxHost.InvalidActiveXStateException("Version", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Version = value;
			}
		}

		public event System.EventHandler Timer;
		public virtual void AboutBox()
		{
			if(ocx == null)
				throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.AboutBox();
		}
	
		public virtual void StopTimer()
		{
			if(ocx == null)
				throw new AxHost.InvalidActiveXStateException("StopTimer", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.StopTimer();
		}
	
		public virtual void StartTimer()
		{
			if(ocx == null)
				throw new AxHost.InvalidActiveXStateException("StartTimer", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.StartTimer();
		}
	
		protected override void CreateSink()
		{
			try 
			{
				eventMulticaster = new AxHiResTimerEventMulticaster(this);
				// Subscribes the multicaster to the control's event interface; any failure is
				// swallowed, and Timer then simply never fires.
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(HIRESTIMERLib._DHiResTimerEvents));
			}
			catch (Exception )
			{
			}
		}
	
		protected override void DetachSink()
		{
			try 
			{
				// Any exception here, including one raised when no connection was made, is
				// swallowed.
				cookie.Disconnect();
			}
			catch (Exception )
			{
			}
		}
	
		protected override void AttachInterfaces()
		{
			try 
			{
				// If the cast fails, the field stays null, so later calls throw
				// InvalidActiveXStateException.
				ocx = (HIRESTIMERLib._DHiResTimer)GetOcx();
			}
			catch (Exception )
			{
			}
		}
		internal void RaiseOnTimer(object sender,System.EventArgs e)
		{
			// Skips raising when no handler is subscribed.
			if(Timer!=null)
				Timer(sender,e);		}
	
	}


	/// <summary>
	/// Receives the control's callbacks through the connection point and forwards each one to the
	/// host that owns it.
	/// </summary>
	public class AxHiResTimerEventMulticaster: HIRESTIMERLib._DHiResTimerEvents
	{
		private AxHiResTimer parent;
        public AxHiResTimerEventMulticaster(AxHiResTimer parent)
		{
			this.parent=parent;
		}
	
		// Timer - Convert args to EventArgs and fire "Timer" event on parent
		public virtual void Timer()
		{
			EventArgs e=new System.EventArgs();
			// Passes the host rather than the multicaster as sender, along with empty EventArgs.
			parent.RaiseOnTimer(parent,e);		}
	}
}
