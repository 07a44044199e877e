// Stand-in for the embedded browser engine's start-up and interface plumbing (GeckoFx: Gecko.Xpcom,
// Gecko.GeckoPreferences), which is not to be had here. Initialize only records the engine folder; the
// preferences are a plain process-wide table; QueryInterface hands back the object when it implements the
// interface asked for.
using System;
using System.Collections.Generic;

namespace Gecko
{
    public static class Xpcom
    {
        public static string ProfileDirectory { get; set; }
        public static string XulRunnerLocation { get; private set; }
        public static bool IsInitialized { get; private set; }

        public static void Initialize(string binDirectory)
        {
            XulRunnerLocation = binDirectory;
            IsInitialized = true;
        }

        public static T QueryInterface<T>(object obj) where T : class
        {
            return obj as T ?? throw new InvalidCastException("The object does not implement " + typeof(T).Name);
        }
    }

    public class GeckoPreferences
    {
        readonly Dictionary<string, object> values = new Dictionary<string, object>();
        GeckoPreferences() { }

        public static GeckoPreferences User { get; } = new GeckoPreferences();

        public object this[string prefName]
        {
            get => values.TryGetValue(prefName, out var v) ? v : null;
            set => values[prefName] = value;
        }
    }
}
