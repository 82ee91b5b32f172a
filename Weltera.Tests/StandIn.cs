using System;
using System.IO;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Weltera.Tests
{
	/// <summary>
	/// Where the stand-in console started by test.sh listens and keeps its files.
	/// </summary>
	static class StandIn
	{
		public const string IP = "127.0.0.1";
		public const string User = "xbox";
		public const string Password = "xbox";
		public static readonly int Port = int.Parse(Environment.GetEnvironmentVariable("CONSOLE_PORT") ?? "2121");
		public static readonly string Nickname = Environment.GetEnvironmentVariable("CONSOLE_NICK") ?? "StandInBox";
		public static readonly string Root = Environment.GetEnvironmentVariable("CONSOLE_ROOT");
		public static readonly string Log = Environment.GetEnvironmentVariable("CONSOLE_LOG");

		public static string OnBox(params string[] parts)
		{
			return Path.Combine(Root, Path.Combine(parts));
		}
	}
}
