// Stand-in for System.Windows.Forms.AxHost, the ActiveX container: Mono's AxHost has no COM, so it
// can't create a control. AxHiResTimer : AxHost in namespace AxHIRESTIMERLib binds to this class.
// It holds only what AxHiResTimer and Form1's designer code use.
using System;
using System.ComponentModel;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using HIRESTIMERLib;

namespace AxHIRESTIMERLib
{
	public class AxHost : Control, ISupportInitialize
	{
		private readonly Guid clsid;
		private object ocx;

		protected AxHost(string clsid)
		{
			this.clsid = new Guid(clsid);
		}

		protected delegate void AboutBoxDelegate();

		protected void SetAboutBoxDelegate(AboutBoxDelegate d)
		{
			// The About box is a designer verb; no designer runs here.
		}

		public enum ActiveXInvokeKind { MethodInvoke, PropertyGet, PropertySet }

		public class InvalidActiveXStateException : Exception
		{
			public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
				: base(kind + " " + name + " needs the control, which has not been created yet.")
			{
			}
		}

		/// <summary>Connects an event sink to a control until Disconnect.</summary>
		public class ConnectionPointCookie
		{
			private HiResTimerControl source;
			private readonly _DHiResTimerEvents sink;

			public ConnectionPointCookie(object source, object sink, Type eventInterface)
			{
				if (!eventInterface.IsInstanceOfType(sink))
					throw new InvalidCastException("The sink does not implement " + eventInterface);
				this.source = (HiResTimerControl)source;
				this.sink = (_DHiResTimerEvents)sink;
				this.source.Sinks.Add(this.sink);
			}

			public void Disconnect()
			{
				if (source != null)
					source.Sinks.Remove(sink);
				source = null;
			}
		}

		/// <summary>The control's saved properties, written in a resource as "Interval=2000;Enabled=True".</summary>
		[TypeConverter(typeof(StateConverter))]
		public class State : System.Windows.Forms.AxHost.State
		{
			public int Interval;
			public bool Enabled;

			public State() : base(null, 0, false, null)
			{
			}
		}

		public class StateConverter : TypeConverter
		{
			public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType)
			{
				return sourceType == typeof(string) || base.CanConvertFrom(context, sourceType);
			}

			public override object ConvertFrom(ITypeDescriptorContext context, CultureInfo culture, object value)
			{
				var text = value as string;
				if (text == null)
					return base.ConvertFrom(context, culture, value);
				var state = new State();
				foreach (var pair in text.Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries))
				{
					var parts = pair.Split('=');
					switch (parts[0].Trim())
					{
						case "Interval": state.Interval = int.Parse(parts[1], CultureInfo.InvariantCulture); break;
						case "Enabled": state.Enabled = bool.Parse(parts[1]); break;
						default: throw new FormatException("Unknown property " + parts[0]);
					}
				}
				return state;
			}
		}

		public System.Windows.Forms.AxHost.State OcxState { get; set; }

		public new virtual bool Enabled
		{
			get { return base.Enabled; }
			set { base.Enabled = value; }
		}

		protected bool PropsValid()
		{
			return ocx != null;
		}

		protected object GetOcx()
		{
			return ocx;
		}

		protected virtual void AttachInterfaces()
		{
		}

		protected virtual void CreateSink()
		{
		}

		protected virtual void DetachSink()
		{
		}

		public void BeginInit()
		{
		}

		/// <summary>Creates the control that the CLSID names, hands it to the wrapper and loads OcxState into it.</summary>
		public void EndInit()
		{
			ocx = Activator.CreateInstance(typeof(AxHost).Assembly.GetTypes().First(type => type.GUID == clsid));
			AttachInterfaces();
			CreateSink();
			var state = OcxState as State;
			if (state != null)
			{
				var control = (_DHiResTimer)ocx;
				control.Interval = state.Interval;
				control.Enabled = state.Enabled;
			}
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && ocx != null)
			{
				((_DHiResTimer)ocx).StopTimer();
				DetachSink();
				ocx = null;
			}
			base.Dispose(disposing);
		}
	}
}
