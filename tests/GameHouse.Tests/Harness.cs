using System;
using System.IO;
using System.Reflection;
using Xunit;

// The forms and the user32 stand-in's state file are shared by the whole process.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace GameHouse.Tests
{
	/// <summary>
	/// Calls a form's private handlers and fields as its own events would, and gives each test a
	/// fresh HOME so the user32 stand-in starts from Windows' defaults.
	/// </summary>
	public static class Harness
	{
		public static object Call(object target, string method, params object[] args)
		{
			foreach (MethodInfo candidate in target.GetType().GetMethods(BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public))
				if (candidate.Name == method && candidate.GetParameters().Length == args.Length)
					return candidate.Invoke(target, args);
			throw new MissingMethodException(method);
		}

		public static T Field<T>(object target, string name)
		{
			return (T)target.GetType().GetField(name, BindingFlags.Instance | BindingFlags.NonPublic).GetValue(target);
		}

		public static string FreshHome()
		{
			string home = Path.Combine(Path.GetTempPath(), "gh-home-" + Guid.NewGuid().ToString("N"));
			Directory.CreateDirectory(home);
			Environment.SetEnvironmentVariable("HOME", home);
			return home;
		}
	}
}
