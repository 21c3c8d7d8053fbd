// Stand-in for MS Project's main window: "Menu Bar" as the menu, "Standard" as the toolbar (rebuilt whenever
// the command bars change; choosing an item runs CommandBarControl.Execute, which raises Click), and the
// active project's tasks, assignments and resources in grids. Editing a Name/Start/Finish cell or pressing
// Delete on the current row goes through Application.Change*/Delete*, which raise the ProjectBefore* events.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Microsoft.Office.Core;

namespace Microsoft.Office.Interop.MSProject
{
    public class HostWindow : Form
    {
        readonly Application app;
        readonly MenuStrip menu = new MenuStrip();
        readonly ToolStrip tools = new ToolStrip();
        readonly DataGridView tasks, assignments, resources;
        bool pending, closing;

        public static void Run(Application app) => System.Windows.Forms.Application.Run(new HostWindow(app));

        public HostWindow(Application app)
        {
            this.app = app;
            Size = new Size(900, 560);
            var tabs = new TabControl { Dock = DockStyle.Fill };
            tasks = Grid(tabs, "Tasks", new[] { "ID", "Unique ID", "Name", "Start", "Finish", "Type", "Work h", "Actual Work h" }, (o, col, v) =>
                app.ChangeTask((Task)o, col == "Name" ? PjField.pjTaskName : col == "Start" ? PjField.pjTaskStart : PjField.pjTaskFinish, v), o => app.DeleteTask((Task)o));
            assignments = Grid(tabs, "Assignments", new[] { "Task", "Resource", "Start", "Finish", "Work h", "Actual Work h" }, (o, col, v) =>
                app.ChangeAssignment((Assignment)o, col == "Start" ? PjAssignmentField.pjAssignmentStart : PjAssignmentField.pjAssignmentFinish, v), o => app.DeleteAssignment((Assignment)o));
            resources = Grid(tabs, "Resources", new[] { "Unique ID", "Name" }, (o, col, v) => app.ChangeResource((Resource)o, PjField.pjResourceName, v), o => app.DeleteResource((Resource)o));
            Controls.Add(tabs);
            Controls.Add(tools);
            Controls.Add(menu);
            MainMenuStrip = menu;
            app.CommandBars.Changed += (s, e) => Later();
            app.ProjectChanged += (s, e) => Later();
            app.QuitRequested += (s, e) => Close();
            Build();
        }

        DataGridView Grid(TabControl tabs, string title, string[] cols, Action<object, string, object> edit, Action<object> delete)
        {
            var g = new DataGridView { Dock = DockStyle.Fill, AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells, AllowUserToAddRows = false, AllowUserToDeleteRows = false, RowHeadersWidth = 24 };
            // Only Name, Start and Finish can be edited here, and on the Resources tab only Name.
            // Project's own views let many more task, assignment and resource fields be changed.
            foreach (var c in cols)
                g.Columns[g.Columns.Add(c, c)].ReadOnly = c != "Name" && c != "Start" && c != "Finish";
            g.CellEndEdit += (s, e) =>
            {
                var row = g.Rows[e.RowIndex];
                string col = g.Columns[e.ColumnIndex].Name, text = Convert.ToString(row.Cells[e.ColumnIndex].Value);
                if (row.Tag != null && (col == "Name" || DateTime.TryParse(text, out _)))
                    edit(row.Tag, col, col == "Name" ? (object)text : DateTime.Parse(text));
                Later();    // show the project as it is now (unchanged when a handler cancelled)
            };
            g.KeyDown += (s, e) => { if (e.KeyCode == Keys.Delete && !g.IsCurrentCellInEditMode && g.CurrentRow?.Tag != null) { delete(g.CurrentRow.Tag); Later(); } };
            var page = new TabPage(title);
            page.Controls.Add(g);
            tabs.TabPages.Add(page);
            return g;
        }

        protected override void OnLoad(EventArgs e) { base.OnLoad(e); Build(); }

        protected override void OnFormClosing(FormClosingEventArgs e) { closing = true; base.OnFormClosing(e); }

        /// <summary>Rebuild once after a burst of changes (the add-in sets many properties in a row); not once closing.</summary>
        void Later()
        {
            if (pending || closing || !IsHandleCreated) return;
            pending = true;
            BeginInvoke((Action)(() => { pending = false; Build(); }));
        }

        void Build()
        {
            var p = app.ActiveProject;
            Text = "Project - " + (p?.Name ?? "(no project)") + (app.Online ? "" : " (offline)");
            Fill(menu.Items, app.CommandBars["Menu Bar"].Controls, false);
            Fill(tools.Items, app.CommandBars["Standard"].Controls, true);
            string D(object d) => Convert.ToDateTime(d).ToString("yyyy-MM-dd HH:mm");
            string H(object m) => (Convert.ToDouble(m) / 60).ToString("0.##");
            Rows(tasks, p?.tasks.Select((t, i) => (t, t == null ? new object[] { i + 1 } : new object[] { i + 1, t.UniqueID, t.Name, D(t.Start), D(t.Finish),
                Convert.ToBoolean(t.Summary) ? "Summary" : Convert.ToBoolean(t.Milestone) ? "Milestone" : "Task", H(t.Work), H(t.ActualWork) })));
            Rows(assignments, p?.tasks.Where(t => t != null).SelectMany(t => t.asg).Select(a => (a, new object[] { a.TaskName, a.ResourceName, D(a.Start), D(a.Finish), H(a.Work), H(a.ActualWork) })));
            Rows(resources, p?.resources.Select(r => (r, new object[] { r.UniqueID, r.Name })));
        }

        static void Rows<T>(DataGridView g, IEnumerable<(T tag, object[] cells)> rows)
        {
            var at = g.CurrentCellAddress;
            g.Rows.Clear();
            foreach (var (tag, cells) in rows ?? Enumerable.Empty<(T, object[])>())
                g.Rows[g.Rows.Add(cells)].Tag = tag;
            if (at.Y >= 0 && at.Y < g.Rows.Count) g.CurrentCell = g[at.X, at.Y];
        }

        static void Fill(ToolStripItemCollection items, CommandBarControls controls, bool bar)
        {
            items.Clear();
            foreach (CommandBarControl c in controls)
            {
                if (!c.Visible) continue;
                if (c.BeginGroup && items.Count > 0) items.Add(new ToolStripSeparator());
                var image = (c as CommandBarButton)?.Picture as Image;
                ToolStripItem item;
                if (c is CommandBarPopup popup)
                {
                    var drop = bar ? new ToolStripDropDownButton(c.Caption) : (ToolStripDropDownItem)new ToolStripMenuItem(c.Caption);
                    Fill(drop.DropDownItems, popup.Controls, false);
                    item = drop;
                }
                else if (bar)
                    item = new ToolStripButton(c.Caption, image) { DisplayStyle = image != null ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.Text };
                else
                    item = new ToolStripMenuItem(c.Caption, image) { ShortcutKeyDisplayString = ((CommandBarButton)c).ShortcutText };
                if (bar && item.Text == "" && image == null) item.Text = c.DescriptionText;
                item.ToolTipText = c.DescriptionText;
                item.Enabled = c.Enabled;
                if (!(c is CommandBarPopup)) item.Click += (s, e) => c.Execute();
                items.Add(item);
            }
        }
    }
}
