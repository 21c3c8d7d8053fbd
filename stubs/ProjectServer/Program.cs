// Stand-in for Project Server 2007 (its PSI web services) and the maker's update service (SoftwareCheck):
// answers ProjTool's SOAP 1.1 calls over HTTP on localhost from ProjectServerData.xml, keeping changes in memory.
// Every call but the two logins and SoftwareCheck needs a signed-in caller (the login cookie).
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml;
using System.Xml.Linq;
using System.Xml.Serialization;
using ProjTool.CustomFieldsWebSvc;
using ProjTool.LookupTableWebSvc;
using ProjTool.ProjectWebSvc;
using ProjTool.ResourceWebSvc;
using ProjTool.TimeSheetWebSvc;
using ProjTool.WssInteropWebSvc;

namespace ProjectServer
{
    /// <summary>A PSI error: sent back as a SOAP fault whose detail names it as Project Server does.</summary>
    class Fault : Exception
    {
        public readonly string Name; public readonly int Id;
        public Fault(string name, int id, string message) : base(message) { Name = name; Id = id; }
    }

    /// <summary>One request: the body's method element and the signed-in resource.</summary>
    class Call
    {
        public XElement Body, User; public string SetCookie;
        public string S(string n) { var e = Body.Elements().FirstOrDefault(x => x.Name.LocalName == n); return e == null ? null : e.Value; }
        public Guid G(string n) { return new Guid(S(n)); }
        public bool B(string n) { return XmlConvert.ToBoolean(S(n)); }
        public DateTime D(string n) { return XmlConvert.ToDateTime(S(n), XmlDateTimeSerializationMode.Unspecified); }
        public Guid[] Gs(string n) { return Body.Elements().First(x => x.Name.LocalName == n).Elements().Select(x => new Guid(x.Value)).ToArray(); }
    }

    public static class Server
    {
        static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        static XElement data;
        static int port = 8680;

        public static void Main(string[] args)
        {
            string path = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ProjectServerData.xml");
            for (int i = 0; i + 1 < args.Length; i += 2)
                if (args[i] == "--port") port = int.Parse(args[i + 1]);
                else if (args[i] == "--data") path = args[i + 1];
            data = XElement.Load(path);
            var listener = new HttpListener();
            listener.Prefixes.Add("http://localhost:" + port + "/");
            listener.Start();
            Console.WriteLine("Project Server stand-in: http://localhost:" + port + "/pwa/ (data " + path + ")");
            // Requests are handled one at a time on this thread, so a slow call holds up every
            // other client. Project Server's web services answer calls concurrently.
            while (true)
            {
                var ctx = listener.GetContext();
                try { Answer(ctx); } catch (Exception ex) { Console.WriteLine(ex.Message); } // e.g. the client went away
            }
        }

        static void Answer(HttpListenerContext ctx)
        {
            int status = 200; byte[] body;
            string service = Path.GetFileNameWithoutExtension(ctx.Request.Url.AbsolutePath);
            try
            {
                if (ctx.Request.HttpMethod != "POST") { Send(ctx, 200, "text/plain", Encoding.UTF8.GetBytes("Project Server stand-in")); return; }
                var req = XElement.Load(ctx.Request.InputStream).Element(Soap + "Body").Elements().First();
                // Handlers are named "<service>/<method>": the .asmx name of the URL and the SOAPAction's last part.
                string action = (ctx.Request.Headers["SOAPAction"] ?? req.Name.LocalName).Trim('"');
                string key = service + "/" + action.Substring(action.LastIndexOf('/') + 1);
                var cookie = ctx.Request.Cookies["pwauser"];
                var call = new Call { Body = req, User = cookie == null ? null : Resources().FirstOrDefault(r => A(r, "login") == cookie.Value) };
                Func<Call, object> handler;
                // A call with no handler gets a PSI-style GeneralUnhandledException fault here. An
                // ASP.NET web service instead rejects an unrecognised SOAPAction with its own
                // client fault, which carries no PSI error detail.
                if (!Handlers.TryGetValue(key, out handler)) throw new Fault("GeneralUnhandledException", 42, "Unknown call " + key);
                // Being signed in is the only access check in this stub. Project Server also
                // checks the caller's global and category permissions on each call.
                if (service != "LoginForms" && service != "LoginWindows" && service != "Service1") Me(call);
                object result = handler(call);
                if (call.SetCookie != null) ctx.Response.Headers.Add("Set-Cookie", "pwauser=" + call.SetCookie + "; path=/");
                string method = req.Name.LocalName, ns = req.Name.NamespaceName;
                body = Envelope(w =>
                {
                    w.WriteStartElement(method + "Response", ns);
                    if (result != null)
                    {
                        w.WriteStartElement(method + "Result", ns);
                        if (result is DataSet) ((IXmlSerializable)result).WriteXml(w);
                        else if (result is bool) w.WriteString(XmlConvert.ToString((bool)result));
                        else w.WriteString(result.ToString());
                        w.WriteEndElement();
                    }
                    w.WriteEndElement();
                });
            }
            catch (Exception ex)
            {
                var f = ex as Fault ?? new Fault("GeneralUnhandledException", 42, ex.Message);
                status = 500;
                body = Envelope(w =>
                {
                    w.WriteStartElement("soap", "Fault", Soap.NamespaceName);
                    w.WriteElementString("faultcode", "soap:Server");
                    w.WriteElementString("faultstring", f.Message);
                    w.WriteStartElement("detail");
                    w.WriteStartElement("errinfo"); w.WriteStartElement("general"); w.WriteStartElement("class");
                    w.WriteAttributeString("name", service);
                    w.WriteStartElement("error");
                    w.WriteAttributeString("id", f.Id.ToString()); w.WriteAttributeString("name", f.Name);
                    w.WriteEndElement(); w.WriteEndElement(); w.WriteEndElement(); w.WriteEndElement();
                    w.WriteEndElement(); w.WriteEndElement();
                });
            }
            Send(ctx, status, "text/xml; charset=utf-8", body);
        }

        static byte[] Envelope(Action<XmlWriter> content)
        {
            var ms = new MemoryStream();
            using (var w = XmlWriter.Create(ms, new XmlWriterSettings { Encoding = new UTF8Encoding(false) }))
            {
                w.WriteStartElement("soap", "Envelope", Soap.NamespaceName);
                w.WriteAttributeString("xmlns", "xsi", null, "http://www.w3.org/2001/XMLSchema-instance");
                w.WriteAttributeString("xmlns", "xsd", null, "http://www.w3.org/2001/XMLSchema");
                w.WriteStartElement("soap", "Body", Soap.NamespaceName);
                content(w);
                w.WriteEndElement(); w.WriteEndElement();
            }
            return ms.ToArray();
        }

        static void Send(HttpListenerContext ctx, int status, string type, byte[] body)
        {
            ctx.Response.StatusCode = status;
            ctx.Response.ContentType = type;
            ctx.Response.ContentLength64 = body.Length;
            ctx.Response.OutputStream.Write(body, 0, body.Length);
            ctx.Response.Close();
        }

        // ---- the data ----

        static IEnumerable<XElement> Resources() { return data.Elements("Resource"); }
        static string A(XElement e, string name) { return (string)e.Attribute(name); }
        static string Now() { return XmlConvert.ToString(DateTime.Now, "yyyy-MM-ddTHH:mm:ss"); }

        static XElement Project(Guid uid)
        {
            var p = data.Elements("Project").FirstOrDefault(x => new Guid(A(x, "PROJ_UID")) == uid);
            if (p == null) throw new Fault("ProjectNotFound", 1030, "Project " + uid + " not found");
            return p;
        }

        static XElement Me(Call c)
        {
            if (c.User == null) throw new Fault("GeneralSecurityAccessDenied", 20010, "Not signed in");
            return c.User;
        }

        /// <summary>Faults when another user than the caller holds the project checked out.</summary>
        static void NotHeldByOther(Call c, XElement p)
        {
            string by = A(p, "PROJ_CHECKOUTBY");
            if (by != null && by != A(Me(c), "RES_UID"))
                throw new Fault("CICOCheckedOutToOtherUser", 10101, A(p, "PROJ_NAME") + " is checked out by " + A(p, "PROJ_CHECKOUTBY_NAME"));
        }

        /// <summary>Adds one row per element to a table, taking each attribute named like a column; extra sets computed columns.</summary>
        static T Fill<T>(T ds, string table, IEnumerable<XElement> elements, Action<DataRow, XElement> extra = null) where T : DataSet
        {
            var t = ds.Tables[table];
            foreach (var e in elements)
            {
                var r = t.NewRow();
                foreach (var a in e.Attributes())
                {
                    var col = t.Columns[a.Name.LocalName];
                    if (col != null) r[col] = Value(col.DataType, a.Value);
                }
                if (extra != null) extra(r, e);
                t.Rows.Add(r);
            }
            return ds;
        }

        static object Value(Type type, string s)
        {
            if (type == typeof(Guid)) return new Guid(s);
            if (type == typeof(DateTime)) return XmlConvert.ToDateTime(s, XmlDateTimeSerializationMode.Unspecified);
            if (type == typeof(bool)) return XmlConvert.ToBoolean(s);
            return Convert.ChangeType(s, type, CultureInfo.InvariantCulture);
        }

        static XElement Workspace(Guid projectUid)
        {
            return data.Elements("Workspace").FirstOrDefault(x => new Guid(A(x, "PROJ_UID")) == projectUid);
        }

        static ProjectWSSInfoDataSet WssData(Guid projectUid)
        {
            var p = Project(projectUid); var ws = Workspace(projectUid);
            return Fill(new ProjectWSSInfoDataSet(), "ProjWssInfo", ws == null ? new XElement[0] : new[] { ws }, (r, e) =>
            {
                string url = A(e, "PROJECT_WORKSPACE_URL");
                r["PROJECT_UID"] = projectUid; r["PROJECT_NAME"] = A(p, "PROJ_NAME");
                r["PROJECT_RISKS_URL"] = url + "/Lists/Risks/AllItems.aspx";
                r["PROJECT_DOCUMENTS_URL"] = url + "/Shared Documents/Forms/AllItems.aspx";
                r["PROJECT_ISSUES_URL"] = url + "/Lists/Issues/AllItems.aspx";
            });
        }

        static TimesheetDataSet Timesheet(Guid tsUid)
        {
            var ts = data.Elements("Timesheet").FirstOrDefault(x => new Guid(A(x, "TS_UID")) == tsUid);
            if (ts == null) throw new Fault("TimesheetNotFound", 3202, "Timesheet " + tsUid + " not found");
            Func<XElement, decimal> sum = e => e.Descendants("Actual").Sum(a => decimal.Parse(A(a, "TS_ACT_VALUE"), CultureInfo.InvariantCulture));
            var ds = Fill(new TimesheetDataSet(), "Headers", new[] { ts }, (r, e) =>
            {
                r["TS_CACHED_RES_NAME"] = A(Resources().First(x => A(x, "RES_UID") == A(e, "RES_UID")), "RES_NAME");
                r["TS_TOTAL_ACT_VALUE"] = r["TS_GRAND_TOTAL_ACT_VALUE"] = sum(e);
            });
            Fill(ds, "Lines", ts.Elements("Line"), (r, e) =>
            {
                r["TS_UID"] = tsUid; r["TS_LINE_ACT_SUM_VALUE"] = sum(e);
                var assn = data.Descendants("Assignment").FirstOrDefault(x => A(x, "ASSN_UID") == A(e, "ASSN_UID"));
                if (assn == null) return; // its project is gone: the line keeps only its assignment
                r["TASK_UID"] = new Guid(A(assn, "TASK_UID")); r["PROJ_UID"] = new Guid(A(assn.Parent, "PROJ_UID"));
                r["TS_LINE_CACHED_PROJ_NAME"] = A(assn.Parent, "PROJ_NAME");
                r["TS_LINE_CACHED_ASSIGN_NAME"] = A(assn.Parent.Elements("Task").First(x => A(x, "TASK_UID") == A(assn, "TASK_UID")), "TASK_NAME");
            });
            Fill(ds, "Actuals", ts.Descendants("Actual"), (r, e) =>
            {
                r["TS_LINE_UID"] = new Guid(A(e.Parent, "TS_LINE_UID"));
                r["TS_ACT_FINISH_DATE"] = ((DateTime)r["TS_ACT_START_DATE"]).AddDays(1).AddSeconds(-1);
                // Actual overtime is always reported as 0 here, whatever was entered. Project
                // Server returns the overtime recorded on the timesheet.
                r["TS_ACT_OVT_VALUE"] = 0m;
            });
            return ds;
        }

        // ---- one handler per call: "<service>/<method>" ----

        static readonly Dictionary<string, Func<Call, object>> Handlers = new Dictionary<string, Func<Call, object>>
        {
            ["LoginForms/Login"] = c =>
            {
                var r = Resources().FirstOrDefault(x => A(x, "login") == c.S("username") && A(x, "password") == c.S("password"));
                if (r != null) c.SetCookie = A(r, "login");
                return r != null;
            },
            ["LoginWindows/Login"] = c => { c.SetCookie = A(data, "windowsLogin"); return true; },
            ["Service1/SoftwareCheck"] = c => A(data, "softwareVersion"),

            ["Resource/GetCurrentUserUid"] = c => new Guid(A(Me(c), "RES_UID")),
            ["Resource/ReadResource"] = c => Fill(new ProjTool.ResourceWebSvc.ResourceDataSet(), "Resources", Resources().Where(x => new Guid(A(x, "RES_UID")) == c.G("resUid"))),

            ["Project/ReadProjectStatus"] = c =>
            {
                Guid uid = c.G("projGuid"); string name = c.S("projName");
                return Fill(new ProjectDataSet(), "Project", data.Elements("Project").Where(p =>
                    (uid == Guid.Empty || new Guid(A(p, "PROJ_UID")) == uid) && (string.IsNullOrEmpty(name) || A(p, "PROJ_NAME") == name)
                    && (c.S("dataStore") != "PublishedStore" || A(p, "PROJ_LAST_PUBLISHED") != null)));
            },
            ["Project/ReadProject"] = c =>
            {
                var p = Project(c.G("projectUid"));
                var ds = Fill(new ProjectDataSet(), "Project", new[] { p });
                Fill(ds, "Task", p.Elements("Task"));
                return Fill(ds, "ProjectCustomFields", p.Elements("CustomField"));
            },
            ["Project/ReadProjectTeam"] = c =>
            {
                var team = Project(c.G("projectUid")).Elements("Assignment").Select(a => A(a, "RES_UID")).Distinct();
                return Fill(new ProjectTeamDataSet(), "ProjectTeam", Resources().Where(r => team.Contains(A(r, "RES_UID"))));
            },
            ["Project/CheckOutProject"] = c =>
            {
                var p = Project(c.G("projectUid")); var me = Me(c);
                NotHeldByOther(c, p);
                if (A(p, "PROJ_CHECKOUTBY") != null) throw new Fault("CICOAlreadyCheckedOutToYou", 10103, A(p, "PROJ_NAME") + " is already checked out to you");
                p.SetAttributeValue("PROJ_CHECKOUTBY", A(me, "RES_UID"));
                p.SetAttributeValue("PROJ_CHECKOUTBY_NAME", A(me, "RES_NAME"));
                p.SetAttributeValue("PROJ_CHECKOUTDATE", Now());
                p.SetAttributeValue("PROJ_SESSION_DESCRIPTION", c.S("sessionDescription"));
                return null;
            },
            ["Project/QueueCheckInProject"] = c =>
            {
                var p = Project(c.G("projectUid"));
                if (A(p, "PROJ_CHECKOUTBY") == null) throw new Fault("CICONotCheckedOut", 10102, A(p, "PROJ_NAME") + " is not checked out");
                if (!c.B("force")) NotHeldByOther(c, p);
                // This handler and the other Queue* handlers here apply their change before the
                // response is sent. Project Server only puts the job on its queue and carries it
                // out later, so a client there must wait for the job to finish.
                foreach (var a in new[] { "PROJ_CHECKOUTBY", "PROJ_CHECKOUTBY_NAME", "PROJ_CHECKOUTDATE", "PROJ_SESSION_DESCRIPTION" }) p.SetAttributeValue(a, null);
                return null;
            },
            ["Project/QueueRenameProject"] = c =>
            {
                var p = Project(c.G("projectUid")); string name = c.S("newProjectName");
                NotHeldByOther(c, p);
                if (data.Elements("Project").Any(x => A(x, "PROJ_NAME") == name)) throw new Fault("ProjectNameAlreadyExists", 1034, "A project named " + name + " exists");
                p.SetAttributeValue("PROJ_NAME", name);
                return null;
            },
            ["Project/QueueDeleteProjects"] = c =>
            {
                var ps = c.Gs("projectUids").Select(Project).ToList();
                foreach (var p in ps) NotHeldByOther(c, p);
                foreach (var p in ps)
                {
                    if (c.B("deleteAllVersions")) p.Remove(); else p.SetAttributeValue("PROJ_LAST_PUBLISHED", null);
                    if (c.B("deleteWSS")) data.Elements("Workspace").Where(x => A(x, "PROJ_UID") == A(p, "PROJ_UID")).Remove();
                }
                return null;
            },
            ["Project/QueuePublish"] = c =>
            {
                var p = Project(c.G("projectUid"));
                NotHeldByOther(c, p);
                p.SetAttributeValue("PROJ_LAST_PUBLISHED", Now());
                return null;
            },

            ["WssInterop/ReadWssData"] = c => WssData(c.G("projectUid")),
            ["WssInterop/DeleteWSSSite"] = c =>
            {
                var ws = Workspace(c.G("projectUid")); // the project itself may be deleted already
                if (ws == null) throw new Fault("WSSSiteNotFound", 16402, "Project " + c.S("projectUid") + " has no workspace");
                ws.Remove();
                return null;
            },
            ["WssInterop/CreateWssSite"] = c =>
            {
                var p = Project(c.G("projectUid")); string url = c.S("wssWebFullUrl");
                if (Workspace(c.G("projectUid")) != null) throw new Fault("WSSSiteAlreadyExists", 16401, A(p, "PROJ_NAME") + " already has a workspace");
                if (data.Elements("Workspace").Any(x => A(x, "PROJECT_WORKSPACE_URL") == url)) throw new Fault("WSSWebAlreadyExists", 16403, url + " is in use");
                // Creating a workspace only records its URL and template in the data. No
                // SharePoint site is made, unlike Project Server, which creates the site.
                data.Add(new XElement("Workspace", new XAttribute("PROJ_UID", A(p, "PROJ_UID")), new XAttribute("PROJECT_WORKSPACE_URL", url), new XAttribute("template", c.S("wssTemplateName"))));
                return null;
            },

            ["CustomFields/ReadCustomFields"] = c => Fill(new CustomFieldDataSet(), "CustomFields", data.Elements("CustomField")),
            ["LookupTable/ReadLookupTables"] = c =>
            {
                var ds = Fill(new LookupTableDataSet(), "LookupTables", data.Elements("LookupTable"));
                return Fill(ds, "LookupTableTrees", data.Elements("LookupTable").Elements("Value"), (r, e) => r["LT_UID"] = new Guid(A(e.Parent, "LT_UID")));
            },

            ["TimeSheet/ReadTimesheetList"] = c =>
            {
                Guid res = c.G("resUID"); DateTime start = c.D("startDate"), finish = c.D("finishDate"); int select = int.Parse(c.S("select"));
                return Fill(new TimesheetListDataSet(), "Timesheets", data.Elements("Timesheet").Where(t =>
                    new Guid(A(t, "RES_UID")) == res && (select & (1 << int.Parse(A(t, "TS_STATUS_ENUM")))) != 0
                    && (DateTime)Value(typeof(DateTime), A(t, "WPRD_START_DATE")) <= finish && (DateTime)Value(typeof(DateTime), A(t, "WPRD_FINISH_DATE")) >= start));
            },
            ["TimeSheet/ReadTimesheet"] = c => Timesheet(c.G("tsUID")),
        };
    }
}
