// Stand-in for MS Project 2007's object model (Microsoft.Office.Interop.MSProject): the project, its tasks,
// resources, assignments and timescaled values, read from and saved to a small XML file (the README's
// stand-ins part). Only the members the add-in calls. Work values are minutes, as in Project.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Xml.Linq;

namespace Microsoft.Office.Interop.MSProject
{
    public enum PjAssignmentTimescaledData
    {
        pjAssignmentTimescaledWork = 0, pjAssignmentTimescaledActualWork = 2, pjAssignmentTimescaledActualOvertimeWork = 9,
        pjAssignmentTimescaledActualWorkProtected = 27, pjAssignmentTimescaledActualOvertimeWorkProtected = 28
    }
    public enum PjTimescaleUnit { pjTimescaleYears = 0, pjTimescaleQuarters = 1, pjTimescaleMonths = 2, pjTimescaleWeeks = 3, pjTimescaleDays = 4, pjTimescaleHours = 5, pjTimescaleMinutes = 6 }
    public enum PjField { pjTaskFinish = 188743692, pjTaskName = 188743694, pjTaskStart = 188743715, pjResourceName = 205520904 }
    public enum PjAssignmentField { pjAssignmentFinish = 255852561, pjAssignmentStart = 255852575, pjAssignmentWork = 255852591 }

    /// <summary>1-based collection; a blank task row is null (Nothing), an index outside 1..Count throws as in Project.</summary>
    public class PjCollection<T> : IEnumerable where T : class
    {
        internal readonly List<T> items;
        internal PjCollection(IEnumerable<T> items) { this.items = items.ToList(); }
        public int Count => items.Count;
        public T this[int Index] => Index >= 1 && Index <= items.Count ? items[Index - 1] : throw new ArgumentException("The argument value is not valid.");
        public IEnumerator GetEnumerator() => items.GetEnumerator();
    }
    public class Tasks : PjCollection<Task> { internal Tasks(IEnumerable<Task> t) : base(t) { } }
    public class Resources : PjCollection<Resource> { internal Resources(IEnumerable<Resource> r) : base(r) { } }
    public class Assignments : PjCollection<Assignment> { internal Assignments(IEnumerable<Assignment> a) : base(a) { } }
    public class TimeScaleValues : PjCollection<TimeScaleValue> { internal TimeScaleValues(IEnumerable<TimeScaleValue> v) : base(v) { } }

    public class Project
    {
        internal string path, guid;
        internal readonly List<Task> tasks = new List<Task>();      // null = blank row
        internal readonly List<Resource> resources = new List<Resource>();
        public string Name { get; set; }
        public string ServerURL { get; set; }
        public object ProjectStart { get; set; }
        public object ProjectFinish { get; set; }
        public Tasks Tasks => new Tasks(tasks);
        public Resources Resources => new Resources(resources);

        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        static readonly Dictionary<string, PjAssignmentTimescaledData> DayFields = new Dictionary<string, PjAssignmentTimescaledData> {
            { "Work", PjAssignmentTimescaledData.pjAssignmentTimescaledWork },
            { "ActualWork", PjAssignmentTimescaledData.pjAssignmentTimescaledActualWork },
            { "ActualWorkProtected", PjAssignmentTimescaledData.pjAssignmentTimescaledActualWorkProtected },
            { "ActualOvertimeWork", PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWork },
            { "ActualOvertimeWorkProtected", PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWorkProtected } };
        static DateTime D(XElement e, string a) => DateTime.Parse((string)e.Attribute(a), Inv);

        internal static Project Load(string path)
        {
            var x = XDocument.Load(path).Root;
            var p = new Project { path = path, guid = (string)x.Attribute("Guid"), Name = (string)x.Attribute("Name"),
                ServerURL = (string)x.Attribute("ServerURL") ?? "", ProjectStart = D(x, "Start"), ProjectFinish = D(x, "Finish") };
            foreach (var r in x.Elements("Resource"))
                p.resources.Add(new Resource { project = p, Guid = (string)r.Attribute("Guid"), UniqueID = (int)r.Attribute("UniqueID"), Name = (string)r.Attribute("Name") });
            foreach (var t in x.Elements("Task"))
            {
                if (t.Attribute("Name") == null) { p.tasks.Add(null); continue; }
                var task = new Task { project = p, Guid = (string)t.Attribute("Guid"), UniqueID = (int)t.Attribute("UniqueID"), Name = (string)t.Attribute("Name"),
                    Start = D(t, "Start"), Finish = D(t, "Finish"), Summary = (bool?)t.Attribute("Summary") ?? false,
                    Milestone = (bool?)t.Attribute("Milestone") ?? false, level = (int?)t.Attribute("OutlineLevel") ?? 1 };
                foreach (var a in t.Elements("Assignment"))
                {
                    var asg = new Assignment { task = task, Guid = (string)a.Attribute("Guid"), Start = D(a, "Start"), Finish = D(a, "Finish"),
                        resource = p.resources.First(r => r.UniqueID == (int)a.Attribute("ResourceUniqueID")) };
                    foreach (var d in a.Elements("Day"))
                        foreach (var f in DayFields)
                            if (d.Attribute(f.Key) != null) asg.Days(f.Value)[D(d, "Date")] = (double)d.Attribute(f.Key) * 60;
                    task.asg.Add(asg);
                }
                p.tasks.Add(task);
            }
            return p;
        }

        internal void Save()
        {
            string S(object d) => Convert.ToDateTime(d).ToString("s");
            var x = new XElement("Project", new XAttribute("Name", Name), new XAttribute("Guid", guid ?? ""), new XAttribute("ServerURL", ServerURL),
                new XAttribute("Start", S(ProjectStart)), new XAttribute("Finish", S(ProjectFinish)),
                resources.Select(r => new XElement("Resource", new XAttribute("UniqueID", r.UniqueID), new XAttribute("Guid", r.Guid), new XAttribute("Name", r.Name))),
                tasks.Select(t => t == null ? new XElement("Task") : new XElement("Task", new XAttribute("UniqueID", t.UniqueID), new XAttribute("Guid", t.Guid),
                    new XAttribute("Name", t.Name), new XAttribute("Start", S(t.Start)), new XAttribute("Finish", S(t.Finish)),
                    new XAttribute("Summary", Convert.ToBoolean(t.Summary)), new XAttribute("Milestone", Convert.ToBoolean(t.Milestone)), new XAttribute("OutlineLevel", t.level),
                    t.asg.Select(a => new XElement("Assignment", new XAttribute("Guid", a.Guid), new XAttribute("ResourceUniqueID", a.resource.UniqueID),
                        new XAttribute("Start", S(a.Start)), new XAttribute("Finish", S(a.Finish)),
                        a.days.SelectMany(f => f.Value.Keys).Distinct().OrderBy(d => d).Select(d => new XElement("Day", new XAttribute("Date", d.ToString("yyyy-MM-dd")),
                            DayFields.Where(f => a.days.ContainsKey(f.Value) && a.days[f.Value].ContainsKey(d))
                                .Select(f => new XAttribute(f.Key, (a.days[f.Value][d] / 60).ToString("R", Inv))))))))));
            new XDocument(x).Save(path);
        }
    }

    public class Task
    {
        internal Project project;
        internal int level = 1;
        internal readonly List<Assignment> asg = new List<Assignment>();
        public string Guid { get; set; }
        public int UniqueID { get; set; }
        public string Name { get; set; }
        public object Start { get; set; }
        public object Finish { get; set; }
        public object Summary { get; set; }
        public object Milestone { get; set; }
        public Assignments Assignments => new Assignments(asg);

        /// <summary>A summary task adds up the tasks below it (higher outline level); others their assignments.</summary>
        double Sum(PjAssignmentTimescaledData f)
        {
            if (!Convert.ToBoolean(Summary)) return asg.Sum(a => a.Total(f));
            double s = 0;
            for (int i = project.tasks.IndexOf(this) + 1; i < project.tasks.Count && (project.tasks[i] == null || project.tasks[i].level > level); i++)
                if (project.tasks[i] != null && !Convert.ToBoolean(project.tasks[i].Summary)) s += project.tasks[i].Sum(f);
            return s;
        }
        public object Work => Sum(PjAssignmentTimescaledData.pjAssignmentTimescaledWork);
        public object ActualWork => Sum(PjAssignmentTimescaledData.pjAssignmentTimescaledActualWork);
        public object ActualWorkProtected => Sum(PjAssignmentTimescaledData.pjAssignmentTimescaledActualWorkProtected);
        public object ActualOvertimeWork => Sum(PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWork);
        public object ActualOvertimeWorkProtected => Sum(PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWorkProtected);
    }

    public class Resource
    {
        internal Project project;
        public string Guid { get; set; }
        public int UniqueID { get; set; }
        public string Name { get; set; }
        public Assignments Assignments => new Assignments(project.tasks.Where(t => t != null).SelectMany(t => t.asg).Where(a => a.resource == this));
    }

    public class Assignment
    {
        internal Task task;
        internal Resource resource;
        internal readonly Dictionary<PjAssignmentTimescaledData, SortedDictionary<DateTime, double>> days = new Dictionary<PjAssignmentTimescaledData, SortedDictionary<DateTime, double>>();
        internal SortedDictionary<DateTime, double> Days(PjAssignmentTimescaledData f) =>
            days.TryGetValue(f, out var d) ? d : days[f] = new SortedDictionary<DateTime, double>();
        internal double Total(PjAssignmentTimescaledData f) => Days(f).Values.Sum();

        public string Guid { get; set; }
        public object Start { get; set; }
        public object Finish { get; set; }
        public string TaskGuid => task.Guid;
        public string TaskName => task.Name;
        public string ResourceGuid => resource.Guid;
        public string ResourceName => resource.Name;
        public int ResourceUniqueID => resource.UniqueID;
        public object Work => Total(PjAssignmentTimescaledData.pjAssignmentTimescaledWork);
        public object ActualWork => Total(PjAssignmentTimescaledData.pjAssignmentTimescaledActualWork);
        public object ActualWorkProtected => Total(PjAssignmentTimescaledData.pjAssignmentTimescaledActualWorkProtected);
        public object ActualOvertimeWork => Total(PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWork);
        public object ActualOvtWorkProtected => Total(PjAssignmentTimescaledData.pjAssignmentTimescaledActualOvertimeWorkProtected);

        /// <summary>One bucket per day, or per year for pjTimescaleYears (other units count as days), from StartDate's
        /// day (year) to EndDate's day, each the sum of the daily values of Type within the range.</summary>
        public TimeScaleValues TimeScaleData(object StartDate, object EndDate, PjAssignmentTimescaledData Type = PjAssignmentTimescaledData.pjAssignmentTimescaledWork,
            PjTimescaleUnit TimeScaleUnit = PjTimescaleUnit.pjTimescaleWeeks, int Count = 1)
        {
            DateTime from = Convert.ToDateTime(StartDate).Date, end = Convert.ToDateTime(EndDate).Date.AddDays(1);
            bool years = TimeScaleUnit == PjTimescaleUnit.pjTimescaleYears;
            var list = new List<TimeScaleValue>();
            // Only years get buckets of their own here. Weeks, months, quarters, hours and minutes
            // all step by Count days, whereas Project returns one bucket per week, month or other
            // chosen unit.
            for (var d = years ? new DateTime(from.Year, 1, 1) : from; d < end; d = years ? d.AddYears(Count) : d.AddDays(Count))
            {
                var next = years ? d.AddYears(Count) : d.AddDays(Count);
                list.Add(new TimeScaleValue(Days(Type), d, d < from ? from : d, next > end ? end : next));
            }
            return new TimeScaleValues(list);
        }
    }

    public class TimeScaleValue
    {
        readonly SortedDictionary<DateTime, double> days;
        readonly DateTime from, to;   // the days of the requested range inside this bucket
        internal TimeScaleValue(SortedDictionary<DateTime, double> days, DateTime start, DateTime from, DateTime to)
        { this.days = days; StartDate = start; this.from = from; this.to = to; }
        public object StartDate { get; }
        /// <summary>"" when no day of the bucket has a value, else the sum (minutes). Setting it puts the value on
        /// the bucket's first day in range and clears its other days ("" just clears).</summary>
        public object Value
        {
            get
            {
                var v = days.Where(p => p.Key >= from && p.Key < to).ToList();
                return v.Count == 0 ? (object)"" : v.Sum(p => p.Value);
            }
            set
            {
                foreach (var k in days.Keys.Where(k => k >= from && k < to).ToList()) days.Remove(k);
                // A value set on a bucket that spans several days goes entirely onto its first day
                // in range. Project instead spreads such a value over the working days of the
                // bucket.
                if (!"".Equals(value)) days[from] = Convert.ToDouble(value);
            }
        }
    }
}
