using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading;
using Microsoft.VisualBasic.CompilerServices;

namespace Sydadex.Sql {
    /// <summary>The running program.</summary>
    public static class CurrentDomain {
        /// <summary>True when the program runs under a test runner.</summary>
        public static bool IsTesting {
            get {
                return AppDomain.CurrentDomain.GetAssemblies().Any(a => {
                    string name = a.GetName().Name;
                    return name.StartsWith("xunit", StringComparison.OrdinalIgnoreCase) || name.StartsWith("nunit", StringComparison.OrdinalIgnoreCase)
                        || name.StartsWith("Microsoft.VisualStudio.TestPlatform", StringComparison.OrdinalIgnoreCase);
                });
            }
        }

        /// <summary>The user the program runs as, DOMAIN\name.</summary>
        public static string WindowsUserName {
            get { return string.IsNullOrEmpty(Environment.UserDomainName) ? Environment.UserName : Environment.UserDomainName + "\\" + Environment.UserName; }
        }
    }

    /// <summary>One step of the session's log: what was done, when, for how long, and how deep in other steps.</summary>
    public class SessionInformationItem {
        public string Description { get; set; }
        public DateTime StartTime { get; set; }
        public DateTime? EndTime { get; set; }
        public int Level { get; set; }
        public int ThreadId { get; set; }

        public TimeSpan Duration {
            get { return (EndTime ?? DateTime.Now) - StartTime; }
        }

        public void Stop() {
            EndTime = SessionInformation.UniqueNow;
        }
    }

    /// <summary>The log of the steps taken in this session, shown to the user on request.</summary>
    public static class SessionInformation {
        private static readonly List<SessionInformationItem> items = new List<SessionInformationItem>();
        private static readonly object gate = new object();
        private static DateTime last;
        [ThreadStatic]
        private static int level;

        /// <summary>Now, later than any moment this property gave before.</summary>
        public static DateTime UniqueNow {
            get {
                lock (gate) {
                    DateTime now = DateTime.Now;
                    last = now > last ? now : last.AddTicks(1);
                    return last;
                }
            }
        }

        /// <summary>Starts a step; its end is set by whoever took it.</summary>
        public static SessionInformationItem Add(string description) {
            SessionInformationItem item = new SessionInformationItem {
                Description = description, StartTime = UniqueNow, Level = level, ThreadId = Thread.CurrentThread.ManagedThreadId
            };
            lock (gate) {
                items.Add(item);
            }
            return item;
        }

        /// <summary>A step that runs the action; the steps the action takes are one level deeper.</summary>
        public static SessionInformationItem Add(string description, Action action) {
            SessionInformationItem item = Add(description);
            level++;
            try {
                action();
            } finally {
                level--;
                item.Stop();
            }
            return item;
        }

        public static IEnumerable<SessionInformationItem> AllItems {
            get {
                lock (gate) {
                    return items.ToList();
                }
            }
        }

        public static void Clear() {
            lock (gate) {
                items.Clear();
            }
        }
    }

    /// <summary>Times an action in the session's log.</summary>
    public static class LogTime {
        public static void Log(string name, Action action) {
            SessionInformation.Add(name, action);
        }
    }

    /// <summary>General helpers; a module, so Visual Basic reaches its members without naming it.</summary>
    [StandardModule]
    public static partial class CoreModule {
        /// <summary>Runs the action; a failure is ignored.</summary>
        public static void Try(Action action) {
            try {
                action();
            } catch (Exception) {
            }
        }

        /// <summary>The function's value, or the default when it fails.</summary>
        public static T Try<T>(Func<T> function, T @default) {
            try {
                return function();
            } catch (Exception) {
                return @default;
            }
        }

        /// <summary>The value written as SDL (see ExtensionesDeObject.SydadexSerialize), for modules that call it as a function.</summary>
        public static string SydadexSerialize(object value) {
            return ExtensionesDeObject.SydadexSerialize(value);
        }

        /// <summary>Reads the SDL into the object (see ExtensionesDeString.SydadexDeserializeInto), for modules that call it as a function.</summary>
        public static void SydadexDeserializeInto(string sdl, object target) {
            sdl.SydadexDeserializeInto(target);
        }

        /// <summary>The exception that tells what went wrong (see ExtensionesDeException.RelevantException).</summary>
        public static Exception RelevantException(Exception ex) {
            return ExtensionesDeException.RelevantException(ex);
        }

        /// <summary>The file of that name in the folder.</summary>
        public static System.IO.FileInfo Combine(System.IO.DirectoryInfo directory, string fileName) {
            return directory.Combine(fileName);
        }

        /// <summary>The text, or an empty text for null.</summary>
        public static string EmptyIfNull(string text) {
            return text ?? string.Empty;
        }

        /// <summary>The file's name without its extension.</summary>
        public static string NameWithoutExtension(System.IO.FileInfo file) {
            return file.NameWithoutExtension();
        }

        /// <summary>Count whole numbers from start on (see ExtensionesDeDouble.Range).</summary>
        public static IEnumerable<int> Range(int count, int start) {
            return ExtensionesDeDouble.Range(count, start);
        }

        /// <summary>The value as T.</summary>
        public static T Cast<T>(object value) {
            return (T)value;
        }

        /// <summary>Sets the variable to the value and gives the value back, for use inside an expression.</summary>
        public static T SetAndReturn<T>(ref T variable, T value) {
            variable = value;
            return value;
        }

        /// <summary>Runs the action in the background; a failure is ignored.</summary>
        public static System.Threading.Tasks.Task AsyncTry(Action action) {
            return System.Threading.Tasks.Task.Run(() => Try(action));
        }

        /// <summary>The seconds from the moment until now, rounded to that many decimals.</summary>
        public static double SecondsElapsed(this DateTime since, int decimals) {
            return Math.Round((DateTime.Now - since).TotalSeconds, decimals);
        }
    }

    /// <summary>The value a filter or a column has when it takes every value.</summary>
    public static class SelectAll {
        public static readonly object Value = new object();
    }

    public static class ExtensionesDeDouble {
        /// <summary>Count whole numbers from start on (Range(370, 0) gives 0 to 369, as its callers read it).</summary>
        public static IEnumerable<int> Range(int count, int start) {
            return Enumerable.Range(start, count);
        }
    }
}
