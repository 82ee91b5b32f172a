using System;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Resources;
using System.Threading;
using System.Windows.Forms;
using Xunit;

namespace Weltera.Tests
{
	public class AvaToolsTests
	{
		[Fact]
		public void DetectionWindowIconResolves()
		{
			Assert.IsType<Icon>(new ResourceManager(typeof(frmDetectAvaBoxes)).GetObject("$this.Icon"));
		}

		[Fact]
		public void PingFindsTheConsoleAndParsesItsAnswer()
		{
			AvaTools tools = new AvaTools();
			ConnectionFoundEventArgs found = null;
			ManualResetEvent answered = new ManualResetEvent(false);
			tools.OnConnectionFound += (source, e) => { found = e; answered.Set(); };
			try
			{
				tools.StartListening();
				tools.SendPing();

				Assert.True(answered.WaitOne(5000), "no answer to the ping");
				Assert.Equal("127.0.0.1", found.IPAddress);
				Assert.Equal(StandIn.Nickname, found.Nickname);
				Assert.Equal(StandIn.User, found.Username);
				Assert.Equal(StandIn.Password, found.Password);
				Assert.Equal(StandIn.Port, found.Port);
			}
			finally
			{
				tools.StopListening();
				tools.Dispose();
			}
		}

		[Fact]
		public void DetectionWindowReturnsTheSelectedConsoleAndStopsItsTimer()
		{
			BindingFlags any = BindingFlags.Instance | BindingFlags.NonPublic;
			bool timerLeftRunning = true;
			System.Windows.Forms.Timer user = new System.Windows.Forms.Timer();
			user.Interval = 100;
			user.Tick += delegate
			{
				// Once the console is listed, select it well within the four seconds of the scan.
				frmDetectAvaBoxes shown = Application.OpenForms.OfType<frmDetectAvaBoxes>().FirstOrDefault();
				ListView list = shown == null ? null : shown.Controls.OfType<ListView>().First();
				if (list == null || list.Items.Count == 0)
					return;
				user.Stop();
				list.Items[0].Selected = true;
				typeof(frmDetectAvaBoxes).GetMethod("cmdSelect_Click", any).Invoke(shown, new object[] {shown, EventArgs.Empty});
				timerLeftRunning = ((System.Timers.Timer)typeof(frmDetectAvaBoxes).GetField("timeoutTimer", any).GetValue(shown)).Enabled;
			};
			user.Start();

			AvaBoxSettings box = AvaCommonFunctions.AutoDetectAvaBoxes(null);

			Assert.Equal("127.0.0.1", box.IP);
			Assert.Equal(StandIn.Nickname, box.XboxNickname);
			Assert.Equal(StandIn.Port, box.Port);
			Assert.False(timerLeftRunning, "the scan's timer still runs after the window closed");
		}
	}
}
