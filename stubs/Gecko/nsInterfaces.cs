// Stand-in for the browser engine's interfaces (GeckoFx: Gecko.nsI*) that the program names: the DOM window,
// printing and its settings, and the progress listener. The window of a GeckoWebBrowser prints the page's
// text with System.Drawing.Printing, showing the print dialog unless the "print.always_print_silent"
// preference is set.
using System;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace Gecko
{
    public interface nsIDOMWindow { }
    public interface nsIRequest { }
    public interface nsIURI { }
    public interface nsIWebProgress { }

    public interface nsIWebProgressListener
    {
        void OnStateChange(nsIWebProgress aWebProgress, nsIRequest aRequest, uint aStateFlags, int aStatus);
        void OnProgressChange(nsIWebProgress aWebProgress, nsIRequest aRequest, int aCurSelfProgress, int aMaxSelfProgress, int aCurTotalProgress, int aMaxTotalProgress);
        void OnLocationChange(nsIWebProgress aWebProgress, nsIRequest aRequest, nsIURI aLocation, uint aFlags);
        void OnStatusChange(nsIWebProgress aWebProgress, nsIRequest aRequest, int aStatus, string aMessage);
        void OnSecurityChange(nsIWebProgress aWebProgress, nsIRequest aRequest, uint aState);
    }

    public static class nsIPrintSettingsConsts
    {
        public const short kPaperSizeInches = 0;
        public const short kPaperSizeMillimeters = 1;
    }

    public interface nsIPrintSettings
    {
        void SetHeaderStrLeftAttribute(string value);
        void SetHeaderStrCenterAttribute(string value);
        void SetHeaderStrRightAttribute(string value);
        void SetFooterStrLeftAttribute(string value);
        void SetFooterStrCenterAttribute(string value);
        void SetFooterStrRightAttribute(string value);
        void SetPaperSizeUnitAttribute(short value);
        void SetPaperWidthAttribute(double value);
        void SetPaperHeightAttribute(double value);
        void SetTitleAttribute(string value);
        string GetTitleAttribute();
        nsIPrintSettings Clone();
    }

    public interface nsIWebBrowserPrint
    {
        nsIPrintSettings GetGlobalPrintSettingsAttribute();
        nsIPrintSettings GetCurrentPrintSettingsAttribute();
        void Print(nsIPrintSettings aThePrintSettings, nsIWebProgressListener aWPListener);
    }

    class PrintSettingsImpl : nsIPrintSettings
    {
        internal string[] Headers = { "", "", "" }, Footers = { "", "", "" };
        internal short PaperSizeUnit = nsIPrintSettingsConsts.kPaperSizeMillimeters;
        internal double PaperWidth = 210, PaperHeight = 297;
        internal string Title = "", PrinterName = "";
        internal short Copies = 1;

        public void SetHeaderStrLeftAttribute(string value) { Headers[0] = value; }
        public void SetHeaderStrCenterAttribute(string value) { Headers[1] = value; }
        public void SetHeaderStrRightAttribute(string value) { Headers[2] = value; }
        public void SetFooterStrLeftAttribute(string value) { Footers[0] = value; }
        public void SetFooterStrCenterAttribute(string value) { Footers[1] = value; }
        public void SetFooterStrRightAttribute(string value) { Footers[2] = value; }
        public void SetPaperSizeUnitAttribute(short value) { PaperSizeUnit = value; }
        public void SetPaperWidthAttribute(double value) { PaperWidth = value; }
        public void SetPaperHeightAttribute(double value) { PaperHeight = value; }
        public void SetTitleAttribute(string value) { Title = value; }
        public string GetTitleAttribute() => Title;

        public nsIPrintSettings Clone()
        {
            var c = (PrintSettingsImpl)MemberwiseClone();
            c.Headers = (string[])Headers.Clone(); c.Footers = (string[])Footers.Clone();
            return c;
        }
    }

    class DomWindowImpl : nsIDOMWindow, nsIWebBrowserPrint
    {
        static readonly PrintSettingsImpl global = new PrintSettingsImpl();
        readonly GeckoWebBrowser browser;
        PrintSettingsImpl current;

        internal DomWindowImpl(GeckoWebBrowser browser) { this.browser = browser; }

        public nsIPrintSettings GetGlobalPrintSettingsAttribute() => global.Clone();
        public nsIPrintSettings GetCurrentPrintSettingsAttribute() => current?.Clone();

        public void Print(nsIPrintSettings aThePrintSettings, nsIWebProgressListener aWPListener)
        {
            // aWPListener is never called, whereas Gecko reports print progress through it. The
            // page's plain text is printed, not the rendered page.
            var settings = (PrintSettingsImpl)(aThePrintSettings ?? global).Clone();
            var lines = browser.PageText.Replace("\r", "").Split('\n');
            int next = 0;
            using (var doc = new PrintDocument())
            using (var font = new Font(FontFamily.GenericSansSerif, 8))
            {
                // The header and footer texts kept in the settings are never drawn, unlike Gecko,
                // which prints them at the top and bottom of each page.
                doc.DocumentName = settings.Title;
                if (!string.IsNullOrEmpty(settings.PrinterName)) doc.PrinterSettings.PrinterName = settings.PrinterName;
                doc.PrinterSettings.Copies = settings.Copies;
                double toHundredths = settings.PaperSizeUnit == nsIPrintSettingsConsts.kPaperSizeMillimeters ? 100 / 25.4 : 100;
                doc.DefaultPageSettings.PaperSize = new PaperSize("Custom", (int)Math.Round(settings.PaperWidth * toHundredths), (int)Math.Round(settings.PaperHeight * toHundredths));
                if (!true.Equals(GeckoPreferences.User["print.always_print_silent"]))
                {
                    using (var dialog = new PrintDialog { Document = doc, UseEXDialog = true })
                        if (dialog.ShowDialog() != DialogResult.OK) throw new OperationCanceledException("Printing was cancelled");
                    settings.PrinterName = doc.PrinterSettings.PrinterName;
                    settings.Copies = doc.PrinterSettings.Copies;
                }
                doc.PrintPage += (s, e) =>
                {
                    float y = e.MarginBounds.Top, h = font.GetHeight(e.Graphics);
                    for (; next < lines.Length && y + h <= e.MarginBounds.Bottom; next++, y += h)
                        e.Graphics.DrawString(lines[next].Replace("\t", "    "), font, Brushes.Black, e.MarginBounds.Left, y);
                    e.HasMorePages = next < lines.Length;
                };
                doc.Print();
            }
            current = settings;
        }
    }
}
