// Stand-in for the members of System.Windows.Forms.AxHost (ActiveX hosting) that AxVecad uses. Mono does
// not implement AxHost (a form holding one crashes when shown), and there is no COM to create the control
// from its class id. Declared in the namespace AxVECAD_OCXLib.System, so that inside namespace
// AxVECAD_OCXLib the names System.Windows.Forms.AxHost, System.Delegate and System.Threading.Interlocked
// of the existing pieces bind here, while the VB program, which looks System up from the global namespace,
// keeps seeing only the framework's AxHost (its designer files cast OcxState to
// System.Windows.Forms.AxHost.State). The host is a plain Control that creates the control whose Guid
// attribute is the class id, docks it inside itself, and hands it to AttachInterfaces and CreateSink.
namespace AxVECAD_OCXLib.System.Windows.Forms
{
    using global::System.Linq;
    using ComTypes = global::System.Runtime.InteropServices.ComTypes;

    public abstract class AxHost : global::System.Windows.Forms.Control, global::System.ComponentModel.ISupportInitialize
    {
        private static readonly global::System.Collections.Generic.Dictionary<string, global::System.Type> classes = new global::System.Collections.Generic.Dictionary<string, global::System.Type>();

        private readonly string clsid;

        private object instance;

        protected AxHost(string clsid)
        {
            this.clsid = clsid;
            this.instance = global::System.Activator.CreateInstance(FindClass(clsid));
            if (this.instance is global::System.Windows.Forms.Control control)
            {
                control.Dock = global::System.Windows.Forms.DockStyle.Fill;
                this.Controls.Add(control);
            }
            this.AttachInterfaces();
            this.CreateSink();
        }

        /// <summary>The persisted state of the control; kept as given, the stand-in control has none.</summary>
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public global::System.Windows.Forms.AxHost.State OcxState { get; set; }

        void global::System.ComponentModel.ISupportInitialize.BeginInit()
        {
        }

        void global::System.ComponentModel.ISupportInitialize.EndInit()
        {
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

        public object GetOcx()
        {
            return this.instance;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && this.instance != null)
            {
                this.DetachSink();
                this.instance = null;
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The class whose Guid attribute is clsid: among the loaded assemblies first, then among the
        /// assemblies beside this one whose file holds the class id text (what the registry does for COM).
        /// </summary>
        private static global::System.Type FindClass(string clsid)
        {
            lock (classes)
            {
                if (classes.TryGetValue(clsid, out global::System.Type found))
                    return found;
                global::System.Guid guid = new global::System.Guid(clsid);
                var assemblies = new global::System.Collections.Generic.List<global::System.Reflection.Assembly>(global::System.AppDomain.CurrentDomain.GetAssemblies());
                // The folder of this assembly as it was loaded (CodeBase: a test runner may run a shadow copy) and the application's.
                var dirs = new[] { global::System.IO.Path.GetDirectoryName(new global::System.Uri(typeof(AxHost).Assembly.CodeBase).LocalPath), global::System.AppDomain.CurrentDomain.BaseDirectory };
                byte[] text = global::System.Text.Encoding.ASCII.GetBytes(clsid);
                foreach (string file in dirs.Where(global::System.IO.Directory.Exists).SelectMany(d => global::System.IO.Directory.GetFiles(d, "*.dll")).Distinct())
                {
                    if (IndexOf(global::System.IO.File.ReadAllBytes(file), text) >= 0)
                        assemblies.Add(global::System.Reflection.Assembly.LoadFrom(file));
                }
                foreach (var assembly in assemblies)
                {
                    if (assembly.IsDynamic) continue;
                    global::System.Type[] types;
                    try { types = assembly.GetTypes(); }
                    catch (global::System.Reflection.ReflectionTypeLoadException ex) { types = ex.Types; }
                    foreach (var type in types)
                    {
                        if (type != null && type.IsClass && !type.IsAbstract && type.IsDefined(typeof(global::System.Runtime.InteropServices.GuidAttribute), false) && type.GUID == guid)
                        {
                            classes[clsid] = type;
                            return type;
                        }
                    }
                }
                throw new global::System.Runtime.InteropServices.COMException("Class not registered: {" + clsid + "}", unchecked((int)0x80040154));
            }
        }

        private static int IndexOf(byte[] data, byte[] text)
        {
            for (int i = 0; i + text.Length <= data.Length; i++)
            {
                int j = 0;
                while (j < text.Length && (data[i + j] | 0x20) == (text[j] | 0x20)) j++;
                if (j == text.Length) return i;
            }
            return -1;
        }

        public enum ActiveXInvokeKind
        {
            MethodInvoke = 0,
            PropertyGet = 1,
            PropertySet = 2,
        }

        public class InvalidActiveXStateException : global::System.Windows.Forms.AxHost.InvalidActiveXStateException
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind) :
                    base(name, (global::System.Windows.Forms.AxHost.ActiveXInvokeKind)kind)
            {
            }
        }

        /// <summary>Advises a sink on the control's connection point for an event interface.</summary>
        public class ConnectionPointCookie
        {
            private ComTypes.IConnectionPoint connectionPoint;

            private int cookie;

            public ConnectionPointCookie(object source, object sink, global::System.Type eventInterface)
            {
                global::System.Guid iid = eventInterface.GUID;
                ((ComTypes.IConnectionPointContainer)source).FindConnectionPoint(ref iid, out this.connectionPoint);
                this.connectionPoint.Advise(sink, out this.cookie);
            }

            public void Disconnect()
            {
                if (this.connectionPoint != null)
                {
                    this.connectionPoint.Unadvise(this.cookie);
                    this.connectionPoint = null;
                }
            }
        }
    }
}

namespace AxVECAD_OCXLib.System
{
    internal static class Delegate
    {
        public static global::System.Delegate Combine(global::System.Delegate a, global::System.Delegate b)
        {
            return global::System.Delegate.Combine(a, b);
        }

        public static global::System.Delegate Remove(global::System.Delegate source, global::System.Delegate value)
        {
            return global::System.Delegate.Remove(source, value);
        }
    }
}

namespace AxVECAD_OCXLib.System.Threading
{
    internal static class Interlocked
    {
        public static T CompareExchange<T>(ref T location, T value, T comparand) where T : class
        {
            return global::System.Threading.Interlocked.CompareExchange(ref location, value, comparand);
        }
    }
}
