// Stand-in for the Office command bars (Microsoft.Office.Core) that MS Project 2007 gives its add-ins.
// Only the members the add-in calls; HostWindow shows them as a real menu bar and toolbar.
using System;
using System.Collections;
using System.Collections.Generic;

namespace Microsoft.Office.Core
{
    public enum MsoControlType { msoControlCustom = 0, msoControlButton = 1, msoControlEdit = 2, msoControlPopup = 10 }

    public delegate void _CommandBarButtonEvents_ClickEventHandler(CommandBarButton Ctrl, ref bool CancelDefault);

    /// <summary>All command bars of the host; Changed fires when a control is added, deleted or changed.</summary>
    public class CommandBars
    {
        internal readonly List<CommandBar> bars = new List<CommandBar>();
        public event EventHandler Changed;
        internal void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);
        /// <summary>By name ("Menu Bar", "Standard") or by 1-based position.</summary>
        public CommandBar this[object Index] => Index is string name
            ? bars.Find(b => b.Name == name) ?? throw new ArgumentException("No command bar " + name)
            : bars[Convert.ToInt32(Index) - 1];
        internal CommandBar Add(string name) { var b = new CommandBar(name, this); bars.Add(b); return b; }
    }

    public class CommandBar
    {
        internal CommandBar(string name, CommandBars root) { Name = name; Controls = new CommandBarControls(root); }
        public string Name { get; }
        public CommandBarControls Controls { get; }
    }

    public class CommandBarControls : IEnumerable
    {
        internal readonly List<CommandBarControl> list = new List<CommandBarControl>();
        internal readonly CommandBars root;
        internal CommandBarControls(CommandBars root) { this.root = root; }
        public int Count => list.Count;
        /// <summary>1-based, as in Office; a position outside 1..Count throws.</summary>
        public CommandBarControl this[object Index] => list[Convert.ToInt32(Index) - 1];

        /// <summary>Before is the 1-based position to insert at (missing: at the end). Temporary is accepted and
        /// ignored: nothing is kept between sessions anyway.</summary>
        public CommandBarControl Add(object Type = null, object Id = null, object Parameter = null, object Before = null, object Temporary = null)
        {
            var type = Type == null ? MsoControlType.msoControlButton : (MsoControlType)Convert.ToInt32(Type);
            CommandBarControl c = type == MsoControlType.msoControlPopup ? new CommandBarPopup(root) : (CommandBarControl)new CommandBarButton();
            c.parent = this;
            if (Parameter != null) c.parameter = Convert.ToString(Parameter);
            int at = Before == null ? list.Count : Convert.ToInt32(Before) - 1;
            list.Insert(Math.Max(0, Math.Min(at, list.Count)), c);
            root.OnChanged();
            return c;
        }

        public IEnumerator GetEnumerator() => list.ToArray().GetEnumerator();
    }

    public class CommandBarControl
    {
        internal CommandBarControls parent;
        internal string parameter = "";
        string caption = "";
        bool visible = true, enabled = true, beginGroup;

        protected void Touch() => parent?.root.OnChanged();
        public string Caption { get => caption; set { caption = value; Touch(); } }
        public bool Visible { get => visible; set { visible = value; Touch(); } }
        public bool Enabled { get => enabled; set { enabled = value; Touch(); } }
        public bool BeginGroup { get => beginGroup; set { beginGroup = value; Touch(); } }
        public string Parameter { get => parameter; set => parameter = value; }
        public string DescriptionText { get; set; } = "";
        public string Tag { get; set; } = "";

        public void Delete()
        {
            parent.list.Remove(this);
            Touch();
        }

        /// <summary>What choosing the control does (the host window calls it).</summary>
        public virtual void Execute() { }
    }

    public class CommandBarButton : CommandBarControl
    {
        object picture;
        public event _CommandBarButtonEvents_ClickEventHandler Click;
        /// <summary>The host's own action, run after Click unless a handler set CancelDefault.</summary>
        internal Action DefaultAction;
        public string ShortcutText { get; set; } = "";
        /// <summary>Typed Object (IPictureDisp in Office): the host window shows it when it is a System.Drawing.Image.</summary>
        public object Picture { get => picture; set { picture = value; Touch(); } }

        public override void Execute()
        {
            bool cancel = false;
            Click?.Invoke(this, ref cancel);
            if (!cancel) DefaultAction?.Invoke();
        }
    }

    public class CommandBarPopup : CommandBarControl
    {
        internal CommandBarPopup(CommandBars root) { Controls = new CommandBarControls(root); }
        public CommandBarControls Controls { get; }
    }
}
