// Stand-in for the embedded browser engine's control (GeckoFx: Gecko.GeckoWebBrowser and its event
// arguments), which is not to be had here. It holds the page it was sent to (address and HTML) and shows
// that page's text plainly; its window prints the same text through System.Drawing.Printing. Scripts are
// not run, so the page's own export links never ask for a new window.
using System;
using System.IO;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Gecko.Events;

namespace Gecko
{
    public class GeckoWebBrowser : UserControl
    {
        readonly TextBox view = new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, Dock = DockStyle.Fill, WordWrap = false };

        public GeckoWebBrowser()
        {
            Window = new GeckoWindow(this);
            Controls.Add(view);
            view.MouseUp += (s, e) =>
            {
                if (e.Button != MouseButtons.Right) return;
                var args = new GeckoContextMenuEventArgs(e.Location);
                ShowContextMenu?.Invoke(this, args);
                args.ContextMenu?.Show(view, e.Location);
            };
        }

        public event EventHandler<GeckoCreateWindow2EventArgs> CreateWindow;
        public event EventHandler<GeckoContextMenuEventArgs> ShowContextMenu;
        public event EventHandler<GeckoDocumentCompletedEventArgs> DocumentCompleted;

        public bool UseHttpActivityObserver { get; set; }
        public bool IsBusy { get; private set; }
        public GeckoWindow Window { get; }
        /// <summary>The address of the page last navigated to (Nothing for a blank page).</summary>
        public Uri Url { get; private set; }
        /// <summary>The HTML of that page, when it is a local file.</summary>
        public string DocumentText { get; private set; } = "";
        /// <summary>The page's text as shown.</summary>
        public string PageText => view.Text;

        public void Navigate(string url)
        {
            IsBusy = true;
            string path = null;
            Url = null;
            if (!string.IsNullOrEmpty(url) && File.Exists(url)) { path = Path.GetFullPath(url); Url = Uri.TryCreate(path, UriKind.Absolute, out var fu) ? fu : null; }
            else if (!string.IsNullOrEmpty(url) && Uri.TryCreate(url, UriKind.Absolute, out var u)) { Url = u; if (u.IsFile && File.Exists(u.LocalPath)) path = u.LocalPath; }
            DocumentText = path != null ? ReadPage(path) : "";
            view.Text = HtmlToText(DocumentText);
            IsBusy = false;
            DocumentCompleted?.Invoke(this, new GeckoDocumentCompletedEventArgs(Url, Window));
        }

        public void SelectAll() { view.SelectAll(); }

        public void CopySelection() { if (view.SelectionLength > 0) view.Copy(); }

        static string ReadPage(string path)
        {
            var bytes = File.ReadAllBytes(path);
            var head = Encoding.ASCII.GetString(bytes, 0, Math.Min(bytes.Length, 1024));
            var enc = Regex.IsMatch(head, "charset=[\"']?utf-8", RegexOptions.IgnoreCase) ? Encoding.UTF8 : Encoding.GetEncoding(28591);
            return enc.GetString(bytes);
        }

        internal static string HtmlToText(string html)
        {
            // Comments, scripts and the page's export menus (class no-print), which only scripts drive, are not shown.
            var s = Regex.Replace(html, @"<!--.*?-->|<(script|style|head)\b.*?</\1\s*>|<(button|ul)\b[^>]*\bno-print\b[^>]*>.*?</\2\s*>", "", RegexOptions.Singleline | RegexOptions.IgnoreCase);
            s = Regex.Replace(s, @"\s+", " ");
            s = Regex.Replace(s, @"<br\s*/?>|</(tr|p|div|h\d|li|table|caption)\s*>", "\r\n", RegexOptions.IgnoreCase);
            s = Regex.Replace(s, @"</t[dh]\s*>", "\t", RegexOptions.IgnoreCase);
            s = Regex.Replace(s, "<[^>]*>", "");
            s = Regex.Replace(WebUtility.HtmlDecode(s), @"(\r\n[ \t]*){3,}", "\r\n\r\n");
            return s.Trim();
        }
    }

    public class GeckoWindow
    {
        internal GeckoWindow(GeckoWebBrowser browser) { DomWindow = new DomWindowImpl(browser); }
        public nsIDOMWindow DomWindow { get; }
    }

    public class GeckoCreateWindow2EventArgs : EventArgs
    {
        public GeckoCreateWindow2EventArgs(string uri) { Uri = uri; }
        public string Uri { get; }
        public bool Cancel { get; set; }
    }

    public class GeckoContextMenuEventArgs : EventArgs
    {
        public GeckoContextMenuEventArgs(System.Drawing.Point location) { Location = location; }
        public System.Drawing.Point Location { get; }
        public ContextMenu ContextMenu { get; set; }
    }
}

namespace Gecko.Events
{
    public class GeckoDocumentCompletedEventArgs : EventArgs
    {
        public GeckoDocumentCompletedEventArgs(Uri uri, GeckoWindow window) { Uri = uri; Window = window; }
        public Uri Uri { get; }
        public GeckoWindow Window { get; }
    }
}
