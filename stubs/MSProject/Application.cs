// Stand-in for the MS Project 2007 Application (Microsoft.Office.Interop.MSProject): the active project read
// from an XML file, FileOpen/FileSave, the command bars, and the Project events the add-in handles. The
// Change*/Delete*/Publish/SetOnline calls are what the host window does when a person edits, deletes,
// publishes or goes offline: they raise the events first, as Project does.
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Microsoft.Office.Core;

namespace Microsoft.Office.Interop.MSProject
{
    public delegate void _EProjectApp2_ConnectionStatusChangedEventHandler(bool online);
    public delegate void _EProjectApp2_JobCompletedEventHandler(string bstrName, string bstrprojGuid, string bstrjobGuid, int jobType, int lResult);
    public delegate void _EProjectApp2_ProjectBeforeAssignmentChangeEventHandler(Assignment asg, PjAssignmentField Field, object NewVal, ref bool Cancel);
    public delegate void _EProjectApp2_ProjectBeforeAssignmentDeleteEventHandler(Assignment asg, ref bool Cancel);
    public delegate void _EProjectApp2_ProjectBeforeResourceChangeEventHandler(Resource res, PjField Field, object NewVal, ref bool Cancel);
    public delegate void _EProjectApp2_ProjectBeforeResourceDeleteEventHandler(Resource res, ref bool Cancel);
    public delegate void _EProjectApp2_ProjectBeforeTaskChangeEventHandler(Task tsk, PjField Field, object NewVal, ref bool Cancel);
    public delegate void _EProjectApp2_ProjectBeforeTaskDeleteEventHandler(Task tsk, ref bool Cancel);
    public delegate void _EProjectApp2_ProjectBeforePublishEventHandler(Project pj, ref bool Cancel);

    public class Application
    {
        /// <summary>
        /// This builds only a File menu and a Standard bar, each holding just the items added
        /// below. Project's own command bars hold many more commands.
        /// </summary>
        public Application(string projectFile)
        {
            var menu = CommandBars.Add("Menu Bar").Controls;
            var file = (CommandBarPopup)menu.Add(MsoControlType.msoControlPopup);
            file.Caption = "&File";
            Action open = () => { using (var d = new OpenFileDialog { Filter = "Project files (*.xml)|*.xml" }) if (d.ShowDialog() == DialogResult.OK) FileOpen(d.FileName); };
            AddItem(file.Controls, "&Open...", open);
            AddItem(file.Controls, "&Save", () => FileSave());
            AddItem(file.Controls, "&Publish", () => Publish());
            onlineItem = AddItem(file.Controls, "Work &Offline", () => SetOnline(!Online));
            AddItem(file.Controls, "E&xit", () => Quit()).BeginGroup = true;
            var std = CommandBars.Add("Standard").Controls;
            AddItem(std, "Open", open);
            AddItem(std, "Save", () => FileSave());
            AddItem(std, "Publish", () => Publish());
            if (projectFile != null) ActiveProject = Project.Load(projectFile);
        }

        static CommandBarButton AddItem(CommandBarControls bar, string caption, Action action)
        {
            var b = (CommandBarButton)bar.Add(MsoControlType.msoControlButton);
            b.Caption = caption;
            b.DefaultAction = action;
            return b;
        }

        readonly CommandBarButton onlineItem;
        public bool Online { get; private set; } = true;
        public Project ActiveProject { get; private set; }
        public CommandBars CommandBars { get; } = new CommandBars();
        /// <summary>For the host window: the active project or its data changed; Quit asks it to close.</summary>
        public event EventHandler ProjectChanged, QuitRequested;
        void Changed() => ProjectChanged?.Invoke(this, EventArgs.Empty);

        public event _EProjectApp2_ConnectionStatusChangedEventHandler ConnectionStatusChanged;
        public event _EProjectApp2_JobCompletedEventHandler JobCompleted;
        public event _EProjectApp2_ProjectBeforeAssignmentChangeEventHandler ProjectBeforeAssignmentChange;
        public event _EProjectApp2_ProjectBeforeAssignmentDeleteEventHandler ProjectBeforeAssignmentDelete;
        public event _EProjectApp2_ProjectBeforeResourceChangeEventHandler ProjectBeforeResourceChange;
        public event _EProjectApp2_ProjectBeforeResourceDeleteEventHandler ProjectBeforeResourceDelete;
        public event _EProjectApp2_ProjectBeforeTaskChangeEventHandler ProjectBeforeTaskChange;
        public event _EProjectApp2_ProjectBeforeTaskDeleteEventHandler ProjectBeforeTaskDelete;
        public event _EProjectApp2_ProjectBeforePublishEventHandler ProjectBeforePublish;

        /// <summary>"&lt;&gt;\X" opens project X from the folder of the current project file: "X.xml", or else the
        /// file there whose project is named X. Any other name is a file path. False when not found.</summary>
        public bool FileOpen(object Name)
        {
            string name = Convert.ToString(Name), path = name;
            // Project reads a name that starts with "<>\" as a project on Project Server. This
            // stub instead searches the folder of the open project file, or the working folder
            // when no project is open, and matches first by file name and then by the root Name
            // attribute.
            if (name.StartsWith("<>\\"))
            {
                name = name.Substring(3);
                string dir = Path.GetDirectoryName(Path.GetFullPath(ActiveProject?.path ?? "x"));
                path = Path.Combine(dir, name + ".xml");
                if (!File.Exists(path))
                    path = Directory.GetFiles(dir, "*.xml").FirstOrDefault(f => { try { return (string)System.Xml.Linq.XDocument.Load(f).Root.Attribute("Name") == name; } catch { return false; } });
            }
            if (path == null || !File.Exists(path)) return false;
            ActiveProject = Project.Load(path);
            Changed();
            return true;
        }

        public bool FileSave()
        {
            try { ActiveProject.Save(); return true; } catch { return false; }
        }

        public void Quit() => QuitRequested?.Invoke(this, EventArgs.Empty);

        public void SetOnline(bool online)
        {
            Online = online;
            onlineItem.Caption = online ? "Work &Offline" : "Work &Online";
            ConnectionStatusChanged?.Invoke(online);
            Changed();
        }

        /// <summary>ProjectBeforePublish, then (not cancelled) JobCompleted with job type 24 (publish).</summary>
        public bool Publish()
        {
            bool cancel = false;
            ProjectBeforePublish?.Invoke(ActiveProject, ref cancel);
            if (!cancel) JobCompleted?.Invoke(ActiveProject.Name, ActiveProject.guid, Guid.NewGuid().ToString(), 24, 0);
            return !cancel;
        }

        /// <summary>Raises ProjectBeforeTaskChange; unless cancelled sets Name, Start or Finish. False = cancelled.</summary>
        public bool ChangeTask(Task tsk, PjField Field, object NewVal)
        {
            bool cancel = false;
            ProjectBeforeTaskChange?.Invoke(tsk, Field, NewVal, ref cancel);
            if (cancel) return false;
            // Only the name, start and finish fields are stored. Any other field still raises
            // ProjectBeforeTaskChange and ProjectChanged but leaves the task unchanged, whereas
            // Project would set that field.
            if (Field == PjField.pjTaskName) tsk.Name = Convert.ToString(NewVal);
            if (Field == PjField.pjTaskStart) tsk.Start = Convert.ToDateTime(NewVal);
            if (Field == PjField.pjTaskFinish) tsk.Finish = Convert.ToDateTime(NewVal);
            Changed();
            return true;
        }

        public bool DeleteTask(Task tsk)
        {
            bool cancel = false;
            ProjectBeforeTaskDelete?.Invoke(tsk, ref cancel);
            if (cancel) return false;
            ActiveProject.tasks.Remove(tsk);
            Changed();
            return true;
        }

        public bool ChangeAssignment(Assignment asg, PjAssignmentField Field, object NewVal)
        {
            bool cancel = false;
            ProjectBeforeAssignmentChange?.Invoke(asg, Field, NewVal, ref cancel);
            if (cancel) return false;
            // Only the start and finish fields are stored. Any other field raises the events but
            // leaves the assignment unchanged.
            if (Field == PjAssignmentField.pjAssignmentStart) asg.Start = Convert.ToDateTime(NewVal);
            if (Field == PjAssignmentField.pjAssignmentFinish) asg.Finish = Convert.ToDateTime(NewVal);
            Changed();
            return true;
        }

        public bool DeleteAssignment(Assignment asg)
        {
            bool cancel = false;
            ProjectBeforeAssignmentDelete?.Invoke(asg, ref cancel);
            if (cancel) return false;
            asg.task.asg.Remove(asg);
            Changed();
            return true;
        }

        public bool ChangeResource(Resource res, PjField Field, object NewVal)
        {
            bool cancel = false;
            ProjectBeforeResourceChange?.Invoke(res, Field, NewVal, ref cancel);
            if (cancel) return false;
            // Only the name field is stored. Any other field raises the events but leaves the
            // resource unchanged.
            if (Field == PjField.pjResourceName) res.Name = Convert.ToString(NewVal);
            Changed();
            return true;
        }

        /// <summary>Raises ProjectBeforeResourceDelete; unless cancelled removes the resource and its assignments.</summary>
        public bool DeleteResource(Resource res)
        {
            bool cancel = false;
            ProjectBeforeResourceDelete?.Invoke(res, ref cancel);
            if (cancel) return false;
            foreach (var t in ActiveProject.tasks.Where(t => t != null)) t.asg.RemoveAll(a => a.resource == res);
            ActiveProject.resources.Remove(res);
            Changed();
            return true;
        }
    }
}
