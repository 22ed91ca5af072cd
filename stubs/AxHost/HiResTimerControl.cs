// Stand-in for the HiResTimer ActiveX control (CLSID f36f6847-d389-11d1-8968-006097aa579e), which
// can't be had here: a System.Windows.Forms.Timer that calls Timer() on every connected sink.
using System.Collections.Generic;
using System.Diagnostics;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using HIRESTIMERLib;

namespace AxHIRESTIMERLib
{
	[Guid("F36F6847-D389-11D1-8968-006097AA579E")]
	public class HiResTimerControl : _DHiResTimer
	{
		private readonly Timer timer = new Timer();
		private readonly Stopwatch sinceTick = new Stopwatch();
		internal readonly List<_DHiResTimerEvents> Sinks = new List<_DHiResTimerEvents>();

		public HiResTimerControl()
		{
			Version = GetType().Assembly.GetName().Version.ToString();
			timer.Tick += delegate
			{
				// Ticks that fell due while the message loop was busy are counted, not raised.
				if (sinceTick.IsRunning)
					EventsMissed += System.Math.Max(0, (int)(sinceTick.ElapsedMilliseconds / timer.Interval) - 1);
				sinceTick.Restart();
				foreach (var sink in Sinks.ToArray())
					sink.Timer();
			};
		}

		public int Interval
		{
			get { return timer.Interval; }
			set { timer.Interval = value; }
		}

		public bool Enabled
		{
			get { return timer.Enabled; }
			set
			{
				sinceTick.Reset();
				timer.Enabled = value;
			}
		}

		public int EventsMissed { get; set; }

		public string Version { get; set; }

		public void StartTimer()
		{
			Enabled = true;
		}

		public void StopTimer()
		{
			Enabled = false;
		}

		public void AboutBox()
		{
			MessageBox.Show("HiResTimer stand-in " + Version, "About");
		}
	}
}
