// Stand-in for the report engine's viewer control (CrystalDecisions.Windows.Forms), which is not to be had
// here. It shows the report it is given plainly: a first tab with the report's title, formula values and
// texts, then one grid for each table of the report's data source.
using System;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;

namespace CrystalDecisions.Windows.Forms
{
    public enum ToolPanelViewType { None, GroupTree, ParameterPanel }

    public class ViewerEventArgs : EventArgs
    {
        public bool Handled { get; set; }
    }

    public delegate void ViewerEventHandler(object source, ViewerEventArgs e);

    public class CrystalReportViewer : UserControl
    {
        readonly TabControl tabs = new TabControl { Dock = DockStyle.Fill };
        object reportSource;

        public CrystalReportViewer()
        {
            var bar = new ToolStrip { Dock = DockStyle.Top };
            bar.Items.Add("Actualizar", null, (s, e) => RefreshReport());
            Controls.Add(tabs);
            Controls.Add(bar);
        }

        public event ViewerEventHandler ReportRefresh;

        public int ActiveViewIndex { get; set; }
        public bool EnableDrillDown { get; set; }
        public bool ReuseParameterValuesOnRefresh { get; set; }
        public bool ShowCloseButton { get; set; }
        public bool ShowGroupTreeButton { get; set; }
        public bool ShowParameterPanelButton { get; set; }
        public ToolPanelViewType ToolPanelView { get; set; }

        public object ReportSource
        {
            get => reportSource;
            set { reportSource = value; Render(); }
        }

        /// <summary>Raises ReportRefresh, so that the program can refill the report's data, then shows the report again.</summary>
        public void RefreshReport()
        {
            var args = new ViewerEventArgs();
            ReportRefresh?.Invoke(this, args);
            if (!args.Handled) Render();
        }

        void Render()
        {
            tabs.TabPages.Clear();
            if (!(reportSource is ReportDocument report)) return;
            var page = new TabPage(string.IsNullOrEmpty(report.SummaryInfo.ReportTitle) ? "Informe" : report.SummaryInfo.ReportTitle);
            page.Controls.Add(new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, Dock = DockStyle.Fill, Text = report.ToText(false).Replace("\r\n", "\n").Replace("\n", "\r\n") });
            tabs.TabPages.Add(page);
            foreach (var table in report.Tables)
            {
                var tablePage = new TabPage(table.TableName);
                tablePage.Controls.Add(new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, DataSource = table });
                tabs.TabPages.Add(tablePage);
            }
        }

        /// <summary>Pages are the viewer's tabs: the report's text first, then its tables.</summary>
        public void ShowNthPage(int pageNumber)
        {
            if (pageNumber >= 1 && pageNumber <= tabs.TabCount) tabs.SelectedIndex = pageNumber - 1;
        }
    }
}
