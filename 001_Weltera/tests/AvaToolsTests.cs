using System.Drawing;
using System.Resources;
using System.Threading;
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
	}
}
